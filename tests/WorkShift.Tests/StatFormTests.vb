Public Class StatFormTests

    <Fact>
    Public Sub ExportWritesTheHeaderAndEveryRowOfTheStatistics()
        Dim f As MainForm = StartMainForm()
        f.dtpDateBegin.Value = #2/14/2026#
        f.dtpDateEnd.Value = #2/20/2026#
        f.RefreshAdvancedResult(f.dtpDateBegin.Value, f.dtpDateEnd.Value)
        Dim stat As StatForm = Global.WorkShift.My.MyProject.Forms.StatForm
        stat.Show()

        Dim output As New IO.StringWriter
        Dim stdout As IO.TextWriter = Console.Out
        Console.SetOut(output)
        Dim captions As List(Of String)
        Try
            captions = AnswerBoxes(Sub() stat.btnToExcel.PerformClick())
        Finally
            Console.SetOut(stdout)
        End Try

        Assert.Empty(captions)
        Dim cells As New Dictionary(Of String, String)
        For Each strLine As String In output.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim parts() As String = strLine.TrimEnd(vbCr).Split(vbTab)
            cells(parts(0) & "," & parts(1)) = parts(2)
        Next
        Dim header As New List(Of String) From {"次序", "倒班说明"}
        header.AddRange(FirstRuleCrews)
        header.Add("合  计")
        For i As Integer = 0 To header.Count - 1
            Assert.Equal(header(i), cells("1," & (i + 1)))
        Next
        '7 天里每个次序的合计，与统计表逐格相同
        For r As Integer = 0 To FirstRuleDays.Length - 1
            Assert.Equal(FirstRuleDays(r), cells((r + 2) & ",2"))
            For c As Integer = 0 To header.Count - 1
                Assert.Equal(stat.dgvStatResult.Rows(r).Cells(c).Value.ToString, cells((r + 2) & "," & (c + 1)))
            Next
        Next
        Assert.Equal(FirstRuleDays.Length * header.Count + header.Count, cells.Count)
        stat.Close()
    End Sub

End Class
