''' <summary>
''' Checks deleting readings on Form1. A missing selection only shows a box, a confirmed delete
''' removes one row and rewrites the readings file, and the before and after menu items cut the list
''' around the selected row.
''' </summary>
Public Class DeleteTests

    <Fact>
    Sub Delete_RemovesTheSelectedRowsAfterAsking()
        Ui.Run(Sub()
                   WriteRows("1|t1|1||||", "2|t2|2||||", "3|t3|3||||", "4|t4|4||||", "5|t5|5||||", "6|t6|6||||")
                   Dim f = Open()
                   Dim seen = Answer(Sub() f.Bdelete.PerformClick(), Accept)
                   Assert.Equal({"Błąd!|Nie wskazano żadnego pomiaru."}, seen)
                   Assert.Equal(6, Rows().Length)

                   f.LVdata.Items(1).Selected = True
                   seen = Answer(Sub() f.Bdelete.PerformClick(), Accept)
                   Assert.Equal({"Usuń pomiar|Czy napewno usunąć pomiar '2' ?"}, seen)
                   Assert.Equal({"1|t1|1||||", "3|t3|3||||", "4|t4|4||||", "5|t5|5||||", "6|t6|6||||"}, Rows())
                   ' The selection stays at index 1, which now holds row 3.
                   Assert.Equal({1}, f.LVdata.SelectedIndices.Cast(Of Integer))
                   Assert.Equal(Rows(), FileLines(DATA_DIR & FILE_WEIGHT))

                   ' With row 3 selected, deleting before removes rows 1 and 3, so the selected
                   ' row goes too; likewise delete-after with row 5 selected leaves only row 4.
                   Answer(Sub() f.CMdelete_MIdelete_all_before.PerformClick(), Accept)
                   Assert.Equal({"4|t4|4||||", "5|t5|5||||", "6|t6|6||||"}, Rows())
                   f.LVdata.Items(0).Selected = False
                   f.LVdata.Items(1).Selected = True
                   Answer(Sub() f.CMdelete_MIdelete_all_after.PerformClick(), Accept)
                   Assert.Equal({"4|t4|4||||"}, Rows())
                   Assert.Equal(Rows(), FileLines(DATA_DIR & FILE_WEIGHT))
               End Sub)
    End Sub
End Class
