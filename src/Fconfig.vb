' Loads the stored settings into the configuration form's controls and lets the user check that
' files can be written to the chosen directory. Values come from the shared gparam_* globals and
' the VER constant. Bpc_test_Click writes a timestamped line to test.txt in the typed directory.
Imports System.IO
Imports System.Text

Public Class Fconfig

    Private Sub Fconfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Lversion.Text = "wersja: " & VER
        ' Halves the form's width for the cancel button, e.g. a 400-pixel form gives 200.
        Bcancel.Width = Me.Width / 2

    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so controls are reset from the globals
    ''' each time. A stored value not listed in a Select Case leaves that box's previous selection
    ''' unchanged.
    ''' </summary>
    Private Sub Fconfig_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Select Case gparam_data_font_size
            Case 8
                CBdata_font_size.SelectedIndex = 0
            Case 9
                CBdata_font_size.SelectedIndex = 1
            Case 10
                CBdata_font_size.SelectedIndex = 2
            Case 11
                CBdata_font_size.SelectedIndex = 3
            Case 12
                CBdata_font_size.SelectedIndex = 4
        End Select
        Select Case gparam_display_font_size
            Case 42
                CBdisplay_font_size.SelectedIndex = 0
            Case 50
                CBdisplay_font_size.SelectedIndex = 1
            Case 60
                CBdisplay_font_size.SelectedIndex = 2
            Case 72
                CBdisplay_font_size.SelectedIndex = 3
        End Select
        TBpc_dir_name.Text = gparam_pc_dir_name
        ' Port numbers are 1-based, so COM1 maps to index 0.
        CBrs_port.SelectedIndex = gparam_rs_com - 1
        Select Case gparam_rs_speed
            Case 110
                CBrs_speed.SelectedIndex = 0
            Case 300
                CBrs_speed.SelectedIndex = 1
            Case 600
                CBrs_speed.SelectedIndex = 2
            Case 1200
                CBrs_speed.SelectedIndex = 3
            Case 2400
                CBrs_speed.SelectedIndex = 4
            Case 9600
                CBrs_speed.SelectedIndex = 5
            Case 14400
                CBrs_speed.SelectedIndex = 6
        End Select
        ' Any value other than 1 leaves the box unchecked.
        If gparam_run_maximized = 1 Then
            CBmaximize.Checked = True
        Else
            CBmaximize.Checked = False
        End If
    End Sub
    Private Sub Bpc_test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bpc_test.Click
        Try
            ' False overwrites any existing test.txt, and "\test.txt" is appended to the typed
            ' directory text.
            Using sw As New StreamWriter(TBpc_dir_name.Text + "\test.txt", False, Encoding.Default)
                sw.WriteLine(Format(Now, "yyyy-MM-dd HH:mm:ss") + " - test zapisu do pliku")
            End Using
        Catch ex As System.Exception
            ' Any failure, such as a missing directory or denied access, only shows its message,
            ' and nothing is written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Błąd zapisu pliku (55)")
        End Try
    End Sub

End Class
