Public Class PickerTests

    <Fact>
    Sub Material_AddedThroughInputTextIsSavedSortedAndPutIntoColumn4()
        Ui.Run(Sub()
                   WriteRows("1|2026-12-01 10:00:00|12.5||||", "2|2026-12-01 10:05:00|13.0||||")
                   File.WriteAllLines(DATA_DIR & FILE_MATERIAL, {"Aluminium", "Stal"})
                   Dim f = Open()
                   f.LVdata.Items(1).Selected = True
                   Dim seen = Answer(Sub() f.Bmaterial.PerformClick(),
                                     Sub(d) CType(d, Fmaterial).Badd.PerformClick(),
                                     Type("Miedź"),
                                     Sub(d)
                                         CType(d, Fmaterial).CBapply_to.SelectedIndex = 0
                                         d.DialogResult = DialogResult.OK
                                     End Sub)
                   Assert.Equal({"Materiały", "Nowy materiał", "Materiały"}, seen)
                   Assert.Equal({"Aluminium", "Miedź", "Stal"}, File.ReadAllLines(DATA_DIR & FILE_MATERIAL))
                   Assert.Equal({"1|2026-12-01 10:00:00|12.5||||", "2|2026-12-01 10:05:00|13.0||Miedź||"}, Rows())
                   Assert.Equal(Rows(), FileLines(DATA_DIR & FILE_WEIGHT))
               End Sub)
    End Sub

    <Fact>
    Sub Material_WithNoRowSelected_ShowsTheMessageAndChangesNothing()
        Ui.Run(Sub()
                   WriteRows("1|2026-12-01 10:00:00|12.5||||")
                   Dim f = Open()
                   Dim seen = Answer(Sub() f.Bmaterial.PerformClick(), Accept)
                   Assert.Equal({"Błąd!|Nie wskazano żadnego pomiaru."}, seen)
                   Assert.Equal({"1|2026-12-01 10:00:00|12.5||||"}, Rows())
               End Sub)
    End Sub
End Class
