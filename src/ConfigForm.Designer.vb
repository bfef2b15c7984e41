<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigForm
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.cboDefault = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboViewMode = New System.Windows.Forms.ComboBox()
        Me.chkShowHoliday = New System.Windows.Forms.CheckBox()
        Me.chkShowLunar = New System.Windows.Forms.CheckBox()
        Me.chkShowWeek = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboSearchDate = New System.Windows.Forms.ComboBox()
        Me.chkShowCalendar = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkShowWeekend = New System.Windows.Forms.CheckBox()
        Me.lblExample = New System.Windows.Forms.Label()
        Me.ColorDialogMain = New System.Windows.Forms.ColorDialog()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnForeColor = New System.Windows.Forms.Button()
        Me.btnBackColor = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(282, 322)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 8
        Me.OK_Button.Text = "确定"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(355, 322)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 9
        Me.Cancel_Button.Text = "取消"
        '
        'cboDefault
        '
        Me.cboDefault.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboDefault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefault.FormattingEnabled = True
        Me.cboDefault.Items.AddRange(New Object() {" 第一规则", " 第二规则", " 第三规则", " 第四规则", " 第五规则"})
        Me.cboDefault.Location = New System.Drawing.Point(102, 63)
        Me.cboDefault.Name = "cboDefault"
        Me.cboDefault.Size = New System.Drawing.Size(90, 20)
        Me.cboDefault.TabIndex = 1
        Me.cboDefault.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "倒班规则(&R)："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "视图模式(&V)："
        '
        'cboViewMode
        '
        Me.cboViewMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboViewMode.FormattingEnabled = True
        Me.cboViewMode.Items.AddRange(New Object() {" 日历视图 ", " 列表视图 "})
        Me.cboViewMode.Location = New System.Drawing.Point(102, 29)
        Me.cboViewMode.Name = "cboViewMode"
        Me.cboViewMode.Size = New System.Drawing.Size(90, 20)
        Me.cboViewMode.TabIndex = 3
        Me.cboViewMode.Tag = ""
        '
        'chkShowHoliday
        '
        Me.chkShowHoliday.AutoSize = True
        Me.chkShowHoliday.Checked = True
        Me.chkShowHoliday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowHoliday.Location = New System.Drawing.Point(219, 68)
        Me.chkShowHoliday.Name = "chkShowHoliday"
        Me.chkShowHoliday.Size = New System.Drawing.Size(150, 16)
        Me.chkShowHoliday.TabIndex = 7
        Me.chkShowHoliday.Text = "显示节假日、纪念日(&H)"
        Me.chkShowHoliday.UseVisualStyleBackColor = True
        '
        'chkShowLunar
        '
        Me.chkShowLunar.AutoSize = True
        Me.chkShowLunar.Checked = True
        Me.chkShowLunar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowLunar.Location = New System.Drawing.Point(219, 96)
        Me.chkShowLunar.Name = "chkShowLunar"
        Me.chkShowLunar.Size = New System.Drawing.Size(126, 16)
        Me.chkShowLunar.TabIndex = 8
        Me.chkShowLunar.Text = "显示农历、节气(&L)"
        Me.chkShowLunar.UseVisualStyleBackColor = True
        '
        'chkShowWeek
        '
        Me.chkShowWeek.AutoSize = True
        Me.chkShowWeek.Checked = True
        Me.chkShowWeek.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowWeek.Location = New System.Drawing.Point(13, 68)
        Me.chkShowWeek.Name = "chkShowWeek"
        Me.chkShowWeek.Size = New System.Drawing.Size(90, 16)
        Me.chkShowWeek.TabIndex = 6
        Me.chkShowWeek.Text = "显示星期(&W)"
        Me.chkShowWeek.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 326)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(221, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "注：软件重启或""全部重载""后设置生效！"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "背景(&B)："
        '
        'cboSearchDate
        '
        Me.cboSearchDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchDate.FormattingEnabled = True
        Me.cboSearchDate.Items.AddRange(New Object() {" 本  年", " 本  月", " 本  周"})
        Me.cboSearchDate.Location = New System.Drawing.Point(306, 63)
        Me.cboSearchDate.Name = "cboSearchDate"
        Me.cboSearchDate.Size = New System.Drawing.Size(90, 20)
        Me.cboSearchDate.TabIndex = 5
        Me.cboSearchDate.Tag = ""
        '
        'chkShowCalendar
        '
        Me.chkShowCalendar.AutoSize = True
        Me.chkShowCalendar.Checked = True
        Me.chkShowCalendar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowCalendar.Location = New System.Drawing.Point(13, 27)
        Me.chkShowCalendar.Name = "chkShowCalendar"
        Me.chkShowCalendar.Size = New System.Drawing.Size(102, 16)
        Me.chkShowCalendar.TabIndex = 9
        Me.chkShowCalendar.Text = "显示万年历(&C)"
        Me.chkShowCalendar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboDefault)
        Me.GroupBox1.Controls.Add(Me.cboSearchDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cboViewMode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox1.Size = New System.Drawing.Size(409, 97)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "默认设置"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(217, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(185, 12)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "注：日历视图模式部分设置无效！"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(217, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "查询时间(&D)："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.chkShowWeek)
        Me.GroupBox2.Controls.Add(Me.chkShowHoliday)
        Me.GroupBox2.Controls.Add(Me.chkShowLunar)
        Me.GroupBox2.Controls.Add(Me.chkShowWeekend)
        Me.GroupBox2.Controls.Add(Me.chkShowCalendar)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox2.Size = New System.Drawing.Size(409, 125)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "显示设置"
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(13, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(384, 1)
        Me.Label8.TabIndex = 22
        '
        'chkShowWeekend
        '
        Me.chkShowWeekend.AutoSize = True
        Me.chkShowWeekend.Checked = True
        Me.chkShowWeekend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowWeekend.Location = New System.Drawing.Point(13, 96)
        Me.chkShowWeekend.Name = "chkShowWeekend"
        Me.chkShowWeekend.Size = New System.Drawing.Size(102, 16)
        Me.chkShowWeekend.TabIndex = 9
        Me.chkShowWeekend.Text = "周末为红色(&E)"
        Me.chkShowWeekend.UseVisualStyleBackColor = True
        '
        'lblExample
        '
        Me.lblExample.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExample.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblExample.Location = New System.Drawing.Point(306, 25)
        Me.lblExample.Name = "lblExample"
        Me.lblExample.Size = New System.Drawing.Size(90, 21)
        Me.lblExample.TabIndex = 10
        Me.lblExample.Text = "示  例"
        Me.lblExample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "前景(&F)："
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnForeColor)
        Me.GroupBox3.Controls.Add(Me.btnBackColor)
        Me.GroupBox3.Controls.Add(Me.lblExample)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 246)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(409, 65)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "标题设置"
        '
        'btnForeColor
        '
        Me.btnForeColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForeColor.Location = New System.Drawing.Point(80, 25)
        Me.btnForeColor.Name = "btnForeColor"
        Me.btnForeColor.Size = New System.Drawing.Size(43, 21)
        Me.btnForeColor.TabIndex = 11
        Me.btnForeColor.UseVisualStyleBackColor = True
        '
        'btnBackColor
        '
        Me.btnBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBackColor.Location = New System.Drawing.Point(227, 25)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(43, 21)
        Me.btnBackColor.TabIndex = 11
        Me.btnBackColor.UseVisualStyleBackColor = True
        '
        'ConfigForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 355)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfigForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "选项 - 倒班速查器"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDefault As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowLunar As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowWeek As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowHoliday As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboViewMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboSearchDate As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowCalendar As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblExample As System.Windows.Forms.Label
    Friend WithEvents ColorDialogMain As System.Windows.Forms.ColorDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnForeColor As System.Windows.Forms.Button
    Friend WithEvents btnBackColor As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkShowWeekend As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
