''' <summary>
''' Checks that the order text from Forder lands in column 3 of the rows that its apply-to option
''' picks.
''' </summary>
Public Class OrderTests

    ''' <summary>
    ''' Builds the reply that fills Forder and closes it with OK.
    ''' </summary>
    Function Order(ByVal text As String, ByVal applyTo As Integer, ByVal onlyEmpty As Boolean) As Action(Of Form)
        Return Sub(d)
                   Dim o = CType(d, Forder)
                   o.TBentry.Text = text
                   o.CBapply_to.SelectedIndex = applyTo
                   o.CBonly_empty_cells.Checked = onlyEmpty
                   d.DialogResult = DialogResult.OK
               End Sub
    End Function

    <Fact>
    Sub Order_GoesIntoColumn3OfTheRowsChosenByApplyTo()
        Ui.Run(Sub()
                   WriteRows("1|t1|1||||", "2|t2|2||||", "3|t3|3|Z9|||")
                   Dim f = Open()
                   f.LVdata.Items(1).Selected = True
                   Answer(Sub() f.Border.PerformClick(), Order("A", 0, False))
                   Assert.Equal({"1|t1|1||||", "2|t2|2|A|||", "3|t3|3|Z9|||"}, Rows())
                   ' Option 1 with only empty cells fills row 1 alone, as rows 2 and 3 already
                   ' hold values.
                   Answer(Sub() f.Border.PerformClick(), Order("B", 1, True))
                   Assert.Equal({"1|t1|1|B|||", "2|t2|2|A|||", "3|t3|3|Z9|||"}, Rows())
                   ' Option 2 overwrites the selected row and the one after it, leaving row 1 as
                   ' it was.
                   Answer(Sub() f.Border.PerformClick(), Order("C", 2, False))
                   Assert.Equal({"1|t1|1|B|||", "2|t2|2|C|||", "3|t3|3|C|||"}, Rows())
                   Assert.Equal(Rows(), FileLines(DATA_DIR & FILE_WEIGHT))
               End Sub)
    End Sub
End Class
