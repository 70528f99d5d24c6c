''' <summary>
''' Keeps the material names in LVmaterial in step with a text file in the data folder, one name per
''' line. Loading fills the list from the file and presets the apply-to and only-empty-cells
''' controls from globals. Adding and deleting edit the list and then rewrite the whole file through
''' SaveDataFile, and new names go in at their sorted position.
''' </summary>
Public Class Fmaterial

    Public Sub SaveDataFile()
        Dim pos As Integer
        Dim value As String
        Try
            ' Overwrites the file rather than appending; a write failure is shown in a box and is
            ' not passed on to the caller.
            Using sw As New IO.StreamWriter(DATA_DIR & FILE_MATERIAL, False, System.Text.Encoding.Default)
                For pos = 0 To LVmaterial.Items.Count - 1
                    value = LVmaterial.Items.Item(pos).Text
                    sw.WriteLine(value)
                Next
            End Using
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Błąd zapisu pliku (10)")
        End Try

    End Sub

    Private Sub Fmaterial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cancel gets half the width left beside the + and X buttons; OK fills the rest.
        Bcancel.Width = (Me.Width - (Badd.Width + Bdelete.Width)) / 2
        CBapply_to.SelectedIndex = gparam_change_apply_to
        If gparam_change_only_empty_cells = 0 Then
            CBonly_empty_cells.Checked = False
        Else
            CBonly_empty_cells.Checked = True
        End If


        LVmaterial.Items.Clear()
        ' With no file yet the list stays empty; the controls above are set either way.
        If Not IO.File.Exists(DATA_DIR & FILE_MATERIAL) Then
            Return
        End If

        Try
            Using sr As New IO.StreamReader(DATA_DIR & FILE_MATERIAL, System.Text.Encoding.Default, False)
                Dim li As ListViewItem
                Dim value As String
                ' The last pass reads Nothing, adds nothing and ends the loop, so an empty file
                ' leaves an empty list.
                Do
                    li = New ListViewItem
                    value = sr.ReadLine()
                    If value IsNot Nothing Then
                        li.Text = value
                        LVmaterial.Items.Add(li)
                    End If
                Loop Until value Is Nothing
                sr.Close()
            End Using
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Błąd odczytu pliku materiałów (1)")
        End Try
    End Sub

    Private Sub Badd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Badd.Click
        Dim pos As Integer
        Dim txt As String = GetInputText("Nowy materiał", "Podaj nazwę nowego materiału:", "", "")
        If txt <> "" Then
            Dim lItem As New ListViewItem
            lItem.Text = txt
            LVmaterial.Items.Add(lItem)
            pos = 0
            If LVmaterial.Items.Count > 1 Then
                ' The new name was appended last, so the scan stops at it at the latest.
                Do While LVmaterial.Items.Item(pos).Text < txt
                    pos = pos + 1
                Loop
                If pos < LVmaterial.Items.Count - 1 Then
                    Dim ii As Integer
                    ' Shifts texts, not items, one place toward the end down to pos, then writes
                    ' the new name at pos. Example: Aluminium, Stal plus Miedź is first Aluminium,
                    ' Stal, Miedź; the scan stops at pos 1 on Stal, Stal moves to index 2 and
                    ' Miedź lands at index 1.
                    For ii = LVmaterial.Items.Count - 1 To pos + 1 Step -1
                        LVmaterial.Items(ii).Text = LVmaterial.Items(ii - 1).Text
                    Next
                    LVmaterial.Items(pos).Text = txt
                End If
            End If

            ' Only the first selected item is cleared before the new one is selected and scrolled
            ' into view.
            If LVmaterial.SelectedIndices.Count > 0 Then
                LVmaterial.Items(LVmaterial.SelectedIndices(0)).Selected = False
            End If

            LVmaterial.Items(pos).Selected = True
            LVmaterial.Items(pos).Focused = True
            LVmaterial.Focus()
            LVmaterial.EnsureVisible(pos)
        End If
        ' Runs even when the input was cancelled, rewriting the file unchanged.
        SaveDataFile()
    End Sub

    Private Sub Bdelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bdelete.Click
        If LVmaterial.SelectedIndices.Count = 0 Then
            MsgBox("Nie wskazano żadnego materiału.", MsgBoxStyle.Exclamation, "Błąd!")
        Else
            If (MsgBox("Czy napewno usunąć materiał?", MsgBoxStyle.YesNo, "Usuń materiał") = MsgBoxResult.Yes) Then
                Dim lItem As ListViewItem = LVmaterial.Items(LVmaterial.SelectedIndices(0))
                LVmaterial.Items.Remove(lItem)
            End If
            ' Reached whether or not the deletion was confirmed.
            SaveDataFile()
        End If
    End Sub
End Class
