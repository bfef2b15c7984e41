''' <summary>
''' Edits one shift rule stored in the database. LoadConfig finds the rule's RuleList row by its
''' position, reads its info, date and the names of its round and class tables, and fills the two
''' grids from those tables. SaveConfig writes the info and date back, then replaces every row of
''' both tables with the grid contents. The strround and strclass fields carry the table names from
''' load to save, so SaveConfig relies on LoadConfig having run. Changing either count combo resizes
''' its grid, and saving also refreshes the main form.
''' </summary>
Public Class EditForm
    ''' <summary>
    ''' Name of the class table, read from field 4 of the rule row; it stays empty until LoadConfig
    ''' runs.
    ''' </summary>
    Dim strclass As String = ""
    Dim strround As String = ""

    ''' <summary>
    ''' bIndex is the zero-based position of the rule in RuleList, so the caller's index must fit a
    ''' Byte (0 to 255).
    ''' </summary>
    Private Sub LoadConfig(ByVal bIndex As Byte)
        Dim i As Byte = 0

        MyDataWS = MyEngine.Workspaces(0)

        If ConnectDatabase() = True Then

            MyDataRS = MyDataDB.OpenRecordset("Select * From RuleList")
            MyDataRS.MoveFirst()                                    '将指针指向文件头
            ' Moving bIndex records from the first reaches the wanted row; bIndex 2 lands on the
            ' third record.
            MyDataRS.Move(bIndex)                                   '将指针指向特定索引的记录
            txtRulesInfo.Text = MyDataRS.Fields(2).Value()
            dtpRulesDate.Value = MyDataRS.Fields(1).Value()
            strround = MyDataRS.Fields(3).Value()
            strclass = MyDataRS.Fields(4).Value()
            MyDataRS.Close()

            MyDataRS = MyDataDB.OpenRecordset("Select * From " & strround)
            ' MoveLast is done before reading RecordCount so the count covers the whole table.
            ' Setting SelectedIndex to count minus 1 fires CboRoundCount_SelectedIndexChanged,
            ' which creates and numbers the grid rows before this loop fills them; 3 records gives
            ' index 2 and 3 rows.
            MyDataRS.MoveLast()
            cboRoundCount.SelectedIndex = MyDataRS.RecordCount - 1

            MyDataRS.MoveFirst()
            i = 0
            While (MyDataRS.EOF = False)
                ' Only column 1 comes from the table; column 0 keeps the numbering set by the
                ' combo handler.
                dgvRound.Rows(i).Cells(1).Value = MyDataRS.Fields(1).Value()
                dgvRound.Rows(i).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                i = i + 1

                MyDataRS.MoveNext()
            End While
            MyDataRS.Close()

            MyDataRS = MyDataDB.OpenRecordset("Select * From " & strclass)
            MyDataRS.MoveLast()
            ' As with rounds, this sizes dgvClass through CboClassCount_SelectedIndexChanged. The
            ' loop then overwrites the "0" placed in column 2.
            cboClassCount.SelectedIndex = MyDataRS.RecordCount - 1
            i = 0
            MyDataRS.MoveFirst()
            While (MyDataRS.EOF = False)
                dgvClass.Rows(i).Cells(0).Value = MyDataRS.Fields(0).Value()

                dgvClass.Rows(i).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvClass.Rows(i).Cells(1).Value = MyDataRS.Fields(1).Value()
                dgvClass.Rows(i).Cells(2).Value = MyDataRS.Fields(2).Value.ToString()
                dgvClass.Rows(i).Cells(3).Value = MyDataRS.Fields(3).Value()
                i = i + 1

                MyDataRS.MoveNext()
            End While
            MyDataRS.Close()

        Else
            ErrorMessage("对不起，加载规则失败，请重新安装本软件！")
            Me.Close()
        End If
        ' The workspace is closed whether or not the connection succeeded.
        MyDataWS.Close()
    End Sub

    Private Sub EditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The rule name shown comes from the main form's combo, not from the table.
        txtRulesName.Text = MainForm.cmbRules.Text
        LoadConfig(MainForm.cmbRules.SelectedIndex)
    End Sub

    Private Sub SaveConfig(ByVal bIndex As Byte)
        Dim i As Byte = 0

        If ConnectDatabase() = True Then

            MyDataRS = MyDataDB.OpenRecordset("Select * From RuleList")
            MyDataRS.MoveFirst()                                    '将指针指向文件头
            MyDataRS.Move(bIndex)                                   '将指针指向特定索引的记录

            ' Only info and date are written; the date is stored without its time part.
            MyDataRS.Edit()                                         '开始编辑当前记录
            MyDataRS.Fields(2).Value() = txtRulesInfo.Text
            MyDataRS.Fields(1).Value() = dtpRulesDate.Value.Date
            MyDataRS.Update()
            MyDataRS.Close()

            MyDataRS = MyDataDB.OpenRecordset("Select * From " & strround)
            ' Every existing row is deleted, then each grid row is added in order, so the table
            ' ends up matching the grid row for row.
            While (MyDataRS.EOF = False)
                MyDataRS.Delete()
                MyDataRS.MoveNext()
            End While

            For i = 0 To dgvRound.RowCount - 1
                MyDataRS.AddNew()
                MyDataRS.Fields(0).Value() = dgvRound.Rows(i).Cells(0).Value
                MyDataRS.Fields(1).Value() = dgvRound.Rows(i).Cells(1).Value
                MyDataRS.Update()
            Next
            MyDataRS.Close()

            MyDataRS = MyDataDB.OpenRecordset("Select * From " & strclass)
            While (MyDataRS.EOF = False)
                MyDataRS.Delete()
                MyDataRS.MoveNext()
            End While

            For i = 0 To dgvClass.RowCount - 1
                MyDataRS.AddNew()
                MyDataRS.Fields(0).Value() = dgvClass.Rows(i).Cells(0).Value
                MyDataRS.Fields(1).Value() = dgvClass.Rows(i).Cells(1).Value
                MyDataRS.Fields(2).Value() = dgvClass.Rows(i).Cells(2).Value
                MyDataRS.Fields(3).Value() = dgvClass.Rows(i).Cells(3).Value
                MyDataRS.Update()
            Next
            CloseDatabase()
        End If
    End Sub

    Private Sub BtnSaveConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveConfig.Click
        ' When the info text equals this literal, an information box is shown first; saving
        ' proceeds either way.
        If txtRulesInfo.Text = "49785132" Then
            MessageBox.Show("软件作者：示例作者（网名：DemoAuthor）" & vbCrLf & "软件版权：Copyright (C) 2008-2019 示例作者 保留所有权利！" & vbCrLf & "联系方式：author@mail.example", "作者资料 - 倒班速查器", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

        SaveConfig(MainForm.cmbRules.SelectedIndex)
        MainForm.RefreshRules()
        ' View mode 0 refreshes through the reset button. Other modes redraw today's class list
        ' and the result for the main form's date range.
        If MainForm.cboViewMode.SelectedIndex = 0 Then
            MainForm.btnResetNow.PerformClick()
        Else
            MainForm.RefreshClassList(Now.Date)
            MainForm.RefreshAdvancedResult(MainForm.dtpDateBegin.Value, MainForm.dtpDateEnd.Value)
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Raising the save click reuses the same save and refresh path before closing.
        btnSaveConfig.PerformClick()
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub CboRoundCount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRoundCount.SelectedIndexChanged
        Dim i As Int16 = 0

        ' The row count is the index plus 1, and rounds are numbered from 0.
        dgvRound.RowCount = cboRoundCount.SelectedIndex + 1
        For i = 0 To dgvRound.RowCount - 1
            dgvRound.Rows(i).Cells(0).Value = i.ToString
        Next

        ' Every class's column 2 is reset to "0" and cboClassBegin is refilled with 0 to count
        ' minus 1, so both follow the new round count; 4 rounds gives choices 0 to 3.
        For i = 1 To dgvClass.RowCount
            dgvClass.Rows(i - 1).Cells(2).Value = "0"
        Next

        cboClassBegin.Items.Clear()
        For i = 0 To dgvRound.RowCount - 1
            cboClassBegin.Items.Add(i.ToString)
        Next
    End Sub

    Private Sub CboClassCount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClassCount.SelectedIndexChanged
        Dim i As Short = 0

        ' Classes are numbered from 1, unlike rounds, and column 2 is reset to "0" here too.
        dgvClass.RowCount = cboClassCount.SelectedIndex + 1
        For i = 1 To dgvClass.RowCount
            dgvClass.Rows(i - 1).Cells(0).Value = i.ToString
            dgvClass.Rows(i - 1).Cells(2).Value = "0"
        Next
    End Sub

    Private Sub LblHomepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LblHomepage.LinkClicked
        ' Process.Start with a web address hands it to the system's default handler.
        System.Diagnostics.Process.Start("http://homepage.example/shift-rules")
    End Sub

End Class
