' Saves the main window's current query, meaning the selected rule index and the begin and end
' dates, as a new row in the Favorite table under a user-supplied name. It then rebuilds the
' favorites menu. On load, the name box is pre-filled from the same main-window controls that the
' save reads.
Option Explicit On 
Option Strict On

Imports System.Windows.Forms
Public Class AddForm

    Private Sub OK_Button_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles OK_Button.Click
        If Me.txtFavoriteName.Text <> "" Then
            ' The save only proceeds while the favorites menu holds 22 or fewer drop-down items.
            If MainForm.mnuFavorite.DropDownItems.Count <= 22 Then
                If ConnectDatabase() Then
                    '添加定位收藏夹中记录
                    MyDataRS = MyDataDB.OpenRecordset("Select * From Favorite")
                    ' The fields below are written by position, starting at index 1, so field 0 is
                    ' never set here.
                    MyDataRS.AddNew()
                    MyDataRS.Fields(1).Value = Me.txtFavoriteName.Text
                    ' 将内容保存到收藏夹中
                    MyDataRS.Fields(2).Value = MainForm.cmbRules.SelectedIndex
                    MyDataRS.Fields(3).Value = MainForm.dtpDateBegin.Value.Date
                    MyDataRS.Fields(4).Value = MainForm.dtpDateEnd.Value.Date
                    MyDataRS.Update()

                    ' If ConnectDatabase fails, nothing is saved, but the dialog still closes and
                    ' the menu is still reloaded.
                    CloseDatabase()
                End If

                ' 关闭设定窗口
                Me.Close()

                ' 更新收藏夹菜单
                LoadMenuFavorate()
            Else
                ErrorMessage("对不起，收藏夹已满（20个），请先整理收藏夹！")
            End If
        Else
            ' 信息没有输入
            ErrorMessage("对不起，收藏夹名称不能为空，请重新输入！")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The pre-filled name takes the form rule text, then the begin date, then the end date, using
    ''' the short date format.
    ''' </summary>
    Private Sub AddForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 初始化收藏名称
        Me.txtFavoriteName.Text = MainForm.cmbRules.Text & "：" & _
            MainForm.dtpDateBegin.Value.Date.ToShortDateString & "～" & _
            MainForm.dtpDateEnd.Value.Date.ToShortDateString
    End Sub
End Class
