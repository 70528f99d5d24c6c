''' <summary>
''' Runs the whole program from its entry point. It must create a missing data folder, announce that
''' in a box, and then show Form1 with the saved rows.
''' </summary>
Public Class StartTests

    <Fact>
    Sub Start_CreatesTheDataFolderAndShowsForm1WithTheSavedRows()
        Ui.Run(Sub()
                   ' Removes the folder that Ui.Run created, so startup must create it.
                   Directory.Delete("progwag\dane")
                   WriteRows("1|2026-12-01 10:00:00|12.5|Z1|Stal|Jan|Firma A", "2|2026-12-01 10:05:00|13.0||||")
                   Dim isForm1 As Boolean, shown As String() = Nothing
                   Dim timer As New Timer With {.Interval = 100}
                   ' Polls until Form1 is the only open form and is visible, records the rows,
                   ' then closes Form1 so Application.Run returns.
                   AddHandler timer.Tick, Sub()
                                              If Application.OpenForms.Count <> 1 OrElse Not App.Forms.Form1.Visible Then Return
                                              timer.Stop()
                                              isForm1 = App.Application.OpenForms(0) Is App.Forms.Form1
                                              shown = Rows()
                                              App.Forms.Form1.Close()
                                          End Sub
                   timer.Start()
                   Dim seen = Answer(Sub() App.Application.Run(New String() {}), Accept)
                   Assert.Equal({"Informacja|Tworzę katalog z danymi: progwag\dane\"}, seen)
                   Assert.True(Directory.Exists(DATA_DIR))
                   Assert.True(isForm1)
                   Assert.Equal({"1|2026-12-01 10:00:00|12.5|Z1|Stal|Jan|Firma A", "2|2026-12-01 10:05:00|13.0||||"}, shown)
               End Sub)
    End Sub
End Class
