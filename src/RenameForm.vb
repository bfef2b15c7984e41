' Renames the favorite that is selected in the sort window's grid by writing the new name into the
' matching Favorite record. It then closes with OK and refreshes that grid.
Option Explicit On 
Option Strict On

Public Class RenameForm

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' 检查是否输入名称
        If Me.texNewName.Text <> "" Then
            ' 更新数据库
            If ConnectDatabase() = True Then
                ' 选择所有数据
                MyDataRS = MyDataDB.OpenRecordset("Select * From Favorite")
                ' 定位到当前选中的收藏夹
                MyDataRS.Move(SortForm.dgvFavorate.CurrentRow.Index)
                ' Edit must come before the field change, and Update commits it.
                MyDataRS.Edit()
                ' 更新名称
                MyDataRS.Fields("Name").Value = Me.texNewName.Text
                MyDataRS.Update()

                ' If ConnectDatabase fails, the dialog stays open and shows no message.
                CloseDatabase()

                ' 调用回车事件时，状态为OK
                Me.DialogResult = Windows.Forms.DialogResult.OK
                ' 关闭窗体
                Me.Close()

                ' 更新收藏夹列表
                SortForm.RefreshList()
            End If
        Else
            ' 信息没有输入
            ErrorMessage("对不起，新名称不能为空，请重新输入！")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' 调用点击取消时，状态为Cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
