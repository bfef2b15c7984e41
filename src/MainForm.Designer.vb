<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReload = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowLunar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowHoliday = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuShowCalendar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowWeekend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSortFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditRule = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStat = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbRules = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboViewMode = New System.Windows.Forms.ComboBox()
        Me.btnResetNow = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.dgvClassList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.txtCalendar = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tpAdvancedSearch = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnThisYear = New System.Windows.Forms.Button()
        Me.btnThisMonth = New System.Windows.Forms.Button()
        Me.btnThisWeek = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpDateBegin = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpDateEnd = New System.Windows.Forms.DateTimePicker()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.chkOneDay = New System.Windows.Forms.CheckBox()
        Me.chkAutoSearch = New System.Windows.Forms.CheckBox()
        Me.dgvAdvancedResult = New System.Windows.Forms.DataGridView()
        Me.mnuMain.SuspendLayout()
        CType(Me.dgvClassList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tpAdvancedSearch.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvAdvancedResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuFavorite, Me.mnuTools})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(600, 24)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.mnuReload, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(58, 20)
        Me.mnuFile.Text = "文件(&F)"
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions.Text = "选项(&O)..."
        '
        'mnuReload
        '
        Me.mnuReload.Name = "mnuReload"
        Me.mnuReload.Size = New System.Drawing.Size(152, 22)
        Me.mnuReload.Text = "全部重载(&R)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "退出(&X)"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowWeek, Me.mnuShowLunar, Me.mnuShowHoliday, Me.ToolStripSeparator2, Me.mnuShowCalendar, Me.mnuShowWeekend})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(58, 20)
        Me.mnuView.Text = "查看(&V)"
        '
        'mnuShowWeek
        '
        Me.mnuShowWeek.Checked = True
        Me.mnuShowWeek.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuShowWeek.Name = "mnuShowWeek"
        Me.mnuShowWeek.Size = New System.Drawing.Size(196, 22)
        Me.mnuShowWeek.Text = "显示星期(&W)"
        '
        'mnuShowLunar
        '
        Me.mnuShowLunar.Checked = True
        Me.mnuShowLunar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuShowLunar.Name = "mnuShowLunar"
        Me.mnuShowLunar.Size = New System.Drawing.Size(196, 22)
        Me.mnuShowLunar.Text = "显示农历、节气(&L)"
        '
        'mnuShowHoliday
        '
        Me.mnuShowHoliday.Checked = True
        Me.mnuShowHoliday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuShowHoliday.Name = "mnuShowHoliday"
        Me.mnuShowHoliday.Size = New System.Drawing.Size(196, 22)
        Me.mnuShowHoliday.Text = "显示节假日、纪念日(&H)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(193, 6)
        '
        'mnuShowCalendar
        '
        Me.mnuShowCalendar.Checked = True
        Me.mnuShowCalendar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuShowCalendar.Name = "mnuShowCalendar"
        Me.mnuShowCalendar.Size = New System.Drawing.Size(196, 22)
        Me.mnuShowCalendar.Text = "显示万年历(&C)"
        '
        'mnuShowWeekend
        '
        Me.mnuShowWeekend.Checked = True
        Me.mnuShowWeekend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuShowWeekend.Name = "mnuShowWeekend"
        Me.mnuShowWeekend.Size = New System.Drawing.Size(196, 22)
        Me.mnuShowWeekend.Text = "周末为红色(&E)"
        '
        'mnuFavorite
        '
        Me.mnuFavorite.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddFavorite, Me.mnuSortFavorite, Me.ToolStripSeparator3})
        Me.mnuFavorite.Name = "mnuFavorite"
        Me.mnuFavorite.Size = New System.Drawing.Size(70, 20)
        Me.mnuFavorite.Text = "收藏夹(&A)"
        '
        'mnuAddFavorite
        '
        Me.mnuAddFavorite.Name = "mnuAddFavorite"
        Me.mnuAddFavorite.Size = New System.Drawing.Size(172, 22)
        Me.mnuAddFavorite.Text = "添加到收藏夹(&A)..."
        '
        'mnuSortFavorite
        '
        Me.mnuSortFavorite.Name = "mnuSortFavorite"
        Me.mnuSortFavorite.Size = New System.Drawing.Size(172, 22)
        Me.mnuSortFavorite.Text = "整理收藏夹(&O)..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(169, 6)
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditRule, Me.mnuStat})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(58, 20)
        Me.mnuTools.Text = "工具(&T)"
        '
        'mnuEditRule
        '
        Me.mnuEditRule.Name = "mnuEditRule"
        Me.mnuEditRule.Size = New System.Drawing.Size(172, 22)
        Me.mnuEditRule.Text = "编辑当前规则(&E)..."
        '
        'mnuStat
        '
        Me.mnuStat.Name = "mnuStat"
        Me.mnuStat.Size = New System.Drawing.Size(172, 22)
        Me.mnuStat.Text = "倒班统计(&S)..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "倒班规则(&R)："
        '
        'cmbRules
        '
        Me.cmbRules.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRules.FormattingEnabled = True
        Me.cmbRules.Items.AddRange(New Object() {" 第一规则", " 第二规则", " 第三规则", " 第四规则", " 第五规则"})
        Me.cmbRules.Location = New System.Drawing.Point(101, 31)
        Me.cmbRules.Name = "cmbRules"
        Me.cmbRules.Size = New System.Drawing.Size(90, 20)
        Me.cmbRules.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "视图模式(&V)："
        '
        'cboViewMode
        '
        Me.cboViewMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboViewMode.FormattingEnabled = True
        Me.cboViewMode.Items.AddRange(New Object() {" 日历视图 ", " 列表视图 "})
        Me.cboViewMode.Location = New System.Drawing.Point(299, 31)
        Me.cboViewMode.Name = "cboViewMode"
        Me.cboViewMode.Size = New System.Drawing.Size(90, 20)
        Me.cboViewMode.TabIndex = 4
        '
        'btnResetNow
        '
        Me.btnResetNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResetNow.Location = New System.Drawing.Point(513, 29)
        Me.btnResetNow.Name = "btnResetNow"
        Me.btnResetNow.Size = New System.Drawing.Size(75, 23)
        Me.btnResetNow.TabIndex = 5
        Me.btnResetNow.Text = "今天(&N)"
        Me.btnResetNow.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.BackColor = System.Drawing.Color.Maroon
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 60)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(576, 24)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "倒班情况"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvClassList
        '
        Me.dgvClassList.AllowUserToAddRows = False
        Me.dgvClassList.AllowUserToDeleteRows = False
        Me.dgvClassList.AllowUserToResizeRows = False
        Me.dgvClassList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvClassList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvClassList.ColumnHeadersHeight = 25
        Me.dgvClassList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvClassList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.dgvClassList.Location = New System.Drawing.Point(12, 90)
        Me.dgvClassList.MultiSelect = False
        Me.dgvClassList.Name = "dgvClassList"
        Me.dgvClassList.ReadOnly = True
        Me.dgvClassList.RowHeadersVisible = False
        Me.dgvClassList.RowTemplate.Height = 23
        Me.dgvClassList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvClassList.Size = New System.Drawing.Size(576, 130)
        Me.dgvClassList.TabIndex = 7
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "班组"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "倒班"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.HeaderText = "详细资料"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtCalendar)
        Me.Panel1.Controls.Add(Me.MonthCalendar1)
        Me.Panel1.Location = New System.Drawing.Point(12, 226)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(576, 222)
        Me.Panel1.TabIndex = 8
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
        Me.MonthCalendar1.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 0
        '
        'txtCalendar
        '
        Me.txtCalendar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCalendar.BackColor = System.Drawing.SystemColors.Window
        Me.txtCalendar.Location = New System.Drawing.Point(240, 0)
        Me.txtCalendar.Multiline = True
        Me.txtCalendar.Name = "txtCalendar"
        Me.txtCalendar.ReadOnly = True
        Me.txtCalendar.Size = New System.Drawing.Size(336, 222)
        Me.txtCalendar.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.dgvAdvancedResult)
        Me.Panel2.Controls.Add(Me.tpAdvancedSearch)
        Me.Panel2.Location = New System.Drawing.Point(12, 226)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(576, 222)
        Me.Panel2.TabIndex = 9
        Me.Panel2.Visible = False
        '
        'tpAdvancedSearch
        '
        Me.tpAdvancedSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpAdvancedSearch.Controls.Add(Me.TabPage1)
        Me.tpAdvancedSearch.Controls.Add(Me.TabPage2)
        Me.tpAdvancedSearch.Location = New System.Drawing.Point(0, 0)
        Me.tpAdvancedSearch.Name = "tpAdvancedSearch"
        Me.tpAdvancedSearch.SelectedIndex = 0
        Me.tpAdvancedSearch.Size = New System.Drawing.Size(576, 84)
        Me.tpAdvancedSearch.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnThisYear)
        Me.TabPage1.Controls.Add(Me.btnThisMonth)
        Me.TabPage1.Controls.Add(Me.btnThisWeek)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(568, 58)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "常规查询"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnThisYear
        '
        Me.btnThisYear.Location = New System.Drawing.Point(8, 17)
        Me.btnThisYear.Name = "btnThisYear"
        Me.btnThisYear.Size = New System.Drawing.Size(75, 23)
        Me.btnThisYear.TabIndex = 0
        Me.btnThisYear.Tag = "0"
        Me.btnThisYear.Text = "本  年(&Y)"
        Me.btnThisYear.UseVisualStyleBackColor = True
        '
        'btnThisMonth
        '
        Me.btnThisMonth.Location = New System.Drawing.Point(89, 17)
        Me.btnThisMonth.Name = "btnThisMonth"
        Me.btnThisMonth.Size = New System.Drawing.Size(75, 23)
        Me.btnThisMonth.TabIndex = 1
        Me.btnThisMonth.Tag = "1"
        Me.btnThisMonth.Text = "本  月(&M)"
        Me.btnThisMonth.UseVisualStyleBackColor = True
        '
        'btnThisWeek
        '
        Me.btnThisWeek.Location = New System.Drawing.Point(170, 17)
        Me.btnThisWeek.Name = "btnThisWeek"
        Me.btnThisWeek.Size = New System.Drawing.Size(75, 23)
        Me.btnThisWeek.TabIndex = 2
        Me.btnThisWeek.Tag = "2"
        Me.btnThisWeek.Text = "本  周(&K)"
        Me.btnThisWeek.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.dtpDateBegin)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.dtpDateEnd)
        Me.TabPage2.Controls.Add(Me.btnSearch)
        Me.TabPage2.Controls.Add(Me.chkOneDay)
        Me.TabPage2.Controls.Add(Me.chkAutoSearch)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(568, 58)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "高级查询"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "开始日期(&B)："
        '
        'dtpDateBegin
        '
        Me.dtpDateBegin.CalendarFont = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dtpDateBegin.CustomFormat = "yyyy年MM月dd日"
        Me.dtpDateBegin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateBegin.Location = New System.Drawing.Point(89, 6)
        Me.dtpDateBegin.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.dtpDateBegin.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpDateBegin.Name = "dtpDateBegin"
        Me.dtpDateBegin.Size = New System.Drawing.Size(124, 21)
        Me.dtpDateBegin.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(225, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "结束日期(&E)："
        '
        'dtpDateEnd
        '
        Me.dtpDateEnd.CalendarFont = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dtpDateEnd.CustomFormat = "yyyy年MM月dd日"
        Me.dtpDateEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateEnd.Location = New System.Drawing.Point(308, 6)
        Me.dtpDateEnd.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.dtpDateEnd.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpDateEnd.Name = "dtpDateEnd"
        Me.dtpDateEnd.Size = New System.Drawing.Size(124, 21)
        Me.dtpDateEnd.TabIndex = 3
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(472, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "查询(&S)"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'chkOneDay
        '
        Me.chkOneDay.AutoSize = True
        Me.chkOneDay.Location = New System.Drawing.Point(8, 35)
        Me.chkOneDay.Name = "chkOneDay"
        Me.chkOneDay.Size = New System.Drawing.Size(90, 16)
        Me.chkOneDay.TabIndex = 5
        Me.chkOneDay.Text = "只查一天(&O)"
        Me.chkOneDay.UseVisualStyleBackColor = True
        '
        'chkAutoSearch
        '
        Me.chkAutoSearch.AutoSize = True
        Me.chkAutoSearch.Location = New System.Drawing.Point(120, 35)
        Me.chkAutoSearch.Name = "chkAutoSearch"
        Me.chkAutoSearch.Size = New System.Drawing.Size(90, 16)
        Me.chkAutoSearch.TabIndex = 6
        Me.chkAutoSearch.Text = "自动查询(&U)"
        Me.chkAutoSearch.UseVisualStyleBackColor = True
        '
        'dgvAdvancedResult
        '
        Me.dgvAdvancedResult.AllowUserToAddRows = False
        Me.dgvAdvancedResult.AllowUserToDeleteRows = False
        Me.dgvAdvancedResult.AllowUserToResizeRows = False
        Me.dgvAdvancedResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAdvancedResult.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvAdvancedResult.ColumnHeadersHeight = 25
        Me.dgvAdvancedResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvAdvancedResult.Location = New System.Drawing.Point(0, 90)
        Me.dgvAdvancedResult.MultiSelect = False
        Me.dgvAdvancedResult.Name = "dgvAdvancedResult"
        Me.dgvAdvancedResult.ReadOnly = True
        Me.dgvAdvancedResult.RowHeadersVisible = False
        Me.dgvAdvancedResult.RowTemplate.Height = 23
        Me.dgvAdvancedResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAdvancedResult.Size = New System.Drawing.Size(576, 132)
        Me.dgvAdvancedResult.TabIndex = 1
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 460)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvClassList)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnResetNow)
        Me.Controls.Add(Me.cboViewMode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbRules)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(616, 498)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "倒班速查器"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        CType(Me.dgvClassList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.tpAdvancedSearch.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgvAdvancedResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowLunar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowHoliday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowCalendar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowWeekend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSortFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditRule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbRules As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboViewMode As System.Windows.Forms.ComboBox
    Friend WithEvents btnResetNow As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents dgvClassList As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents txtCalendar As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tpAdvancedSearch As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btnThisYear As System.Windows.Forms.Button
    Friend WithEvents btnThisMonth As System.Windows.Forms.Button
    Friend WithEvents btnThisWeek As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDateBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpDateEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents chkOneDay As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoSearch As System.Windows.Forms.CheckBox
    Friend WithEvents dgvAdvancedResult As System.Windows.Forms.DataGridView
End Class
