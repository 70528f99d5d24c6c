''' <summary>
''' Checks adding a reading from the display and moving the simulated display with its buttons.
''' </summary>
Public Class ReadingTests

    <Fact>
    Sub AddWeight_AppendsTheNextNumberWithTimeAndDisplayAndSaves()
        Ui.Run(Sub()
                   WriteRows("1|2026-12-01 10:00:00|12.5||||", "5|2026-12-01 10:05:00|13.0||||")
                   Dim f = Open()
                   ' The new row takes number 6 after the existing 5, plus the current time and
                   ' the display's 123.45, then becomes the selected row and is saved.
                   f.Badd_weight.PerformClick()
                   Dim added = Rows()(2).Split("|"c)
                   Assert.Equal("6", added(0))
                   Assert.InRange(Date.Parse(added(1)), Now.AddMinutes(-1), Now)
                   Assert.Equal("123.45", added(2))
                   Assert.Equal({2}, f.LVdata.SelectedIndices.Cast(Of Integer))
                   Assert.Equal(Rows(), FileLines(DATA_DIR & FILE_WEIGHT))
               End Sub)
    End Sub

    <Fact>
    Sub SimulationButtons_MoveTheDisplayBy10()
        Ui.Run(Sub()
                   Dim f = Open()
                   ' Each press moves the simulated value by 10: up gives 133.45, and two downs
                   ' from there give 113.45.
                   f.Bsymul_up.PerformClick()
                   Assert.Equal("133.45", f.Ldisplay.Text)
                   f.Bsymul_down.PerformClick()
                   f.Bsymul_down.PerformClick()
                   Assert.Equal("113.45", f.Ldisplay.Text)
               End Sub)
    End Sub
End Class
