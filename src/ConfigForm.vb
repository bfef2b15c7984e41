''' <summary>
''' Lets the user edit display and default settings and saves them to Config.ini in the process's
''' current working directory. On load, LoadIniFile runs first, then the shared settings values are
''' copied into the combo boxes, check boxes and color buttons. Each color button's BackColor holds
''' its chosen color, and the sample label previews both colors. OK writes every control back to the
''' file and closes only if all writes succeed.
''' </summary>
Public Class ConfigForm

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        Dim bRetValue As Boolean

        ' WritePrivateProfileString returns 0 on failure, so each comparison is True for a failed
        ' write. Or-ing them makes bRetValue True if any one write fails. All ten writes are still
        ' attempted.
        bRetValue = (WritePrivateProfileString("Default Config", "Rule", cboDefault.SelectedIndex, System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        bRetValue = bRetValue Or (WritePrivateProfileString("Default Config", "ViewMode", cboViewMode.SelectedIndex, System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        bRetValue = bRetValue Or (WritePrivateProfileString("Default Config", "SearchDate", cboSearchDate.SelectedIndex, System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        bRetValue = bRetValue Or (WritePrivateProfileString("Show Config", "Week", ReturnValue(chkShowWeek.Checked), System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        bRetValue = bRetValue Or (WritePrivateProfileString("Show Config", "Lunar", ReturnValue(chkShowLunar.Checked), System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        bRetValue = bRetValue Or (WritePrivateProfileString("Show Config", "Holiday", ReturnValue(chkShowHoliday.Checked), System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        bRetValue = bRetValue Or (WritePrivateProfileString("Show Config", "Calendar", ReturnValue(chkShowCalendar.Checked), System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        bRetValue = bRetValue Or (WritePrivateProfileString("Show Config", "ShowWeekend", ReturnValue(chkShowWeekend.Checked), System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        ' Colors are stored as signed ARGB integers; for example, opaque red becomes -65536.
        bRetValue = bRetValue Or (WritePrivateProfileString("Title Config", "ForeColor", btnForeColor.BackColor.ToArgb.ToString, System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        bRetValue = bRetValue Or (WritePrivateProfileString("Title Config", "BackColor", btnBackColor.BackColor.ToArgb.ToString, System.IO.Directory.GetCurrentDirectory & "\Config.ini") = 0)
        ' On failure the form stays open so the user can retry.
        If bRetValue = True Then
            ErrorMessage("对不起，保存配置文件失败！")
            Exit Sub
        End If
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Close()
    End Sub

    Private Sub ConfigForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadIniFile()

        ' Assigning a SelectedIndex outside a combo box's item range throws, so stored indexes
        ' must fit each list.
        cboDefault.SelectedIndex = nDefaultRule
        cboViewMode.SelectedIndex = nViewMode
        cboSearchDate.SelectedIndex = nSearchDate

        chkShowWeek.Checked = bShowWeek
        chkShowLunar.Checked = bShowLunar
        chkShowHoliday.Checked = bShowHoliday
        chkShowCalendar.Checked = bShowCalendar
        chkShowWeekend.Checked = bShowWeekend

        btnForeColor.BackColor = cForeColor
        btnBackColor.BackColor = cBackColor
        lblExample.ForeColor = cForeColor
        lblExample.BackColor = cBackColor
    End Sub

    Function ReturnValue(ByVal bYesOrNo As Boolean) As String
        ' Booleans are stored as "1" or "0" in the ini file.
        If bYesOrNo = True Then Return "1" Else Return "0"
    End Function

    Private Sub BtnBackColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBackColor.Click
        If ColorDialogMain.ShowDialog() = DialogResult.OK Then
            btnBackColor.BackColor = ColorDialogMain.Color
        End If
        ColorDialogMain.Dispose()

        ' This runs even when the dialog is cancelled; it then just reapplies the unchanged button
        ' color.
        lblExample.BackColor = btnBackColor.BackColor
    End Sub

    Private Sub BtnForeColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnForeColor.Click
        If ColorDialogMain.ShowDialog() = DialogResult.OK Then
            btnForeColor.BackColor = ColorDialogMain.Color
        End If
        ColorDialogMain.Dispose()

        ' The foreground choice is kept on the button's BackColor so that the button shows the
        ' color itself.
        lblExample.ForeColor = btnForeColor.BackColor
    End Sub

End Class
