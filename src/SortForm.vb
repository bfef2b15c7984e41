''' <summary>
''' Shows the records of the Favorite table in a grid and lets the user delete or rename them.
''' RefreshList opens the database, rebuilds the grid in recordset order, closes the database, then
''' calls RefreshButton, which disables editing when the grid is empty.
''' </summary>
Public Class SortForm

    Private Sub SortForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        RefreshList()
        RefreshButton()

    End Sub

    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        If MsgBox("您确认要删除该条收藏吗？", vbYesNo, "删除确认 - 倒班速查器") = vbYes Then
            If ConnectDatabase() Then
                MyDataRS = MyDataDB.OpenRecordset("Select * From Favorite")
                ' Moves forward from the first record by the grid row index, which only lines up
                ' because RefreshList fills rows in this same unsorted query order.
                MyDataRS.Move(dgvFavorate.CurrentRow.Index)
                MyDataRS.Delete()
                CloseDatabase()
            End If
            RefreshList()
        End If

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()
        ' Reloads the favorites menu after closing, so deletions made here appear there.
        LoadMenuFavorate()

    End Sub

    Public Sub RefreshList()

        Dim i As Integer = 0

        If ConnectDatabase() Then
            MyDataRS = MyDataDB.OpenRecordset("Select * From Favorite")
            dgvFavorate.Rows.Clear()

            While Not MyDataRS.EOF
                dgvFavorate.Rows.Add()
                ' Column 0 holds a 1-based position number and column 1 holds the record's second
                ' field.
                dgvFavorate.Rows(i).Cells(0).Value = (i + 1).ToString
                dgvFavorate.Rows(i).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvFavorate.Rows(i).Cells(1).Value = MyDataRS.Fields(1).Value
                i += 1

                MyDataRS.MoveNext()
            End While
            CloseDatabase()
        End If

        RefreshButton()

    End Sub

    Private Sub BtnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click

        RenameForm.ShowDialog()

    End Sub

    Private Sub RefreshButton()

        ' With no rows there is no current row for remove or rename to act on.
        If dgvFavorate.Rows.Count = 0 Then
            btnRename.Enabled = False
            btnRemove.Enabled = False
        Else
            btnRename.Enabled = True
            btnRemove.Enabled = True
        End If

    End Sub

End Class
