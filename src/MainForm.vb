''' <summary>
''' Shows the crews' shifts under a rule read from the database in two views: a day view that lists
''' each crew's shift on dCurrentDate beside a perpetual-calendar text, and a list view with one row
''' per day over the picked range. RefreshRules fills strRoundInfo (the cycle's day names, count
''' bRoundCount) and sClassInfo (crews with their start steps, count bClassCount), and both views
''' read them through RoundIndex. Several handlers return early while bFirstStartFlag is True, so
''' control values set during loading do not refresh anything before the rule is read. Load clears
''' the flag at its end, and the reload item sets it again before it re-runs Load.
''' </summary>
Public Class MainForm

    '窗体加载：读取配置、规则和收藏夹，显示今天的倒班情况
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadIniFile runs first because the next lines copy the settings it reads into the
        ' controls.
        LoadIniFile()
        lblTitle.ForeColor = cForeColor
        lblTitle.BackColor = cBackColor
        ' Setting SelectedIndex raises CmbRules_SelectedIndexChanged, which returns at once while
        ' bFirstStartFlag is True. RefreshRules is called explicitly below instead.
        cmbRules.SelectedIndex = nDefaultRule
        ' The view-mode handler still shows the right panel during loading. Only its refresh is
        ' held back by the flag.
        cboViewMode.SelectedIndex = nViewMode
        txtCalendar.Visible = bShowCalendar
        ' This sets both date pickers, and their ValueChanged handlers skip the search while
        ' bFirstStartFlag is True.
        SetSearchDate(nSearchDate)

        RefreshRules()
        LoadMenuFavorate()

        dCurrentDate = Now.Date
        ' SetDate raises DateChanged, but its handler returns early here, so the explicit
        ' refreshes below do the work.
        MonthCalendar1.SetDate(dCurrentDate)
        RefreshClassList(dCurrentDate)
        RefreshCalendar()
        ' The list grid is filled even when the day view is the one shown, so it is ready when the
        ' view is switched.
        RefreshAdvancedResult(dtpDateBegin.Value, dtpDateEnd.Value)

        ' From here on, rule, view, date and calendar changes refresh the views.
        bFirstStartFlag = False
    End Sub

    ''' <summary>
    ''' Reads the rule at cmbRules' index in RuleList: its set date, its days and its crews.
    ''' </summary>
    Public Sub RefreshRules()
        ' i is a Byte, so each table is read only as far as the Byte range allows before the count
        ' overflows.
        Dim i As Byte = 0
        Dim strRound As String
        Dim strClass As String

        ' When ConnectDatabase returns False, the arrays and counts keep what the previous rule
        ' left in them.
        If ConnectDatabase() Then
            MyDataRS = MyDataDB.OpenRecordset("Select * From RuleList")
            MyDataRS.MoveFirst()
            ' Moving from the first row by the combo index assumes the combo lists the rules in
            ' RuleList's row order. Field 1 is the set date, and fields 3 and 4 name the tables
            ' with the cycle and the crews.
            MyDataRS.Move(cmbRules.SelectedIndex)
            dSetDate = MyDataRS.Fields(1).Value
            strRound = MyDataRS.Fields(3).Value
            strClass = MyDataRS.Fields(4).Value
            MyDataRS.Close()

            '倒班周期
            MyDataRS = MyDataDB.OpenRecordset("Select * From " & strRound)
            i = 0
            Do Until MyDataRS.EOF
                ' Rows are taken in recordset order, and that order becomes the cycle order that
                ' RoundIndex steps through.
                strRoundInfo(i) = MyDataRS.Fields(1).Value.ToString
                i = i + 1
                MyDataRS.MoveNext()
            Loop
            ' bRoundCount is the modulus in RoundIndex. An empty cycle table makes it zero, and
            ' integer Mod by zero throws.
            bRoundCount = i
            MyDataRS.Close()

            '班组信息
            MyDataRS = MyDataDB.OpenRecordset("Select * From " & strClass)
            i = 0
            Do Until MyDataRS.EOF
                sClassInfo(i).Name = MyDataRS.Fields(1).Value.ToString
                ' Begin is the crew's start step in the cycle, which RoundIndex adds to the day
                ' offset.
                sClassInfo(i).Begin = MyDataRS.Fields(2).Value
                sClassInfo(i).Info = MyDataRS.Fields(3).Value.ToString
                i = i + 1
                MyDataRS.MoveNext()
            Loop
            bClassCount = i
            CloseDatabase()
        End If
    End Sub

    ''' <summary>
    ''' Lists every crew with its shift on dDate, under a title showing that date.
    ''' </summary>
    Public Sub RefreshClassList(ByVal dDate As Date)
        Dim i As Integer

        ' For example, 2026-03-12 gives "2026年03月12日 倒班情况".
        lblTitle.Text = Format(dDate, "yyyy年MM月dd日") & " 倒班情况"
        dgvClassList.Rows.Clear()
        ' With no crews the loop does not run and the grid stays empty.
        For i = 0 To bClassCount - 1
            dgvClassList.Rows.Add(sClassInfo(i).Name, strRoundInfo(RoundIndex(dDate, i)), sClassInfo(i).Info)
        Next
    End Sub

    ''' <summary>
    ''' One row a day from dBegin to dEnd, with the columns that the 查看 menu shows and one
    ''' column per crew.
    ''' </summary>
    Public Sub RefreshAdvancedResult(ByVal dBegin As Date, ByVal dEnd As Date)
        Dim cClass As New CalendarClass
        Dim dDate As Date = dBegin.Date
        Dim i, j As Integer

        dgvAdvancedResult.Rows.Clear()
        ' Columns are rebuilt on every call, so 查看 menu changes take effect at the next refresh.
        dgvAdvancedResult.Columns.Clear()
        dgvAdvancedResult.Columns.Add("Date", "日期")
        If bShowWeek Then dgvAdvancedResult.Columns.Add("Week", "星期")
        If bShowLunar Then dgvAdvancedResult.Columns.Add("Lunar", "农历")
        If bShowHoliday Then dgvAdvancedResult.Columns.Add("Holiday", "节日")
        For i = 0 To bClassCount - 1
            ' Crew columns are keyed "ClassName" plus the crew index, so cells are found by name
            ' whichever optional columns are present.
            dgvAdvancedResult.Columns.Add("ClassName" & i.ToString, sClassInfo(i).Name)
        Next

        ' The range includes both ends and ignores times of day. An end before the begin leaves
        ' only the headers.
        Do While dDate <= dEnd.Date
            ' One CalendarClass is reused: SolarInitDate resets it for each day before its
            ' properties are read.
            cClass.SolarInitDate(Year(dDate), Month(dDate), DateAndTime.Day(dDate))
            ' Rows.Add returns the new row's index. i is free for this because the column loop has
            ' finished.
            i = dgvAdvancedResult.Rows.Add(Format(dDate, "yyyy-MM-dd"))
            With dgvAdvancedResult.Rows(i)
                If bShowWeek Then .Cells("Week").Value = cClass.CNWeekDayStr
                ' For example, the lunar date and a solar term give "一月初二 雨水", and JoinText drops
                ' an empty term.
                If bShowLunar Then .Cells("Lunar").Value = JoinText(LunarDateText(cClass), cClass.LunarTerm)
                If bShowHoliday Then .Cells("Holiday").Value = JoinText(cClass.SolarHoliday, cClass.LunarHoliday, cClass.WeekHoliday)
                For j = 0 To bClassCount - 1
                    .Cells("ClassName" & j.ToString).Value = strRoundInfo(RoundIndex(dDate, j))
                Next
                '周六、周日为红色
                If bShowWeekend And (cClass.SolarWeekDay = 1 Or cClass.SolarWeekDay = 7) Then
                    .DefaultCellStyle.ForeColor = Color.Red
                End If
            End With
            dDate = dDate.AddDays(1)
        Loop
    End Sub

    '万年历：当前日期的公历、农历、节气、节日和纪年
    Private Sub RefreshCalendar()
        Dim cClass As New CalendarClass

        cClass.SolarInitDate(Year(dCurrentDate), Month(dCurrentDate), DateAndTime.Day(dCurrentDate))
        ' For 2026-03-12 the lunar line reads "农历：丙午年（马年） 一月廿四". The zodiac sign from
        ' Constellation is followed by "座".
        txtCalendar.Text = "公历：" & Format(dCurrentDate, "yyyy年M月d日") & " " & cClass.CNWeekDayStr & " " _
            & cClass.Constellation(cClass.SolarMonth, cClass.SolarDay) & "座" & vbCrLf _
            & "农历：" & cClass.LunarGanZhi(cClass.LunarYear) & "年（" & cClass.YearAttribute(cClass.LunarYear) & "年） " _
            & LunarDateText(cClass) & vbCrLf _
            & "节气：" & cClass.LunarTerm & vbCrLf _
            & "节日：" & JoinText(cClass.SolarHoliday, cClass.LunarHoliday, cClass.WeekHoliday) & vbCrLf _
            & "纪年：" & cClass.CNEra(cClass.SolarYear)
    End Sub

    ''' <summary>
    ''' The step of the cycle that crew i works on dDate, by the rule StatForm counts with.
    ''' </summary>
    Private Function RoundIndex(ByVal dDate As Date, ByVal i As Integer) As Integer
        ' VB's Mod keeps the dividend's sign, so days before dSetDate give a negative k between
        ' -(n-1) and n-1.
        Dim k As Long = DateDiff("d", dSetDate.Date, dDate.Date) Mod bRoundCount
        ' Adding bRoundCount before the second Mod keeps the result in 0..n-1 for any Begin of 0
        ' or more. With n=8 and Begin=2, a date 2 days before the set date gives (-2+2+8) Mod 8 =
        ' 0, and 10 days after gives (2+2+8) Mod 8 = 4.
        Return ((k + sClassInfo(i).Begin) + bRoundCount) Mod bRoundCount
    End Function

    '农历月日，闰月前加“闰”
    Private Function LunarDateText(ByVal cClass As CalendarClass) As String
        ' For example, a non-leap eleventh month, first day, gives "十一月初一".
        Return IIf(cClass.IsLeap, "闰", "") & cClass.CNMonthStr(cClass.LunarMonth) & "月" & cClass.CNDayStr(cClass.LunarDay)
    End Function

    '用空格连接非空文字
    Private Function JoinText(ByVal ParamArray strText() As String) As String
        ' In VB, Nothing compares equal to "", so null parts are dropped too. ("", "春节", "") gives
        ' "春节", and all-empty input gives "".
        Return String.Join(" ", Array.FindAll(strText, Function(s) s <> ""))
    End Function

    ''' <summary>
    ''' Sets the search range around today: 0 this year, 1 this month, 2 this week (Monday first).
    ''' </summary>
    Private Sub SetSearchDate(ByVal nIndex As Byte)
        Dim dBegin As Date
        Dim dEnd As Date

        ' Every value other than 1 or 2, including 0, selects the whole current year.
        Select Case nIndex
            Case 1
                dBegin = DateSerial(Year(Now), Month(Now), 1)
                ' For example, February 2026 gives 2026-02-01 to 2026-02-28.
                dEnd = dBegin.AddMonths(1).AddDays(-1)
            Case 2
                ' Weekday counted from Monday runs 1 to 7. On Thursday 2026-02-19 it is 4, so 1-4
                ' = -3 gives Monday 2026-02-16, and the end is Sunday 2026-02-22.
                dBegin = Now.Date.AddDays(1 - Weekday(Now, FirstDayOfWeek.Monday))
                dEnd = dBegin.AddDays(6)
            Case Else
                dBegin = DateSerial(Year(Now), 1, 1)
                dEnd = DateSerial(Year(Now), 12, 31)
        End Select
        ' Unchecking one-day mode first re-enables the end picker and stops the begin handler from
        ' copying the begin date into the end.
        chkOneDay.Checked = False
        ' The begin is set before the end. With auto search on and loading finished, each
        ' assignment can search, and the last search uses the final range.
        dtpDateBegin.Value = dBegin
        dtpDateEnd.Value = dEnd
    End Sub

    Private Sub CmbRules_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRules.SelectedIndexChanged
        If bFirstStartFlag Then Exit Sub
        RefreshRules()
        RefreshClassList(dCurrentDate)
        ' In the day view the list is left as it is, and CboViewMode_SelectedIndexChanged rebuilds
        ' it when the list view is shown.
        If cboViewMode.SelectedIndex = 1 Then
            RefreshAdvancedResult(dtpDateBegin.Value, dtpDateEnd.Value)
        End If
    End Sub

    '0 日历视图，1 列表视图
    Private Sub CboViewMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboViewMode.SelectedIndexChanged
        Panel1.Visible = (cboViewMode.SelectedIndex = 0)
        Panel2.Visible = (cboViewMode.SelectedIndex = 1)
        ' Panel visibility is set even during loading. Only the search waits until loading ends.
        If Panel2.Visible And Not bFirstStartFlag Then
            RefreshAdvancedResult(dtpDateBegin.Value, dtpDateEnd.Value)
        End If
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        If bFirstStartFlag Then Exit Sub
        ' e.Start is the first selected day. The tests rely on SetDate raising this event to
        ' update dCurrentDate.
        dCurrentDate = e.Start.Date
        RefreshClassList(dCurrentDate)
        RefreshCalendar()
    End Sub

    Private Sub BtnResetNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetNow.Click
        dCurrentDate = Now.Date
        ' SetDate raises DateChanged when the selection changes, so the lists may refresh twice.
        ' The explicit calls cover the case where today was already selected.
        MonthCalendar1.SetDate(dCurrentDate)
        RefreshClassList(dCurrentDate)
        RefreshCalendar()
    End Sub

    '常规查询：本年、本月、本周（按钮的 Tag 为查询时间序号）
    Private Sub BtnQuickSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThisYear.Click, btnThisMonth.Click, btnThisWeek.Click
        ' sender is an Object, so Tag is read late-bound and converted to the Byte that SetDate's
        ' range code expects.
        SetSearchDate(sender.Tag)
        RefreshAdvancedResult(dtpDateBegin.Value, dtpDateEnd.Value)
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        RefreshAdvancedResult(dtpDateBegin.Value, dtpDateEnd.Value)
    End Sub

    '只查一天时结束日期跟随开始日期
    Private Sub DtpDateBegin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDateBegin.ValueChanged
        ' Setting the end date raises DtpDateEnd_ValueChanged, which skips in one-day mode, so
        ' only this handler searches.
        If chkOneDay.Checked Then dtpDateEnd.Value = dtpDateBegin.Value
        If chkAutoSearch.Checked And Not bFirstStartFlag Then
            RefreshAdvancedResult(dtpDateBegin.Value, dtpDateEnd.Value)
        End If
    End Sub

    Private Sub DtpDateEnd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDateEnd.ValueChanged
        ' In one-day mode the end only follows the begin, and the begin handler has already
        ' searched.
        If chkAutoSearch.Checked And Not chkOneDay.Checked And Not bFirstStartFlag Then
            RefreshAdvancedResult(dtpDateBegin.Value, dtpDateEnd.Value)
        End If
    End Sub

    Private Sub ChkOneDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOneDay.CheckedChanged
        dtpDateEnd.Enabled = Not chkOneDay.Checked
        If chkOneDay.Checked Then dtpDateEnd.Value = dtpDateBegin.Value
    End Sub

    '查看菜单：切换勾选和显示设置
    Private Sub MnuShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowWeek.Click, mnuShowLunar.Click, mnuShowHoliday.Click, mnuShowCalendar.Click, mnuShowWeekend.Click
        ' The clicked item is flipped, and then all five flags are re-read from their menu items,
        ' so they always match the checks.
        sender.Checked = Not sender.Checked
        bShowWeek = mnuShowWeek.Checked
        bShowLunar = mnuShowLunar.Checked
        bShowHoliday = mnuShowHoliday.Checked
        bShowCalendar = mnuShowCalendar.Checked
        bShowWeekend = mnuShowWeekend.Checked
        txtCalendar.Visible = bShowCalendar
        ' The list is rebuilt even while the day view is shown, so the new columns are there when
        ' it is switched.
        RefreshAdvancedResult(dtpDateBegin.Value, dtpDateEnd.Value)
    End Sub

    Private Sub MnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        ' Nothing is refreshed after the dialog closes. Saved settings take effect through the
        ' reload item.
        ConfigForm.ShowDialog()
    End Sub

    '全部重载：按配置文件重新初始化
    Private Sub MnuReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReload.Click
        ' The flag must be set before Load runs, so the handlers raised by Load's control
        ' assignments skip their refreshes.
        bFirstStartFlag = True
        MainForm_Load(sender, e)
    End Sub

    Private Sub MnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub MnuAddFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFavorite.Click
        AddForm.ShowDialog()
    End Sub

    Private Sub MnuSortFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSortFavorite.Click
        SortForm.ShowDialog()
    End Sub

    Private Sub MnuEditRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditRule.Click
        EditForm.ShowDialog()
        'Mono 在模式对话框打开时禁用主窗体，EditForm 里 btnResetNow.PerformClick 不起作用，关闭后刷新班组列表
        RefreshClassList(dCurrentDate)
    End Sub

    Private Sub MnuStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStat.Click
        StatForm.ShowDialog()
    End Sub

End Class
