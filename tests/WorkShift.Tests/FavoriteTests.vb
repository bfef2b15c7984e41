''' <summary>
''' Tests the favorites through their forms. AddForm saves the current rule and date range under a
''' name, and the 收藏夹 menu lists saved entries after three fixed items, with 空 in that slot when
''' there are none. Clicking an entry restores its rule and range in the list view. SortForm renames
''' entries through RenameForm, removes them, and rebuilds the menu when it closes.
''' </summary>
Public Class FavoriteTests

    '经 AddForm 添加当前规则和查询范围
    Private Shared Sub AddFavorite(ByVal strName As String)
        ' This is the My.Forms default instance, the one MainForm's AddForm.ShowDialog uses. Show
        ' is used here so the test can go on.
        Dim a As AddForm = Global.WorkShift.My.MyProject.Forms.AddForm
        a.Show()
        a.txtFavoriteName.Text = strName
        a.OK_Button.PerformClick()
    End Sub

    <Fact>
    Public Sub AddTakesTheDefaultNameAndRefusesAnEmptyOne()
        Dim f As MainForm = StartMainForm()
        f.dtpDateBegin.Value = #2/14/2026#
        f.dtpDateEnd.Value = #2/20/2026#
        Dim a As AddForm = Global.WorkShift.My.MyProject.Forms.AddForm
        a.Show()
        ' The default name is the rule name with its leading space, then the two dates in the
        ' culture's short form joined by ～.
        Dim strName As String = " 第一规则：" & #2/14/2026#.ToShortDateString & "～" & #2/20/2026#.ToShortDateString
        Assert.Equal(strName, a.txtFavoriteName.Text)

        a.txtFavoriteName.Text = ""
        ' An empty name is refused with exactly one message box, and the menu keeps its
        ' placeholder.
        Assert.Single(AnswerBoxes(Sub() a.OK_Button.PerformClick()))
        Assert.Equal("空", f.mnuFavorite.DropDownItems(3).Text)

        a.txtFavoriteName.Text = strName
        a.OK_Button.PerformClick()
        ' One favorite makes four menu items: the three fixed ones and the entry.
        Assert.Equal(4, f.mnuFavorite.DropDownItems.Count)
        Assert.Equal(strName, f.mnuFavorite.DropDownItems(3).Text)
    End Sub

    <Fact>
    Public Sub OpeningOneSetsTheListViewRangeAndRuleAndSearches()
        Dim f As MainForm = StartMainForm()
        AddFavorite("甲")
        f.cmbRules.SelectedIndex = 2
        f.dtpDateBegin.Value = #2/14/2026#
        f.dtpDateEnd.Value = #2/20/2026#
        AddFavorite("乙")
        f.cmbRules.SelectedIndex = 0
        f.dtpDateBegin.Value = #1/1/2026#

        ' Item 4 is the second favorite, 乙, saved with rule 2 and 2026-02-14 to 02-20. The later
        ' changes to rule 0 and 1/1 are what opening it must undo.
        f.mnuFavorite.DropDownItems(4).PerformClick()
        Assert.Equal(1, f.cboViewMode.SelectedIndex)
        Assert.Equal(2, f.cmbRules.SelectedIndex)
        Assert.Equal(#2/14/2026#, f.dtpDateBegin.Value.Date)
        Assert.Equal(#2/20/2026#, f.dtpDateEnd.Value.Date)
        ' The range includes both ends, so seven rows. Column 4 is the first crew column after
        ' date, week, lunar and holiday, and rule 2's first crew is A班.
        Assert.Equal(7, f.dgvAdvancedResult.RowCount)
        Assert.Equal("A班", f.dgvAdvancedResult.Columns(4).HeaderText)
    End Sub

    <Fact>
    Public Sub RenameAndDeleteInTheOrganizer()
        Dim f As MainForm = StartMainForm()
        AddFavorite("甲")
        AddFavorite("乙")
        Dim s As SortForm = Global.WorkShift.My.MyProject.Forms.SortForm
        s.Show()
        Assert.Equal(2, s.dgvFavorate.RowCount)

        ' Column 1 holds the favorite's name. The current cell marks row 1, 乙, for renaming.
        s.dgvFavorate.CurrentCell = s.dgvFavorate.Rows(1).Cells(1)
        Dim r As RenameForm = Global.WorkShift.My.MyProject.Forms.RenameForm
        r.Show()
        ' An empty new name is refused with one message box before the valid rename.
        Assert.Single(AnswerBoxes(Sub() r.OK_Button.PerformClick()))
        r.texNewName.Text = "丙"
        r.OK_Button.PerformClick()
        Assert.Equal("丙", s.dgvFavorate.Rows(1).Cells(1).Value)

        s.dgvFavorate.CurrentCell = s.dgvFavorate.Rows(0).Cells(1)
        ' Answering Yes confirms removing row 0, 甲.
        AnswerBoxes(Sub() s.btnRemove.PerformClick(), DialogResult.Yes)
        Assert.Equal(1, s.dgvFavorate.RowCount)
        Assert.Equal("丙", s.dgvFavorate.Rows(0).Cells(1).Value)
        s.btnClose.PerformClick()
        ' Closing the organizer rebuilds the menu, leaving only 丙.
        Assert.Equal(4, f.mnuFavorite.DropDownItems.Count)
        Assert.Equal("丙", f.mnuFavorite.DropDownItems(3).Text)
    End Sub

End Class
