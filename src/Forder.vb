''' <summary>
''' On load, clears and focuses the entry box, halves the cancel button's width, and restores the
''' apply-to and empty-cells choices from globals.
''' </summary>
Public Class Forder

    Private Sub Forder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Bcancel.Width = Me.Width / 2
        Me.TBentry.Text = ""
        Me.TBentry.Focus()
        Me.CBapply_to.SelectedIndex = gparam_change_apply_to
        ' Any nonzero value checks the box; only 0 leaves it unchecked.
        If (gparam_change_only_empty_cells = 0) Then
            Me.CBonly_empty_cells.Checked = False
        Else
            Me.CBonly_empty_cells.Checked = True
        End If

    End Sub
End Class
