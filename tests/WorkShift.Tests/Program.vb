' 启动主窗体和对话框的测试辅助：数据文件放到 PublicModule 读取的位置，对话框由计时器应答
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Program

    '按程序自己的方式启动：新的数据文件（settings 如 "ViewMode=1" 改写 Config.ini）、My.Forms 的默认主窗体
    Friend Function StartMainForm(ByVal ParamArray settings() As String) As MainForm
        ' Fresh copies stop edits from earlier tests leaking in. The settings then rewrite the
        ' copied Config.ini before the form reads it.
        CopyData()
        For Each strSetting As String In settings
            SetConfig(strSetting)
        Next
        ' Assigning Nothing disposes the default instance, so the next access builds a new
        ' MainForm from the rewritten files.
        Global.WorkShift.My.MyProject.Forms.MainForm = Nothing
        bFirstStartFlag = True
        Global.WorkShift.My.MyProject.Forms.MainForm.Show()
        Return Global.WorkShift.My.MyProject.Forms.MainForm
    End Function

    '程序从 Application.StartupPath 读数据文件，选项写到工作目录：两处相同
    Friend Sub CopyData()
        For Each strFile As String In {"Config.ini", "SaveRule.mdb"}
            ' Each copy overwrites the last one, and the working directory is then moved to the
            ' same folder.
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile), IO.Path.Combine(Application.StartupPath, strFile), True)
        Next
        IO.Directory.SetCurrentDirectory(Application.StartupPath)
    End Sub

    Friend ReadOnly Property ConfigFile As String
        Get
            Return IO.Path.Combine(Application.StartupPath, "Config.ini")
        End Get
    End Property

    '改写 Config.ini 中同名键的一行
    Friend Sub SetConfig(ByVal strSetting As String)
        Dim strKey As String = strSetting.Split("="c)(0)
        ' In multiline mode ^ and $ match per line, so each "key=" line is replaced whole. With no
        ' such line the file is written back unchanged.
        IO.File.WriteAllText(ConfigFile, Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(ConfigFile), "(?m)^" & strKey & "=.*$", strSetting))
    End Sub

    '列表视图、高级查询页，按查询键
    Friend Sub Search(ByVal f As MainForm, ByVal dBegin As Date, ByVal dEnd As Date)
        f.cboViewMode.SelectedIndex = 1
        f.tpAdvancedSearch.SelectedIndex = 1
        f.dtpDateBegin.Value = dBegin
        f.dtpDateEnd.Value = dEnd
        f.btnSearch.PerformClick()
    End Sub

    '规则：第 d 天，班组起点 nBegin，周期 nCount
    Friend Function Shift(ByVal strDays() As String, ByVal dSet As Date, ByVal nBegin As Integer, ByVal dDate As Date) As String
        Dim k As Integer = CInt(DateDiff(DateInterval.Day, dSet, dDate) Mod strDays.Length)
        ' VB Mod keeps the sign, so adding the length keeps the index non-negative for dates
        ' before dSet. For example, 11 Jan 2026 with nBegin 2 gives k = 10 Mod 8 = 2 and index (2
        ' + 2 + 8) Mod 8 = 4, "夜班".
        Return strDays((k + nBegin + strDays.Length) Mod strDays.Length)
    End Function

    '第一规则（SaveRule.sql）
    Friend ReadOnly FirstRuleDays() As String = {"白班", "白班", "中班", "中班", "夜班", "夜班", "休息", "休息"}
    Friend ReadOnly FirstRuleCrews() As String = {"甲班", "乙班", "丙班", "丁班"}
    Friend ReadOnly FirstRuleSetDate As Date = #1/1/2026#

    '运行 action，其间计时器在每个打开的模式窗体上运行 work
    Friend Sub OnModal(ByVal action As Action, ByVal work As Action(Of Form))
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    ' ShowDialog runs its own message loop, so this Tick still fires. The list is
                    ' copied because work may close forms, and the timer stops so ticks can't
                    ' re-enter work.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        If f.Modal And f.Visible Then
                            timer.Stop()
                            work(f)
                            timer.Start()
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
    End Sub

    '以 answer 应答 action 打开的消息框，返回它们的标题
    Friend Function AnswerBoxes(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim captions As New List(Of String)
        OnModal(action, Sub(box)
                            captions.Add(box.Text)
                            ' Setting DialogResult closes the box and returns control to the code
                            ' that opened it.
                            box.DialogResult = answer
                        End Sub)
        Return captions
    End Function

End Module
