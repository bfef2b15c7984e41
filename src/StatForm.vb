''' <summary>
''' Counts, for the date range chosen on MainForm, how many days each class spends in each position
''' of the shift rotation, and can export that table to Excel. On load it rebuilds the grid columns
''' from bClassCount and sClassInfo. It then walks every day from dtpDateBegin to dtpDateEnd and
''' maps each day to a rotation position per class, using the day offset from dSetDate plus that
''' class's Begin. The counts collect in a local array and are written as one row per rotation
''' position, with a total per row. Export reads back whatever the grid holds, so it depends on the
''' load having filled it.
''' </summary>
Public Class StatForm

    '窗体加载
    Private Sub StatForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '主窗体结果为空的情况
        If MainForm.dgvAdvancedResult.RowCount = 0 Then
            Me.Close()
            ErrorMessage("对不起，查询结果为空，无法统计！")
            Exit Sub
        End If

        '声明变量
        Dim intStat(30, 30) As Int16    '统计结果
        Dim lngIOD As Long              '日期间隔
        Dim intTotal As Int16 = 0       '统计天数
        Dim intRowTotal As Int16        '每行合计
        Dim i, j, k As Int16            '循环变量
        Dim intWork As Int16            '当前工班

        '统计表结果
        Dim dDate As DateTime                 '计算日期
        dDate = MainForm.dtpDateBegin.Value.Date

        '准备表格
        dgvStatResult.Rows.Clear()
        dgvStatResult.Columns.Clear()
        dgvStatResult.Columns.Add("No", "次序")
        dgvStatResult.Columns(0).MinimumWidth = 50
        dgvStatResult.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        dgvStatResult.Columns(0).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        dgvStatResult.Columns.Add("Round", "倒班说明")
        dgvStatResult.Columns(1).MinimumWidth = 100
        dgvStatResult.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        dgvStatResult.Columns(1).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        ' Each class gets one column between the two fixed leading columns and the total, hence
        ' the i + 2 offset.
        For i = 0 To bClassCount - 1
            dgvStatResult.Columns.Add("ClassName" & i.ToString, sClassInfo(i).Name)
            dgvStatResult.Columns(i + 2).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            dgvStatResult.Columns(i + 2).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
            dgvStatResult.Columns(i + 2).MinimumWidth = 60
        Next
        dgvStatResult.Columns.Add("Count", "合  计")
        dgvStatResult.Columns(dgvStatResult.ColumnCount - 1).SortMode = DataGridViewColumnSortMode.NotSortable
        dgvStatResult.Columns(dgvStatResult.ColumnCount - 1).MinimumWidth = 60
        dgvStatResult.Columns(dgvStatResult.ColumnCount - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        '统计
        Do While dDate <= MainForm.dtpDateEnd.Value.Date
            lngIOD = DateDiff("d", dSetDate.Date, dDate)     '计算天数差
            ' The offset is negative when dDate is before dSetDate, and VB Mod keeps the sign,
            ' e.g. -2 Mod 4 = -2.
            k = lngIOD Mod bRoundCount
            For i = 0 To bClassCount - 1
                ' Adding bRoundCount before the final Mod brings such sums back into range: with 4
                ' positions, k = -2 and Begin = 1 gives (-1 + 4) Mod 4 = 3.
                intWork = ((k + sClassInfo(i).Begin) + bRoundCount) Mod bRoundCount
                intStat(i, intWork) += 1
            Next
            intTotal += 1
            dDate = DateAdd(DateInterval.Day, 1, dDate)
        Loop
        '结果填表
        For i = 0 To bRoundCount - 1
            dgvStatResult.Rows.Add()
            dgvStatResult.Rows(i).Cells(0).Value = i.ToString
            dgvStatResult.Rows(i).Cells(1).Value = strRoundInfo(i).ToString
            intRowTotal = 0
            For j = 0 To bClassCount - 1
                dgvStatResult.Rows(i).Cells(j + 2).Value = intStat(j, i).ToString
                intRowTotal += intStat(j, i)
            Next
            dgvStatResult.Rows(i).Cells(dgvStatResult.ColumnCount - 1).Value = intRowTotal
        Next

        dgvStatResult.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvStatResult.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        lblDate.Text = "统计范围：" _
            & MainForm.dtpDateBegin.Value.ToLongDateString & " 至 " _
            & MainForm.dtpDateEnd.Value.ToLongDateString _
            & "；合计：" & intTotal.ToString & " 天。"

    End Sub

    '关闭
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '导出到Excel
    Private Sub BtnToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToExcel.Click

        Try
            Dim appEx, appDoc As Object     '指向excel程序
            Dim i, j As Integer

            ' Excel is driven by late-bound COM automation, so any failure, including Excel not
            ' being installed, lands in the Catch.
            appEx = CreateObject("Excel.Application")   '创建excel
            appDoc = appEx.Workbooks.Add                '添加excel文件
            appEx.Visible = True
            '导出列名
            For i = 0 To dgvStatResult.ColumnCount - 1
                If dgvStatResult.Columns(i).Visible Then
                    appDoc.Worksheets(1).cells(1, i + 1).Value = dgvStatResult.Columns(i).HeaderText
                    For j = 0 To dgvStatResult.RowCount - 1
                        appDoc.Worksheets(1).cells(j + 2, i + 1) = dgvStatResult.Rows(j).Cells(i).Value
                    Next
                End If
            Next

            ' Only the references are dropped; the workbook stays open in the visible Excel window
            ' for the user.
            appDoc = Nothing
            appEx = Nothing
        Catch ex As Exception
            ErrorMessage("对不起，数据导入失败，请确定Microsoft Office Excel正确安装！")
        End Try

    End Sub
End Class
