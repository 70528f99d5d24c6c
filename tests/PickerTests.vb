''' <summary>
''' Checks the pickers behind Form1's material, operator and client buttons. A name typed into
''' Finput_text is saved to its list file in sorted order and written into one column of the
''' selected reading, and a missing selection shows a box.
''' </summary>
Public Class PickerTests

    <Fact>
    Sub Material_AddedThroughInputTextIsSavedSortedAndPutIntoColumn4()
        Ui.Run(Sub()
                   WriteRows("1|2026-12-01 10:00:00|12.5||||", "2|2026-12-01 10:05:00|13.0||||")
                   File.WriteAllLines(DATA_DIR & FILE_MATERIAL, {"Aluminium", "Stal"})
                   Dim f = Open()
                   f.LVdata.Items(1).Selected = True
                   ' Fmaterial's reply presses +, Type answers the input box, and the third reply
                   ' answers Fmaterial once it is back on top, so its title appears twice in seen.
                   Dim seen = Answer(Sub() f.Bmaterial.PerformClick(),
                                     Sub(d) CType(d, Fmaterial).Badd.PerformClick(),
                                     Type("Miedź"),
                                     Sub(d)
                                         CType(d, Fmaterial).CBapply_to.SelectedIndex = 0
                                         d.DialogResult = DialogResult.OK
                                     End Sub)
                   Assert.Equal({"Materiały", "Nowy materiał", "Materiały"}, seen)
                   Assert.Equal({"Aluminium", "Miedź", "Stal"}, File.ReadAllLines(DATA_DIR & FILE_MATERIAL))
                   ' With apply-to index 0, the material goes into column 4 of row 2 only.
                   Assert.Equal({"1|2026-12-01 10:00:00|12.5||||", "2|2026-12-01 10:05:00|13.0||Miedź||"}, Rows())
                   Assert.Equal(Rows(), FileLines(DATA_DIR & FILE_WEIGHT))
               End Sub)
    End Sub

    <Fact>
    Sub Material_WithNoRowSelected_ShowsTheMessageAndChangesNothing()
        Ui.Run(Sub()
                   WriteRows("1|2026-12-01 10:00:00|12.5||||")
                   Dim f = Open()
                   ' The box appears before any picker opens, so one reply is enough.
                   Dim seen = Answer(Sub() f.Bmaterial.PerformClick(), Accept)
                   Assert.Equal({"Błąd!|Nie wskazano żadnego pomiaru."}, seen)
                   Assert.Equal({"1|2026-12-01 10:00:00|12.5||||"}, Rows())
               End Sub)
    End Sub
End Class

Public Class ListTests

    <Fact>
    Sub Operator_AddedPickedAndDeleted()
        Ui.Run(Sub()
                   WriteRows("1|t1|1||||")
                   File.WriteAllLines(DATA_DIR & FILE_USER, {"Adam", "Zenon"})
                   Dim f = Open()
                   f.LVdata.Items(0).Selected = True
                   Answer(Sub() f.Buser.PerformClick(), Sub(d) CType(d, Fuser).Badd.PerformClick(), Type("Marek"), Ok)
                   Assert.Equal({"Adam", "Marek", "Zenon"}, File.ReadAllLines(DATA_DIR & FILE_USER))
                   ' The operator lands in column 5 of the reading.
                   Assert.Equal({"1|t1|1|||Marek|"}, Rows())

                   Dim seen = Answer(Sub() f.Buser.PerformClick(),
                                     Sub(d)
                                         ' Item 0 is Adam, the first name in sorted order.
                                         CType(d, Fuser).LVuser.Items(0).Selected = True
                                         CType(d, Fuser).Bdelete.PerformClick()
                                     End Sub, Accept, Cancel)
                   Assert.Equal("Usuń operatora|Czy napewno usunąć operatora?", seen(1))
                   Assert.Equal({"Marek", "Zenon"}, File.ReadAllLines(DATA_DIR & FILE_USER))
               End Sub)
    End Sub

    <Fact>
    Sub Client_AddedAndPicked_OrMissingPickShowsTheMessage()
        Ui.Run(Sub()
                   WriteRows("1|t1|1||||")
                   File.WriteAllLines(DATA_DIR & FILE_CLIENT, {"Beta"})
                   Dim f = Open()
                   f.LVdata.Items(0).Selected = True
                   Answer(Sub() f.Bclient.PerformClick(), Sub(d) CType(d, Fclient).Badd.PerformClick(), Type("Alfa"), Ok)
                   Assert.Equal({"Alfa", "Beta"}, File.ReadAllLines(DATA_DIR & FILE_CLIENT))
                   ' The client lands in column 6.
                   Assert.Equal({"1|t1|1||||Alfa"}, Rows())

                   Dim seen = Answer(Sub() f.Bclient.PerformClick(),
                                     Sub(d)
                                         ' OK with nothing selected brings up the error box,
                                         ' answered by Accept, and the row stays as it was.
                                         CType(d, Fclient).LVclient.SelectedItems.Clear()
                                         d.DialogResult = DialogResult.OK
                                     End Sub, Accept)
                   Assert.Equal("Błąd!|Nie wskazano żadnego klienta.", seen(1))
                   Assert.Equal({"1|t1|1||||Alfa"}, Rows())
               End Sub)
    End Sub
End Class
