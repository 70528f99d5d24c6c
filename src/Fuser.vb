''' <summary>
''' Manages a list of operator names stored one per line in a text file in the data directory. On
''' load, the dialog applies the global change settings and then fills the list view from the file,
''' if the file exists. Adding a name puts it in sorted position, and deleting removes the selected
''' entry. Both actions then rewrite the whole file from the list view through SaveDataFile.
''' </summary>
Public Class Fuser

    Public Sub SaveDataFile()
        Dim pos As Integer
        Dim value As String
        Try
            ' Passing False overwrites the file. It is rebuilt in list order, one item text per
            ' line, with the same default encoding that Fuser_Load reads with.
            Using sw As New IO.StreamWriter(DATA_DIR & FILE_USER, False, System.Text.Encoding.Default)
                For pos = 0 To LVuser.Items.Count - 1
                    value = LVuser.Items.Item(pos).Text
                    sw.WriteLine(value)
                Next
            End Using
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Błąd zapisu pliku (10)")
        End Try

    end Sub

    Private Sub Fuser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cancel gets half of the width that is left after the add and delete buttons.
        Bcancel.Width = (Me.Width - (Badd.Width + Bdelete.Width))/ 2
        CBapply_to.SelectedIndex = gparam_change_apply_to
        If gparam_change_only_empty_cells = 0 then
            CBonly_empty_cells.Checked = false
        else
            CBonly_empty_cells.Checked = true
        end if


        ' The list is cleared before the existence check, so a missing file leaves the list empty.
        LVuser.Items.Clear()
        If Not IO.File.Exists(DATA_DIR & FILE_USER) Then
            Return
        End If

        Try
            Using sr As New IO.StreamReader(DATA_DIR & FILE_USER, System.Text.Encoding.Default, False) 
                Dim li As ListViewItem
                Dim value As String
                do
                    li = New ListViewItem
                    value = sr.ReadLine()
                    ' ReadLine returns Nothing at end of file; that value is not added, and it
                    ' also ends the loop.
                    If value IsNot Nothing Then
                        li.Text = value
                        LVuser.Items.Add(li)
                    End If
                Loop until value is Nothing
                sr.Close()
            End Using
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Błąd odczytu pliku operatorów (1)")
        End Try
    End Sub

    Private Sub Badd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Badd.Click
        Dim pos as integer
        Dim txt As String = GetInputText("Nowy operator", "Podaj imię i nazwisko nowego operatora:", "", "")
        ' An empty answer adds nothing, but the file is still rewritten below.
        if txt <> "" then
            Dim lItem As New ListViewItem
            lItem.Text = txt
            ' The new item is appended first and then moved into sorted place by shifting texts,
            ' not items.
            LVuser.Items.Add(lItem)
            pos = 0
            If LVuser.Items.Count > 1 Then
                ' The scan stops at the first item that is not less than txt. The appended copy
                ' equals txt, so the scan cannot pass the end. Example: A, C plus B gives A, C, B,
                ' and pos stops at 1.
                Do While LVuser.Items.Item(pos).Text < txt
                    pos = pos +1
                Loop
                if pos < LVuser.Items.Count - 1 then
                    Dim ii as Integer
                    ' Texts shift right one slot, from the end down to pos+1, overwriting the
                    ' appended copy. A, C, B becomes A, C, C, then pos receives B, giving A, B, C.
                    for ii = LVuser.Items.Count - 1 to pos + 1 Step - 1
                        LVuser.Items(ii).Text = LVuser.Items(ii - 1).Text
                    next
                    LVuser.Items(pos).Text = txt
                end if
            End If

            if LVuser.SelectedIndices.Count > 0 then
                LVuser.Items(LVuser.SelectedIndices(0)).Selected = False
            end if

            LVuser.Items(pos).Selected = True
            LVuser.Items(pos).Focused = True
            LVuser.Focus()
            LVuser.EnsureVisible(pos)
        end if
        SaveDataFile()
    End Sub

    Private Sub Bdelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bdelete.Click
        if Lvuser.SelectedIndices.Count = 0 then
            MsgBox ("Nie wskazano żadnego operatora.", MsgBoxStyle.Exclamation, "Błąd!")
        else
            if (MsgBox("Czy napewno usunąć operatora?", MsgBoxStyle.YesNo, "Usuń operatora") = MsgBoxResult.YES) then
                ' Only the first selected item is removed.
                Dim lItem As ListViewItem = Lvuser.Items(Lvuser.SelectedIndices(0))
                LVuser.Items.Remove(lItem)
            end if
            SaveDataFile()
        end if
    End Sub
End Class
