<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dtpRulesDate = New System.Windows.Forms.DateTimePicker
        Me.txtRulesInfo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnSaveConfig = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgvRound = New System.Windows.Forms.DataGridView
        Me.txtRoundNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtRoundInfo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cboRoundCount = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvClass = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cboClassBegin = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.txtClassInfo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cboClassCount = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtRulesName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.LblHomepage = New System.Windows.Forms.LinkLabel
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvRound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvClass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpRulesDate
        '
        Me.dtpRulesDate.CalendarFont = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dtpRulesDate.CustomFormat = "yyyy年MM月dd日"
        Me.dtpRulesDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRulesDate.Location = New System.Drawing.Point(491, 231)
        Me.dtpRulesDate.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.dtpRulesDate.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpRulesDate.Name = "dtpRulesDate"
        Me.dtpRulesDate.Size = New System.Drawing.Size(124, 21)
        Me.dtpRulesDate.TabIndex = 7
        '
        'txtRulesInfo
        '
        Me.txtRulesInfo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtRulesInfo.Location = New System.Drawing.Point(309, 262)
        Me.txtRulesInfo.MaxLength = 50
        Me.txtRulesInfo.Name = "txtRulesInfo"
        Me.txtRulesInfo.Size = New System.Drawing.Size(240, 21)
        Me.txtRulesInfo.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 266)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "备注信息(&I)："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(403, 235)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "设置日期(&D)："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "数量(&C)："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "天数(&R)："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(133, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "天"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(133, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "个"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(371, 294)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(77, 23)
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "确定"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnSaveConfig
        '
        Me.btnSaveConfig.Location = New System.Drawing.Point(537, 294)
        Me.btnSaveConfig.Name = "btnSaveConfig"
        Me.btnSaveConfig.Size = New System.Drawing.Size(78, 23)
        Me.btnSaveConfig.TabIndex = 20
        Me.btnSaveConfig.Text = "应用(&A)"
        Me.btnSaveConfig.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvRound)
        Me.GroupBox1.Controls.Add(Me.cboRoundCount)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox1.Size = New System.Drawing.Size(202, 271)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "倒班周期"
        '
        'dgvRound
        '
        Me.dgvRound.AllowUserToAddRows = False
        Me.dgvRound.AllowUserToDeleteRows = False
        Me.dgvRound.AllowUserToResizeRows = False
        Me.dgvRound.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRound.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRound.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvRound.ColumnHeadersHeight = 25
        Me.dgvRound.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRound.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.txtRoundNo, Me.txtRoundInfo})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRound.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgvRound.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvRound.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.dgvRound.Location = New System.Drawing.Point(10, 48)
        Me.dgvRound.MultiSelect = False
        Me.dgvRound.Name = "dgvRound"
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRound.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.dgvRound.RowHeadersVisible = False
        Me.dgvRound.RowTemplate.Height = 23
        Me.dgvRound.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRound.Size = New System.Drawing.Size(182, 213)
        Me.dgvRound.TabIndex = 24
        '
        'txtRoundNo
        '
        Me.txtRoundNo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.txtRoundNo.HeaderText = "次序"
        Me.txtRoundNo.MaxInputLength = 5
        Me.txtRoundNo.MinimumWidth = 50
        Me.txtRoundNo.Name = "txtRoundNo"
        Me.txtRoundNo.ReadOnly = True
        Me.txtRoundNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtRoundNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtRoundNo.Width = 50
        '
        'txtRoundInfo
        '
        Me.txtRoundInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.txtRoundInfo.DefaultCellStyle = DataGridViewCellStyle27
        Me.txtRoundInfo.HeaderText = "倒班说明"
        Me.txtRoundInfo.MaxInputLength = 20
        Me.txtRoundInfo.Name = "txtRoundInfo"
        Me.txtRoundInfo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cboRoundCount
        '
        Me.cboRoundCount.DropDownHeight = 200
        Me.cboRoundCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRoundCount.FormattingEnabled = True
        Me.cboRoundCount.IntegralHeight = False
        Me.cboRoundCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.cboRoundCount.Location = New System.Drawing.Point(78, 21)
        Me.cboRoundCount.Name = "cboRoundCount"
        Me.cboRoundCount.Size = New System.Drawing.Size(49, 20)
        Me.cboRoundCount.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvClass)
        Me.GroupBox2.Controls.Add(Me.cboClassCount)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(220, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox2.Size = New System.Drawing.Size(395, 207)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "班组信息"
        '
        'dgvClass
        '
        Me.dgvClass.AllowUserToAddRows = False
        Me.dgvClass.AllowUserToDeleteRows = False
        Me.dgvClass.AllowUserToResizeRows = False
        Me.dgvClass.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvClass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvClass.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.dgvClass.ColumnHeadersHeight = 25
        Me.dgvClass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvClass.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.cboClassBegin, Me.txtClassInfo})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvClass.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgvClass.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvClass.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.dgvClass.Location = New System.Drawing.Point(10, 48)
        Me.dgvClass.MultiSelect = False
        Me.dgvClass.Name = "dgvClass"
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvClass.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgvClass.RowHeadersVisible = False
        Me.dgvClass.RowTemplate.Height = 23
        Me.dgvClass.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvClass.Size = New System.Drawing.Size(375, 149)
        Me.dgvClass.TabIndex = 24
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn1.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn2.HeaderText = "班组名称"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 20
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'cboClassBegin
        '
        Me.cboClassBegin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cboClassBegin.DefaultCellStyle = DataGridViewCellStyle28
        Me.cboClassBegin.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.cboClassBegin.HeaderText = "起点"
        Me.cboClassBegin.MinimumWidth = 50
        Me.cboClassBegin.Name = "cboClassBegin"
        Me.cboClassBegin.Width = 50
        '
        'txtClassInfo
        '
        Me.txtClassInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.txtClassInfo.HeaderText = "详细资料"
        Me.txtClassInfo.MaxInputLength = 50
        Me.txtClassInfo.Name = "txtClassInfo"
        Me.txtClassInfo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cboClassCount
        '
        Me.cboClassCount.DropDownHeight = 200
        Me.cboClassCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClassCount.FormattingEnabled = True
        Me.cboClassCount.IntegralHeight = False
        Me.cboClassCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.cboClassCount.Location = New System.Drawing.Point(78, 21)
        Me.cboClassCount.Name = "cboClassCount"
        Me.cboClassCount.Size = New System.Drawing.Size(49, 20)
        Me.cboClassCount.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(454, 294)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 23)
        Me.btnCancel.TabIndex = 23
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(220, 235)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 12)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "规则名称(&N)："
        '
        'txtRulesName
        '
        Me.txtRulesName.Location = New System.Drawing.Point(309, 231)
        Me.txtRulesName.Name = "txtRulesName"
        Me.txtRulesName.ReadOnly = True
        Me.txtRulesName.Size = New System.Drawing.Size(88, 21)
        Me.txtRulesName.TabIndex = 5
        Me.txtRulesName.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(555, 266)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "（<50字）"
        '
        'LblHomepage
        '
        Me.LblHomepage.LinkArea = New System.Windows.Forms.LinkArea(18, 2)
        Me.LblHomepage.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LblHomepage.Location = New System.Drawing.Point(12, 299)
        Me.LblHomepage.Name = "LblHomepage"
        Me.LblHomepage.Size = New System.Drawing.Size(281, 12)
        Me.LblHomepage.TabIndex = 24
        Me.LblHomepage.TabStop = True
        Me.LblHomepage.Text = "注：若查更多倒班规则编辑示例，请点击这里。"
        Me.LblHomepage.UseCompatibleTextRendering = True
        '
        'EditForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(626, 329)
        Me.Controls.Add(Me.LblHomepage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSaveConfig)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dtpRulesDate)
        Me.Controls.Add(Me.txtRulesName)
        Me.Controls.Add(Me.txtRulesInfo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "编辑当前规则 - 倒班速查器"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvRound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvClass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpRulesDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtRulesInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnSaveConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRulesName As System.Windows.Forms.TextBox
    Friend WithEvents cboRoundCount As System.Windows.Forms.ComboBox
    Friend WithEvents cboClassCount As System.Windows.Forms.ComboBox
    Friend WithEvents dgvRound As System.Windows.Forms.DataGridView
    Friend WithEvents dgvClass As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents txtRoundNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtRoundInfo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboClassBegin As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents txtClassInfo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
