''' <summary>
''' Starts MainForm with optional config lines and checks the day view, the list view, searches, the
''' 查看 menu, the options dialog, reloading and rule editing against the rules in the test database.
''' Expected shifts come from Shift, given a rule's day names, its set date, a crew's start step and
''' the day. The tests also read module-level state such as dCurrentDate, nViewMode, bShowWeek and
''' cBackColor directly.
''' </summary>
Public Class MainFormTests

    '第一规则各班组在 dDate 的倒班
    Private Shared Sub AssertFirstRuleShifts(ByVal f As MainForm, ByVal dDate As Date)
        Assert.Equal(FirstRuleCrews.Length, f.dgvClassList.RowCount)
        For i As Integer = 0 To FirstRuleCrews.Length - 1
            Assert.Equal(FirstRuleCrews(i), f.dgvClassList.Rows(i).Cells(0).Value)
            ' Under the first rule, crew i starts at step i*2, that is 0, 2, 4 and 6.
            Assert.Equal(Shift(FirstRuleDays, FirstRuleSetDate, i * 2, dDate), f.dgvClassList.Rows(i).Cells(1).Value)
        Next
    End Sub

    <Fact>
    Public Sub StartListsEveryCrewOfTheFirstRuleWithTodaysShift()
        Dim f As MainForm = StartMainForm()
        ' With the default config the day view is shown.
        Assert.True(f.Panel1.Visible)
        AssertFirstRuleShifts(f, Now.Date)
    End Sub

    <Fact>
    Public Sub StartShowsTheViewModeRangeAndColumnsOfConfig()
        ' Each line overrides one setting: the list view, the this-month range and no week column.
        Dim f As MainForm = StartMainForm("ViewMode=1", "SearchDate=1", "Week=0")
        Assert.True(f.Panel2.Visible)
        Assert.False(f.Panel1.Visible)
        Assert.False(f.mnuShowWeek.Checked)
        Assert.False(f.dgvAdvancedResult.Columns.Contains("Week"))
        Assert.True(f.dgvAdvancedResult.Columns.Contains("Lunar"))
        ' The this-month range gives one row per day of the current month.
        Assert.Equal(DateTime.DaysInMonth(Now.Year, Now.Month), f.dgvAdvancedResult.RowCount)
    End Sub

    <Fact>
    Public Sub PickingADayListsItsShiftsAndTodayReturns()
        Dim f As MainForm = StartMainForm()
        f.MonthCalendar1.SetDate(#3/12/2026#)
        ' SetDate raised DateChanged, and that updated the module-level date.
        Assert.Equal(#3/12/2026#, dCurrentDate)
        Assert.StartsWith("2026年03月12日", f.lblTitle.Text)
        ' 2026-03-12 is the twenty-fourth of the first month in 丙午, a horse year.
        Assert.Contains("农历：丙午年（马年） 一月廿四", f.txtCalendar.Text)
        AssertFirstRuleShifts(f, #3/12/2026#)

        f.btnResetNow.PerformClick()
        Assert.Equal(Now.Date, dCurrentDate)
        Assert.Equal(Now.Date, f.MonthCalendar1.SelectionStart)
        AssertFirstRuleShifts(f, Now.Date)
    End Sub

    <Fact>
    Public Sub SearchListsOneRowADayWithWeekLunarHolidayAndCrews()
        Dim f As MainForm = StartMainForm()
        Search(f, #2/14/2026#, #2/20/2026#)
        Assert.Equal(7, f.dgvAdvancedResult.RowCount)
        Dim headers As New List(Of String) From {"日期", "星期", "农历", "节日"}
        headers.AddRange(FirstRuleCrews)
        Assert.Equal(headers, f.dgvAdvancedResult.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))

        Dim row As DataGridViewRow = f.dgvAdvancedResult.Rows(3)
        ' Row 3 is 2026-02-17, the lunar new year. It has no term, so the lunar cell holds only
        ' the date.
        Assert.Equal({"2026-02-17", "星期二", "一月初一", "春节"}, row.Cells.Cast(Of DataGridViewCell).Take(4).Select(Function(c) c.Value))
        ' On 2026-02-18 the term 雨水 follows the lunar date after a space.
        Assert.Equal("一月初二 雨水", f.dgvAdvancedResult.Rows(4).Cells("Lunar").Value)
        For i As Integer = 0 To FirstRuleCrews.Length - 1
            ' With all optional columns shown, crew columns start at index 4.
            Assert.Equal(Shift(FirstRuleDays, FirstRuleSetDate, i * 2, #2/17/2026#), row.Cells(4 + i).Value)
        Next
    End Sub

    <Fact>
    Public Sub OneDaySearchGivesOneRow()
        Dim f As MainForm = StartMainForm()
        Search(f, #2/14/2026#, #2/20/2026#)
        f.chkOneDay.Checked = True
        f.dtpDateBegin.Value = #2/17/2026#
        ' In one-day mode the end picker copies the new begin.
        Assert.Equal(#2/17/2026#, f.dtpDateEnd.Value.Date)
        f.btnSearch.PerformClick()
        Assert.Equal(1, f.dgvAdvancedResult.RowCount)
        Assert.Equal("2026-02-17", f.dgvAdvancedResult.Rows(0).Cells(0).Value)
    End Sub

    <Fact>
    Public Sub AutoSearchSearchesOnADateChange()
        Dim f As MainForm = StartMainForm()
        Search(f, #2/14/2026#, #2/20/2026#)
        f.chkAutoSearch.Checked = True
        f.dtpDateEnd.Value = #2/15/2026#
        ' With auto search on, moving the end to 2/15 re-searches 2/14–2/15, giving two rows.
        Assert.Equal(2, f.dgvAdvancedResult.RowCount)
    End Sub

    <Fact>
    Public Sub ThisMonthSetsTheMonthAndSearches()
        Dim f As MainForm = StartMainForm("ViewMode=1")
        f.btnThisMonth.PerformClick()
        Assert.Equal(New Date(Now.Year, Now.Month, 1), f.dtpDateBegin.Value.Date)
        Assert.Equal(New Date(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month)), f.dtpDateEnd.Value.Date)
        Assert.Equal(DateTime.DaysInMonth(Now.Year, Now.Month), f.dgvAdvancedResult.RowCount)
    End Sub

    <Fact>
    Public Sub SwitchingRuleListsThatRulesCrewsAndShifts()
        Dim f As MainForm = StartMainForm("ViewMode=1")
        ' Rule 1 has a six-day cycle set on 2026-01-01, with three crews starting at steps 0, 2
        ' and 4.
        f.cmbRules.SelectedIndex = 1
        Dim days() As String = {"白班", "白班", "夜班", "夜班", "休息", "休息"}
        Dim crews() As String = {"一班", "二班", "三班"}
        Assert.Equal(crews.Length, f.dgvClassList.RowCount)
        ' Date, week, lunar and holiday are all on by default, so there are four columns plus one
        ' per crew.
        Assert.Equal(4 + crews.Length, f.dgvAdvancedResult.ColumnCount)
        ' The first row's date is read back from the grid, because the range comes from the
        ' config.
        Dim dFirst As Date = CDate(f.dgvAdvancedResult.Rows(0).Cells(0).Value)
        For i As Integer = 0 To crews.Length - 1
            Assert.Equal(crews(i), f.dgvClassList.Rows(i).Cells(0).Value)
            Assert.Equal(Shift(days, #1/1/2026#, i * 2, Now.Date), f.dgvClassList.Rows(i).Cells(1).Value)
            Assert.Equal(crews(i), f.dgvAdvancedResult.Columns(4 + i).HeaderText)
            Assert.Equal(Shift(days, #1/1/2026#, i * 2, dFirst), f.dgvAdvancedResult.Rows(0).Cells(4 + i).Value)
        Next
    End Sub

    <Fact>
    Public Sub ViewMenuHidesTheWeekColumnAndTurnsWeekendRedOff()
        Dim f As MainForm = StartMainForm()
        Search(f, #2/14/2026#, #2/16/2026#)
        ' Row 0 is Saturday 2026-02-14 and is red, while row 2, Monday 2026-02-16, is not.
        Assert.Equal(Color.Red, f.dgvAdvancedResult.Rows(0).DefaultCellStyle.ForeColor)
        Assert.NotEqual(Color.Red, f.dgvAdvancedResult.Rows(2).DefaultCellStyle.ForeColor)

        f.mnuShowWeek.PerformClick()
        Assert.False(f.mnuShowWeek.Checked)
        Assert.False(f.dgvAdvancedResult.Columns.Contains("Week"))
        f.mnuShowWeekend.PerformClick()
        Assert.False(f.mnuShowWeekend.Checked)
        ' With weekend marking off, the rebuilt rows keep the default color.
        Assert.NotEqual(Color.Red, f.dgvAdvancedResult.Rows(0).DefaultCellStyle.ForeColor)
        f.mnuShowCalendar.PerformClick()
        Assert.False(f.txtCalendar.Visible)
    End Sub

    <Fact>
    Public Sub OptionsOkWritesConfigAndCancelWritesNothing()
        StartMainForm()
        Dim c As ConfigForm = Global.WorkShift.My.MyProject.Forms.ConfigForm
        c.Show()
        c.cboViewMode.SelectedIndex = 1
        c.chkShowWeek.Checked = False
        c.btnBackColor.BackColor = Color.Navy
        c.OK_Button.PerformClick()
        LoadIniFile()
        Assert.Equal(1, nViewMode)
        Assert.False(bShowWeek)
        ' ARGB values are compared because Color equality also compares whether a color is named,
        ' and Navy read back from the file would differ.
        Assert.Equal(Color.Navy.ToArgb, cBackColor.ToArgb)

        ' The saved file is kept to show that Cancel writes nothing.
        Dim strSaved As String = IO.File.ReadAllText(ConfigFile)
        c = Global.WorkShift.My.MyProject.Forms.ConfigForm
        c.Show()
        c.cboDefault.SelectedIndex = 3
        c.chkShowLunar.Checked = False
        c.Cancel_Button.PerformClick()
        Assert.Equal(strSaved, IO.File.ReadAllText(ConfigFile))
    End Sub

    <Fact>
    Public Sub ReloadAppliesAChangedConfig()
        Dim f As MainForm = StartMainForm()
        SetConfig("ViewMode=1")
        SetConfig("Lunar=0")
        SetConfig("Rule=2")
        ' The changed config is applied only when reload re-runs Load.
        f.mnuReload.PerformClick()
        Assert.True(f.Panel2.Visible)
        Assert.False(f.dgvAdvancedResult.Columns.Contains("Lunar"))
        Assert.Equal(2, f.cmbRules.SelectedIndex)
        ' Rule 2's first crew is A班, so the day view follows the reloaded rule.
        Assert.Equal("A班", f.dgvClassList.Rows(0).Cells(0).Value)
    End Sub

    <Fact>
    Public Sub EditRuleSavesAndTheMainWindowFollows()
        Dim f As MainForm = StartMainForm()
        OnModal(Sub() f.mnuEditRule.PerformClick(),
                Sub(ed As EditForm)
                    Assert.Equal(" 第一规则", ed.txtRulesName.Text)
                    Assert.Equal("四班三倒，八天一轮", ed.txtRulesInfo.Text)
                    ' The combo's index is the cycle length minus one, so index 3 below means four
                    ' days.
                    Assert.Equal(FirstRuleDays.Length - 1, ed.cboRoundCount.SelectedIndex)
                    Assert.Equal(FirstRuleCrews.Length, ed.dgvClass.RowCount)
                    ' Start steps are held as text in column 2. Crew 1 starts at "2", which
                    ' matches i*2.
                    Assert.Equal("2", ed.dgvClass.Rows(1).Cells(2).Value)
                    '四天一轮，乙班起点 1，其余归 0
                    ed.cboRoundCount.SelectedIndex = 3
                    ed.dgvClass.Rows(1).Cells(2).Value = "1"
                    ed.txtRulesInfo.Text = "四天一轮"
                    ed.btnOK.PerformClick()
                End Sub)

        Dim days() As String = FirstRuleDays.Take(4).ToArray()
        For i As Integer = 0 To FirstRuleCrews.Length - 1
            ' The day view is refreshed after the dialog closes, so it already uses the saved
            ' four-day cycle.
            Assert.Equal(Shift(days, FirstRuleSetDate, If(i = 1, 1, 0), Now.Date), f.dgvClassList.Rows(i).Cells(1).Value)
        Next
        Dim edit As EditForm = Global.WorkShift.My.MyProject.Forms.EditForm
        edit.Show()
        ' Reopening the editor shows the saved values, which proves btnOK stored them.
        Assert.Equal("四天一轮", edit.txtRulesInfo.Text)
        Assert.Equal(3, edit.cboRoundCount.SelectedIndex)
        Assert.Equal("1", edit.dgvClass.Rows(1).Cells(2).Value)
        edit.Close()
    End Sub

End Class
