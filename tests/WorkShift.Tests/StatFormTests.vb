''' <summary>
''' Checks StatForm against the main form's advanced-search list after Search has filled it. Its
''' counts must agree with the list, an empty search must stop the form with one message box, and
''' the export must reproduce the statistics grid. Each test starts its own MainForm. StatForm then
''' comes from the My.Forms default instance.
''' </summary>
Public Class StatFormTests

    <Fact>
    Public Sub CountsOfEachStepAndCrewMatchTheList()
        Dim f As MainForm = StartMainForm()
        Search(f, #1/1/2026#, #3/31/2026#)
        Dim stat As StatForm = Global.WorkShift.My.MyProject.Forms.StatForm
        stat.Show()

        Dim listRows = f.dgvAdvancedResult.Rows.Cast(Of DataGridViewRow)
        Dim statRows = stat.dgvStatResult.Rows.Cast(Of DataGridViewRow)
        Assert.Equal(FirstRuleDays.Length, stat.dgvStatResult.RowCount)
        For c As Integer = 0 To FirstRuleCrews.Length - 1
            For Each strShift As String In FirstRuleDays.Distinct()
                ' List column 4 + c holds crew c's shift for each day, and stat column 2 + c holds
                ' counts. Each shift name occurs twice in FirstRuleDays, so the matching stat rows
                ' are summed.
                Assert.Equal(listRows.Count(Function(r) r.Cells(4 + c).Value = strShift),
                             statRows.Where(Function(r) r.Cells(1).Value = strShift).Sum(Function(r) CInt(r.Cells(2 + c).Value)))
            Next
        Next
        ' 1 Jan to 31 Mar 2026 inclusive is 31 + 28 + 31 = 90 days.
        Assert.Contains("合计：90 天", stat.lblDate.Text)
        stat.Close()
    End Sub

    <Fact>
    Public Sub AnEmptyResultGivesTheError()
        Dim f As MainForm = StartMainForm()
        ' The begin date lies after the end date, so the search finds no rows.
        Search(f, #2/20/2026#, #2/14/2026#)
        Assert.Equal(0, f.dgvAdvancedResult.RowCount)
        Dim stat As StatForm = Global.WorkShift.My.MyProject.Forms.StatForm
        Assert.Single(AnswerBoxes(Sub() stat.Show()))
        Assert.False(stat.Visible)
    End Sub

    <Fact>
    Public Sub ExportWritesTheHeaderAndEveryRowOfTheStatistics()
        Dim f As MainForm = StartMainForm()
        Search(f, #2/14/2026#, #2/20/2026#)
        Dim stat As StatForm = Global.WorkShift.My.MyProject.Forms.StatForm
        stat.Show()

        Dim output As New IO.StringWriter
        Dim stdout As IO.TextWriter = Console.Out
        ' The export writes to the console, so its output is captured here, and Finally restores
        ' the real stream even if the click throws.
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
            ' Each line is row, tab, column, tab, value. It is keyed "row,column", so a repeated
            ' cell keeps its last value.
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
        ' 8 data rows plus the header row, each with 2 + 4 + 1 = 7 cells, gives 63 entries, so any
        ' extra cell fails.
        Assert.Equal(FirstRuleDays.Length * header.Count + header.Count, cells.Count)
        stat.Close()
    End Sub

End Class
