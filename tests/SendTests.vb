''' <summary>
''' Checks sending readings to the PC folder through Fsend2pc. Each written line starts with the
''' table number and a print flag of 1 or 0, followed by the reading's fields, and each send
''' replaces the file.
''' </summary>
Public Class SendTests

    Function Choose(ByVal table As Integer, ByVal print As Boolean, ByVal rows As Func(Of Fsend2pc, RadioButton)) As Action(Of Form)
        Return Sub(d)
                   Dim s = CType(d, Fsend2pc)
                   ' Table numbers start at 1, and list indices start at 0.
                   s.CBtable_number.SelectedIndex = table - 1
                   s.CBprint.Checked = print
                   rows(s).Checked = True
                   d.DialogResult = DialogResult.OK
               End Sub
    End Function

    <Fact>
    Sub Send_WritesTheChosenRowsWithTableAndPrintFlag()
        Ui.Run(Sub()
                   WriteRows("1|2026-12-01 10:00:00|12.5|Z1|Stal|Jan|Firma A", "2|2026-12-01 10:05:00|13.0||||", "3|2026-12-01 10:10:00|14.5||||")
                   gparam_pc_dir_name = Path.Combine(Directory.GetCurrentDirectory(), "pc")
                   Directory.CreateDirectory(gparam_pc_dir_name)
                   Dim sent = gparam_pc_dir_name & "\" & FILE_WEIGHT
                   Dim f = Open()
                   Dim seen = Answer(Sub() f.Bsend.PerformClick(), Accept)
                   Assert.Equal({"Błąd!|Nie wskazano żadnego pomiaru."}, seen)
                   ' With no selection, only the box appears and no file is written.
                   Assert.False(File.Exists(sent))

                   f.LVdata.Items(1).Selected = True
                   Answer(Sub() f.Bsend.PerformClick(), Choose(3, True, Function(s) s.RBsend_current))
                   Assert.Equal({"3|1|2|2026-12-01 10:05:00|13.0||||"}, FileLines(sent))
                   ' Current and next sends rows 2 and 3; the earlier single line is gone.
                   Answer(Sub() f.Bsend.PerformClick(), Choose(1, False, Function(s) s.RBsend_current_next))
                   Assert.Equal({"1|0|2|2026-12-01 10:05:00|13.0||||", "1|0|3|2026-12-01 10:10:00|14.5||||"}, FileLines(sent))
                   ' All sends every row, whatever is selected.
                   Answer(Sub() f.Bsend.PerformClick(), Choose(5, True, Function(s) s.RBsend_all))
                   Assert.Equal({"5|1|1|2026-12-01 10:00:00|12.5|Z1|Stal|Jan|Firma A", "5|1|2|2026-12-01 10:05:00|13.0||||", "5|1|3|2026-12-01 10:10:00|14.5||||"}, FileLines(sent))

                   gparam_pc_dir_name = "/no/such/folder"
                   ' Ok closes Fsend2pc, and Accept answers the write error box shown after it.
                   seen = Answer(Sub() f.Bsend.PerformClick(), Ok, Accept)
                   Assert.StartsWith("Błąd zapisu pliku (2)|", seen(1))
               End Sub)
    End Sub
End Class
