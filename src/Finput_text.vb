Public Class Finput_text

    Private Sub Finput_text_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' OK fills whatever width Cancel leaves. TBentry keeps the text GetInputText put there.
        Me.Bcancel.Width = Me.Width / 2
        Me.TBentry.Focus()
    End Sub
End Class
