Public Class MainFormTests

    <Fact>
    Public Sub StartListsEveryCrewOfTheFirstRuleWithTodaysShift()
        Dim f As MainForm = StartMainForm()

        Assert.Equal(FirstRuleCrews.Length, f.dgvClassList.RowCount)
        For i As Integer = 0 To FirstRuleCrews.Length - 1
            Assert.Equal(FirstRuleCrews(i), f.dgvClassList.Rows(i).Cells(0).Value)
            Assert.Equal(Shift(FirstRuleDays, FirstRuleSetDate, i * 2, Now.Date), f.dgvClassList.Rows(i).Cells(1).Value)
        Next
    End Sub

End Class
