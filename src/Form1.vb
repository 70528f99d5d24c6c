' Records weighings from a serial scale into a list, lets the operator annotate and prune them,
' and keeps the list in a data file. Text from SerialPort1 is buffered in ginput_str and parsed on
' the UI thread into the Ldisplay label, and adding a weighing copies that label into a new
' numbered, timestamped row of LVdata. The order, material, user and client dialogs each fill one
' column over the selected row or a range next to it, and the delete commands remove rows. These
' handlers finish by calling SaveDataFile, which rewrites the whole file that Form1_Load reads
' back at start. Bsend exports a chosen range with a table number and print flag, and the
' configuration dialog updates the shared settings and reopens the port.
Imports System.IO

''' <summary>
''' Each LVdata row has seven cells: Text is the sequence number, and SubItems 1 to 6 hold the
''' timestamp, the weight, the order, the material, the user and the client. Because SubItems(0) is
''' the item's own Text, the column indices used below start at 1.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Received text not yet ended by a line break. It carries a partial reading from one DoUpdate
    ''' call to the next, and it is only touched on the UI thread.
    ''' </summary>
    Dim ginput_str As String
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    ''' <summary>
    ''' Called directly from Form1_Load and after the configuration dialog rather than from a
    ''' button. The port number comes from the shared settings, so a setting of 3 opens "COM3". If
    ''' Open fails, the exception is dropped, the port stays closed and the status text keeps its
    ''' previous value.
    ''' </summary>
    Private Sub Bconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SerialPort1.PortName = "COM" & gparam_rs_com
            SerialPort1.BaudRate = gparam_rs_speed
            SerialPort1.Open()
            SBconfig.Text = "Waga: " & SerialPort1.PortName & ", " & SerialPort1.BaudRate
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Called before reconnecting so that Bconnect_Click can set PortName, which SerialPort rejects
    ''' while the port is open. The status text tells the operator that the display now moves only
    ''' through the simulation buttons.
    ''' </summary>
    Private Sub Bdisconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SerialPort1.Close()
        SBconfig.Text = "Brak połączenia z wagą (tryb symulacji)"
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' DataReceived runs on a serial port thread, so BeginInvoke hands the work to the UI thread
        ' before any control is touched. The port thread does not wait for DoUpdate, since closing
        ' the port on the UI thread waits for the port thread.
        Me.BeginInvoke(New EventHandler(AddressOf DoUpdate))
    End Sub

    Private Sub DoUpdate(ByVal s As Object, ByVal e As System.EventArgs)

        Dim cnt As Integer
        Dim line, num As String

        ' The port may have been closed since DataReceived handed this over; ReadExisting would throw.
        If SerialPort1.IsOpen = False Then Return

        ' Each line ended by the scale's CR LF is one reading; what follows the last one waits for
        ' the next call.
        ginput_str = ginput_str & SerialPort1.ReadExisting()
        Do While InStr(ginput_str, CNEWLINE) > 0
            ' Left takes the text before the first separator, and Mid keeps everything after that
            ' separator for the next pass, so "12.5", a separator and then "13" yields the line
            ' "12.5" and leaves "13" buffered.
            line = Strings.Left(ginput_str, InStr(ginput_str, CNEWLINE) - 1)
            ginput_str = Mid(ginput_str, InStr(ginput_str, CNEWLINE) + Len(CNEWLINE))
            num = ""
            ' Only digits, sign, point and comma survive, so "+  012.5 kg" becomes "012.5" and
            ' "-3,40" stays "-3,40" before przec2krop is applied.
            For cnt = 1 To Len(line)
                If InStr("0123456789-.,", Mid(line, cnt, 1)) > 0 Then num = num & Mid(line, cnt, 1)
            Next
            ' A line with no digit leaves the display as it is.
            If num Like "*#*" Then Ldisplay.Text = przec2krop(num)
        Loop

    End Sub

  

    Private Sub Badd_weight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Badd_weight.Click
        Dim celi As New ListViewItem

        ' A new row is numbered one past the last row's number, so after rows 1 to 7 it gets 8.
        ' Adding a number to the string uses VB's late-bound numeric conversion. Deleting earlier
        ' rows does not renumber anything.
        If LVdata.Items.Count = 0 Then

            celi.Text = "1"

        Else

            celi.Text = LVdata.Items(LVdata.Items.Count - 1).Text + 1

        End If

        ' The weight is whatever Ldisplay shows at this moment, either the last scale reading or a
        ' simulated value.
        celi.SubItems.Add(Format(Now, "yyyy-MM-dd HH:mm:ss"))
        celi.SubItems.Add(Ldisplay.Text)
        ' These four empty cells are the order, material, user and client columns, which Border,
        ' Bmaterial, Buser and BClient fill later.
        celi.SubItems.Add("")
        celi.SubItems.Add("")
        celi.SubItems.Add("")
        celi.SubItems.Add("")

        LVdata.Items.Add(celi)

        ' The old selection is cleared first so that only the new last row ends up selected and
        ' focused, which makes it the target of the annotation dialogs.
        If LVdata.SelectedIndices.Count > 0 Then
            LVdata.Items(LVdata.SelectedIndices(0)).Selected = False
        End If

        LVdata.Items(LVdata.Items.Count - 1).Selected = True
        LVdata.Items(LVdata.Items.Count - 1).Focused = True
        LVdata.Focus()
        LVdata.EnsureVisible(LVdata.Items.Count - 1)

        SaveDataFile()

    End Sub

    ''' <summary>
    ''' Writes the chosen client into column 6. The dialog's apply-to index picks the range: 0 is
    ''' the selected row only, 1 is rows 0 through the selected row, and 2 is the selected row
    ''' through the last row. With "only empty cells" checked, rows that already have a client keep
    ''' it.
    ''' </summary>
    Private Sub BClient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bclient.Click

        Dim cnt As Integer

        If LVdata.SelectedIndices.Count = 0 Then

            MsgBox("Nie wskazano żadnego pomiaru.", MsgBoxStyle.Exclamation, "Błąd!")
            Return

        End If


        ' Fclient is opened modally, and its controls are read after it closes, so its selections
        ' are still in place when they are read here.
        If Fclient.ShowDialog() = Windows.Forms.DialogResult.OK Then

            gparam_change_apply_to = Fclient.CBapply_to.SelectedIndex

            If Fclient.CBonly_empty_cells.Checked = False Then

                gparam_change_only_empty_cells = 0

            Else

                gparam_change_only_empty_cells = 1

            End If

            ' Returning here skips SaveDataFile, because nothing has been changed.
            If Fclient.LVclient.SelectedIndices.Count = 0 Then
                MsgBox("Nie wskazano żadnego klienta.", MsgBoxStyle.Exclamation, "Błąd!")
                Return
            End If


            ' An apply-to index outside 0 to 2, such as -1 when the combo box has no selection,
            ' matches no case and changes no row.
            If gparam_change_only_empty_cells = 1 Then

                Select Case gparam_change_apply_to

                    Case 0

                        If (LVdata.Items(LVdata.SelectedIndices(0)).SubItems(6).Text = "") = True Then
                            LVdata.Items(LVdata.SelectedIndices(0)).SubItems(6).Text = Fclient.LVclient.Items(Fclient.LVclient.SelectedIndices(0)).Text
                        End If

                    Case 1

                        ' With the selected row at index 3, this loop covers rows 0, 1, 2 and 3.
                        For cnt = 0 To LVdata.SelectedIndices(0)

                            If (LVdata.Items(cnt).SubItems(6).Text = "") = True Then
                                LVdata.Items(cnt).SubItems(6).Text = Fclient.LVclient.Items(Fclient.LVclient.SelectedIndices(0)).Text
                            End If

                        Next

                    Case 2

                        ' With 10 rows and the selected row at index 3, this loop covers rows 3
                        ' through 9.
                        For cnt = LVdata.SelectedIndices(0) To LVdata.Items.Count - 1

                            If (LVdata.Items(cnt).SubItems(6).Text = "") = True Then
                                LVdata.Items(cnt).SubItems(6).Text = Fclient.LVclient.Items(Fclient.LVclient.SelectedIndices(0)).Text
                            End If

                        Next

                End Select

            Else

                Select Case gparam_change_apply_to

                    Case 0

                        LVdata.Items(LVdata.SelectedIndices(0)).SubItems(6).Text = Fclient.LVclient.Items(Fclient.LVclient.SelectedIndices(0)).Text

                    Case 1

                        For cnt = 0 To LVdata.SelectedIndices(0)

                            LVdata.Items(cnt).SubItems(6).Text = Fclient.LVclient.Items(Fclient.LVclient.SelectedIndices(0)).Text

                        Next

                    Case 2

                        For cnt = LVdata.SelectedIndices(0) To LVdata.Items.Count - 1

                            LVdata.Items(cnt).SubItems(6).Text = Fclient.LVclient.Items(Fclient.LVclient.SelectedIndices(0)).Text

                        Next

                End Select

            End If

        End If

        ' Runs after both a confirmed and a cancelled dialog; after a cancel it rewrites the file
        ' with the same rows.
        SaveDataFile()


    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Each of the four annotation and delete buttons takes a sixth of the form width.
        Bdelete.Width = Me.Width / 6
        Border.Width = Me.Width / 6
        Bmaterial.Width = Me.Width / 6
        Buser.Width = Me.Width / 6


        ' ################################################
        ' Tworzenie katalogu na dane (rejestr pomiarów)

        Dim dirpath, fname As String

        ' The existence check uses DATA_DIR without its last character, while CreateDirectory
        ' receives the full value. DATA_DIR is joined directly to FILE_WEIGHT below.
        dirpath = Strings.Left(DATA_DIR, Len(DATA_DIR) - 1)
        If Directory.Exists(dirpath) = False Then
            MsgBox("Tworzę katalog z danymi: " & _
                DATA_DIR, _
                MsgBoxStyle.Information, "Informacja")
            Directory.CreateDirectory(DATA_DIR)
        End If

        ' ################################################
        ' Odczyt pliku danych (Form1)

        Dim celi As ListViewItem
        Dim si_ti, data_tmp As String
        Dim cnt As Integer

        ' ################################################
        ' Odczyt parametrow stanowiska

        LoadConfigFile()
        ApplyParamSettings()
        Bconnect_Click(sender, e)

        fname = DATA_DIR & FILE_WEIGHT

        ' With no data file the list starts empty. That is also the state SaveDataFile leaves when
        ' it deletes the file after the last row is removed.
        If File.Exists(fname) = False Then
            Return
        End If

        ' ################################################
        ' Odczyt pliku danych
        Try

            ' Reads with the same Encoding.Default that SaveDataFile and Bsend write with, so
            ' non-ASCII text in the cells reads back unchanged.
            Using sr As New StreamReader(fname, System.Text.Encoding.Default, False)

                Do

                    celi = New ListViewItem

                    si_ti = sr.ReadLine()
                    ' A Nothing result means end of file, and the loop condition then stops the
                    ' loop without adding a row.
                    If si_ti Is Nothing Then

                    Else

                        ' Fields 0 to 6 of each line, as returned by getsubstring, become the
                        ' seven cells in the same order that SaveDataFile joins them.
                        celi.Text = getsubstring(si_ti, 0)

                        For cnt = 1 To 6

                            data_tmp = getsubstring(si_ti, cnt)
                            celi.SubItems.Add(data_tmp)

                        Next

                        LVdata.Items.Add(celi)

                    End If

                Loop Until si_ti Is Nothing

                sr.Close()

            End Using

        Catch exc As Exception

            ' If a read fails partway, the rows already added stay in the list.
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "Błąd odczytu pliku pomiarów (1)")

        End Try

        ' An empty file leaves no row to show.
        If LVdata.Items.Count > 0 Then LVdata.EnsureVisible(LVdata.Items.Count - 1)

    End Sub

    ''' <summary>
    ''' Rewrites the whole data file from LVdata, one line per row, with the seven cells joined by
    ''' tabs in column order. Every edit to the list calls it, so the file always mirrors the list
    ''' and nothing needs saving at close.
    ''' </summary>
    Public Sub SaveDataFile()

        Dim cnt1, cnt2 As Integer
        Dim celi As String

        ' With no rows the file is removed, so the next start begins empty.
        If LVdata.Items.Count = 0 Then
            File.Delete(DATA_DIR & FILE_WEIGHT)
            Return
        End If

        Try

            ' The False argument overwrites the file instead of appending, so rows deleted from
            ' the list disappear from disk as well.
            Using sw As New StreamWriter(DATA_DIR & FILE_WEIGHT, False, System.Text.Encoding.Default)

                With sw

                    For cnt2 = 0 To LVdata.Items.Count - 1

                        celi = LVdata.Items(cnt2).Text

                        For cnt1 = 1 To 6

                            celi = celi + vbTab + LVdata.Items(cnt2).SubItems(cnt1).Text

                        Next

                        .WriteLine(celi)

                    Next

                End With

            End Using

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Błąd zapisu pliku (1)")

        End Try


    End Sub

    ''' <summary>
    ''' On OK, the dialog's values are copied into the shared settings, ApplyParamSettings applies
    ''' them, and the port is closed and reopened so a new port or speed takes effect. A port combo
    ''' box index of 0 becomes COM1.
    ''' </summary>
    Private Sub CMdisplay_MIconfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMdisplay_MIconfig.Click

        If Fconfig.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If Fconfig.CBmaximize.Checked Then
                gparam_run_maximized = 1
            Else
                gparam_run_maximized = 0
            End If

            gparam_data_font_size = Fconfig.CBdata_font_size.Text
            gparam_display_font_size = Fconfig.CBdisplay_font_size.Text
            gparam_pc_dir_name = Fconfig.TBpc_dir_name.Text
            gparam_rs_com = Fconfig.CBrs_port.SelectedIndex + 1
            gparam_rs_speed = Fconfig.CBrs_speed.Text

            ApplyParamSettings()
            Bdisconnect_Click(sender, e)
            Bconnect_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Steps the displayed weight by 10, converting the text with krop2przec for the arithmetic and
    ''' back with przec2krop for display. It works whether or not the scale is connected.
    ''' </summary>
    Private Sub Bsymul_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bsymul_up.Click
        Ldisplay.Text = przec2krop((krop2przec(Ldisplay.Text) + 10).ToString)
    End Sub

    Private Sub Bsymul_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bsymul_down.Click
        Ldisplay.Text = przec2krop((krop2przec(Ldisplay.Text) - 10).ToString)
    End Sub

    Private Sub Bdelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bdelete.Click, CMdelete_MIdelete.Click

        Dim cur_sel As Integer
        Dim si As ListViewItem

        If LVdata.SelectedIndices.Count = 0 Then
            MsgBox("Nie wskazano żadnego pomiaru.", MsgBoxStyle.Exclamation, "Błąd!")
            Return
        End If

        If MsgBox("Czy napewno usunąć pomiar '" & LVdata.Items(LVdata.SelectedIndices(0)).Text & "' ?", MsgBoxStyle.YesNo, "Usuń pomiar") = MsgBoxResult.No Then
            Return
        End If

        ' The index is taken before removal so that the selection can move to the row that
        ' follows. For example, deleting index 2 of 5 rows selects the row that was at index 3 and
        ' is now at index 2.
        cur_sel = LVdata.SelectedIndices(0)

        si = LVdata.Items(LVdata.SelectedIndices(0))
        LVdata.Items.Remove(si)

        If LVdata.SelectedIndices.Count > 0 Then
            LVdata.Items(LVdata.SelectedIndices(0)).Selected = False
        End If

        ' Deleting the last row moves the selection to the new last row: deleting index 4 of 5
        ' rows selects index 3.
        If cur_sel > (LVdata.Items.Count - 1) Then
            cur_sel = LVdata.Items.Count - 1
        End If

        ' Once the last row is gone, nothing is selected, and SaveDataFile deletes the file.
        If LVdata.Items.Count > 0 Then

            LVdata.Items(cur_sel).Selected = True
            LVdata.Items(cur_sel).Focused = True
            LVdata.Focus()
        End If

        SaveDataFile()




    End Sub

    Private Sub CMdelete_MIdelete_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMdelete_MIdelete_all.Click

        If MsgBox("Czy napewno usunąć wszystkie pomiary?", MsgBoxStyle.YesNo, "Usuń pomiar") = MsgBoxResult.No Then
            Return
        End If

        LVdata.Items.Clear()
        SaveDataFile()

    End Sub

    Private Sub CMdelete_MIdelete_all_before_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMdelete_MIdelete_all_before.Click

        If LVdata.SelectedIndices.Count = 0 Then
            MsgBox("Nie wskazano żadnego pomiaru.", MsgBoxStyle.Exclamation, "Błąd!")
            Return
        End If

        If MsgBox("Czy napewno usunąć bieżący pomiar i wszystkie pomiary wcześniejsze?", MsgBoxStyle.YesNo, "Usuń pomiar") = MsgBoxResult.No Then
            Return
        End If

        Dim si As ListViewItem
        Dim cnt As Integer

        ' The For bound is evaluated once, before any removal, so the loop runs the selected index
        ' plus one times. Each pass removes the current first row, so with index 2 selected, the
        ' original rows 0, 1 and 2 are removed.
        For cnt = 0 To LVdata.SelectedIndices(0)

            si = LVdata.Items(0)
            LVdata.Items.Remove(si)

        Next

        If LVdata.SelectedIndices.Count > 0 Then
            LVdata.Items(LVdata.SelectedIndices(0)).Selected = False
        End If

        If LVdata.Items.Count > 0 Then

            LVdata.Items(0).Selected = True
            LVdata.Items(0).Focused = True
            LVdata.Focus()
        End If

        SaveDataFile()

    End Sub

    Private Sub CMdelete_MIdelete_all_after_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMdelete_MIdelete_all_after.Click

        If LVdata.SelectedIndices.Count = 0 Then
            MsgBox("Nie wskazano żadnego pomiaru.", MsgBoxStyle.Exclamation, "Błąd!")
            Return
        End If

        If MsgBox("Czy napewno usunąć bieżący pomiar i wszystkie pomiary późniejsze?", MsgBoxStyle.YesNo, "Usuń pomiar") = MsgBoxResult.No Then
            Return
        End If

        Dim si As ListViewItem
        Dim cur_sel As Integer

        cur_sel = LVdata.SelectedIndices(0)

        ' Rows are removed from the end until only the rows before the selected row remain. With 5
        ' rows and index 2 selected, rows 4, 3 and 2 are removed, leaving 2 rows.
        Do While LVdata.Items.Count > cur_sel

            si = LVdata.Items(LVdata.Items.Count - 1)
            LVdata.Items.Remove(si)

        Loop

        If LVdata.SelectedIndices.Count > 0 Then
            LVdata.Items(LVdata.SelectedIndices(0)).Selected = False
        End If

        If LVdata.Items.Count > 0 Then

            LVdata.Items(LVdata.Items.Count - 1).Selected = True
            LVdata.Items(LVdata.Items.Count - 1).Focused = True
            LVdata.Focus()
        End If

        SaveDataFile()

    End Sub

    ''' <summary>
    ''' Only the settings are saved here, because the data file is already rewritten after every
    ''' edit.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        SaveConfigFile()

    End Sub

    Private Sub CMdisplay_MIclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMdisplay_MIclose.Click
        Me.Close()
    End Sub

    Private Sub Bsend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bsend.Click

        Dim idx_from, idx_to, cnt1, cnt2 As Integer
        Dim celi As String

        If LVdata.SelectedIndices.Count = 0 Then

            MsgBox("Nie wskazano żadnego pomiaru.", MsgBoxStyle.Exclamation, "Błąd!")
            Return

        End If


        ' The dialog's choices are also stored in the shared settings. If none of the three range
        ' buttons is checked, the previous gparam_pc_send_rows value decides the range.
        If Fsend2pc.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If Fsend2pc.CBprint.Checked = True Then
                gparam_pc_default_print = 1
            Else
                gparam_pc_default_print = 0
            End If

            ' The table number is the combo box index plus one, so the first entry sends 1.
            gparam_pc_table_num = Fsend2pc.CBtable_number.SelectedIndex + 1

            If Fsend2pc.RBsend_current.Checked = True Then
                gparam_pc_send_rows = 1
            End If

            If Fsend2pc.RBsend_current_next.Checked = True Then
                gparam_pc_send_rows = 2
            End If

            If Fsend2pc.RBsend_all.Checked = True Then
                gparam_pc_send_rows = 3
            End If

            Select Case gparam_pc_send_rows
                Case 1
                    idx_from = LVdata.SelectedIndices(0)
                    idx_to = idx_from
                Case 2
                    idx_from = LVdata.SelectedIndices(0)
                    idx_to = LVdata.Items.Count - 1
                Case 3
                    idx_from = 0
                    idx_to = LVdata.Items.Count - 1
            End Select

            ' Each row is one line: table number, print flag, then the seven cells as SaveDataFile
            ' writes them, all tab-separated.
            Try
                ' The export goes to a file named FILE_WEIGHT in the directory set in the
                ' configuration dialog, and it replaces any earlier export there. With table 2,
                ' printing on and row "5" selected, the line begins 2, tab, 1, tab, 5.
                Using sw As New StreamWriter(gparam_pc_dir_name + "\" + FILE_WEIGHT, False, System.Text.Encoding.Default)
                    For cnt2 = idx_from To idx_to
                        celi = gparam_pc_table_num & vbTab & gparam_pc_default_print & vbTab & LVdata.Items(cnt2).Text
                        For cnt1 = 1 To 6
                            celi = celi + vbTab + LVdata.Items(cnt2).SubItems(cnt1).Text
                        Next
                        sw.WriteLine(celi)
                    Next
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Błąd zapisu pliku (2)")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same flow as BClient_Click, but it writes the chosen material into column 4.
    ''' </summary>
    Private Sub Bmaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bmaterial.Click

        Dim cnt As Integer

        If LVdata.SelectedIndices.Count = 0 Then

            MsgBox("Nie wskazano żadnego pomiaru.", MsgBoxStyle.Exclamation, "Błąd!")
            Return

        End If


        If Fmaterial.ShowDialog() = Windows.Forms.DialogResult.OK Then

            gparam_change_apply_to = Fmaterial.CBapply_to.SelectedIndex

            If Fmaterial.CBonly_empty_cells.Checked = False Then

                gparam_change_only_empty_cells = 0

            Else

                gparam_change_only_empty_cells = 1

            End If

            If Fmaterial.LVmaterial.SelectedIndices.Count = 0 Then
                MsgBox("Nie wskazano żadnego materiału.", MsgBoxStyle.Exclamation, "Błąd!")
                Return
            End If


            If gparam_change_only_empty_cells = 1 Then

                Select Case gparam_change_apply_to

                    Case 0

                        If (LVdata.Items(LVdata.SelectedIndices(0)).SubItems(4).Text = "") = True Then
                            LVdata.Items(LVdata.SelectedIndices(0)).SubItems(4).Text = Fmaterial.LVmaterial.Items(Fmaterial.LVmaterial.SelectedIndices(0)).Text
                        End If

                    Case 1

                        For cnt = 0 To LVdata.SelectedIndices(0)

                            If (LVdata.Items(cnt).SubItems(4).Text = "") = True Then
                                LVdata.Items(cnt).SubItems(4).Text = Fmaterial.LVmaterial.Items(Fmaterial.LVmaterial.SelectedIndices(0)).Text
                            End If

                        Next

                    Case 2

                        For cnt = LVdata.SelectedIndices(0) To LVdata.Items.Count - 1

                            If (LVdata.Items(cnt).SubItems(4).Text = "") = True Then
                                LVdata.Items(cnt).SubItems(4).Text = Fmaterial.LVmaterial.Items(Fmaterial.LVmaterial.SelectedIndices(0)).Text
                            End If

                        Next

                End Select

            Else

                Select Case gparam_change_apply_to

                    Case 0

                        LVdata.Items(LVdata.SelectedIndices(0)).SubItems(4).Text = Fmaterial.LVmaterial.Items(Fmaterial.LVmaterial.SelectedIndices(0)).Text

                    Case 1

                        For cnt = 0 To LVdata.SelectedIndices(0)

                            LVdata.Items(cnt).SubItems(4).Text = Fmaterial.LVmaterial.Items(Fmaterial.LVmaterial.SelectedIndices(0)).Text

                        Next

                    Case 2

                        For cnt = LVdata.SelectedIndices(0) To LVdata.Items.Count - 1

                            LVdata.Items(cnt).SubItems(4).Text = Fmaterial.LVmaterial.Items(Fmaterial.LVmaterial.SelectedIndices(0)).Text

                        Next

                End Select

            End If

        End If

        SaveDataFile()


    End Sub

    ''' <summary>
    ''' Same flow as BClient_Click, but it writes the chosen user into column 5.
    ''' </summary>
    Private Sub Buser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buser.Click

        Dim cnt As Integer

        If LVdata.SelectedIndices.Count = 0 Then

            MsgBox("Nie wskazano żadnego pomiaru.", MsgBoxStyle.Exclamation, "Błąd!")
            Return

        End If


        If Fuser.ShowDialog() = Windows.Forms.DialogResult.OK Then

            gparam_change_apply_to = Fuser.CBapply_to.SelectedIndex

            If Fuser.CBonly_empty_cells.Checked = False Then

                gparam_change_only_empty_cells = 0

            Else

                gparam_change_only_empty_cells = 1

            End If

            If Fuser.LVuser.SelectedIndices.Count = 0 Then
                MsgBox("Nie wskazano żadnego operatora.", MsgBoxStyle.Exclamation, "Błąd!")
                Return
            End If


            If gparam_change_only_empty_cells = 1 Then

                Select Case gparam_change_apply_to

                    Case 0

                        If (LVdata.Items(LVdata.SelectedIndices(0)).SubItems(5).Text = "") = True Then
                            LVdata.Items(LVdata.SelectedIndices(0)).SubItems(5).Text = Fuser.LVuser.Items(Fuser.LVuser.SelectedIndices(0)).Text
                        End If

                    Case 1

                        For cnt = 0 To LVdata.SelectedIndices(0)

                            If (LVdata.Items(cnt).SubItems(5).Text = "") = True Then
                                LVdata.Items(cnt).SubItems(5).Text = Fuser.LVuser.Items(Fuser.LVuser.SelectedIndices(0)).Text
                            End If

                        Next

                    Case 2

                        For cnt = LVdata.SelectedIndices(0) To LVdata.Items.Count - 1

                            If (LVdata.Items(cnt).SubItems(5).Text = "") = True Then
                                LVdata.Items(cnt).SubItems(5).Text = Fuser.LVuser.Items(Fuser.LVuser.SelectedIndices(0)).Text
                            End If

                        Next

                End Select

            Else

                Select Case gparam_change_apply_to

                    Case 0

                        LVdata.Items(LVdata.SelectedIndices(0)).SubItems(5).Text = Fuser.LVuser.Items(Fuser.LVuser.SelectedIndices(0)).Text

                    Case 1

                        For cnt = 0 To LVdata.SelectedIndices(0)

                            LVdata.Items(cnt).SubItems(5).Text = Fuser.LVuser.Items(Fuser.LVuser.SelectedIndices(0)).Text

                        Next

                    Case 2

                        For cnt = LVdata.SelectedIndices(0) To LVdata.Items.Count - 1

                            LVdata.Items(cnt).SubItems(5).Text = Fuser.LVuser.Items(Fuser.LVuser.SelectedIndices(0)).Text

                        Next

                End Select

            End If

        End If

        SaveDataFile()


    End Sub

    ''' <summary>
    ''' Same flow as BClient_Click, but it writes the free text from Forder's entry box into column
    ''' 3. There is no list selection to check, so an empty entry is written as an empty cell.
    ''' </summary>
    Private Sub Border_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Border.Click

        Dim cnt As Integer

        If LVdata.SelectedIndices.Count = 0 Then

            MsgBox("Nie wskazano żadnego pomiaru.", MsgBoxStyle.Exclamation, "Błąd!")
            Return

        End If


        If Forder.ShowDialog() = Windows.Forms.DialogResult.OK Then

            gparam_change_apply_to = Forder.CBapply_to.SelectedIndex

            If Forder.CBonly_empty_cells.Checked = False Then

                gparam_change_only_empty_cells = 0

            Else

                gparam_change_only_empty_cells = 1

            End If

            If gparam_change_only_empty_cells = 1 Then

                Select Case gparam_change_apply_to

                    Case 0

                        If (LVdata.Items(LVdata.SelectedIndices(0)).SubItems(3).Text = "") = True Then
                            LVdata.Items(LVdata.SelectedIndices(0)).SubItems(3).Text = Forder.TBentry.Text
                        End If

                    Case 1

                        For cnt = 0 To LVdata.SelectedIndices(0)

                            If (LVdata.Items(cnt).SubItems(3).Text = "") = True Then
                                LVdata.Items(cnt).SubItems(3).Text = Forder.TBentry.Text
                            End If

                        Next

                    Case 2

                        For cnt = LVdata.SelectedIndices(0) To LVdata.Items.Count - 1

                            If (LVdata.Items(cnt).SubItems(3).Text = "") = True Then
                                LVdata.Items(cnt).SubItems(3).Text = Forder.TBentry.Text
                            End If

                        Next

                End Select

            Else

                Select Case gparam_change_apply_to

                    Case 0

                        LVdata.Items(LVdata.SelectedIndices(0)).SubItems(3).Text = Forder.TBentry.Text

                    Case 1

                        For cnt = 0 To LVdata.SelectedIndices(0)

                            LVdata.Items(cnt).SubItems(3).Text = Forder.TBentry.Text

                        Next

                    Case 2

                        For cnt = LVdata.SelectedIndices(0) To LVdata.Items.Count - 1

                            LVdata.Items(cnt).SubItems(3).Text = Forder.TBentry.Text

                        Next

                End Select

            End If

        End If

        SaveDataFile()

    End Sub
End Class
