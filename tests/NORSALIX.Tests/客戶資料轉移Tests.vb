Imports NORSALIX.My

''' <summary>客戶資料轉移, opened from the main window's button (permission CC(15)): its six grids, moving
''' customers and case summaries to another staff member one at a time or in a batch, the keyword search on
''' both lists; and 客戶資料表_洽談物件選擇 (no opener in the program), shown directly.</summary>
Public Class 客戶資料轉移Tests
    ''' <summary>Two staff (the level-00 login is no staff), three customers and four case summaries
    ''' (one without an address), one of each made by 張舊員, who has left; that customer and that landowner
    ''' are named with an apostrophe.</summary>
    Private Shared Function Open() As 客戶資料轉移
        ' Db.Reset gives each test the same starting data, so the grids and rows asserted below
        ' come from this seed alone.
        Db.Reset()
        ' Only these two are staff. The level 00 login used to open the screen is not listed in
        ' either staff grid.
        Session.AddUser("wang", "pw", "王小明", "02")
        Session.AddUser("li", "pw", "李大同", "04")
        ' Each tuple is 流水號, 客戶名稱, 訪談編號 (the owning staff member). The apostrophe in the third
        ' name checks that a quote survives listing and transfer.
        For Each t In {({"C001", "甲公司", "王小明"}), ({"C002", "乙公司", "李大同"}), ({"C003", "O'Neil公司", "張舊員"})}
            Db.Exec("INSERT INTO 客戶資料表 (流水號, 客戶名稱, 訪談編號) VALUES (@p0, @p1, @p2)", t(0), t(1), t(2))
        Next
        ' A004 has an empty address, so its grid row starts with an empty field, "|吳地主|王小明", and
        ' sorts first.
        For Each t In {({"A001", "台北市1號", "陳地主", "王小明"}), ({"A002", "新北市2號", "林地主", "李大同"}),
                       ({"A003", "桃園市3號", "O'Neil", "張舊員"}), ({"A004", "", "吳地主", "王小明"})}
            Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 地主, 製錶) VALUES (@p0, @p1, @p2, @p3)", t(0), t(1), t(2), t(3))
        Next
        ' Permission 15 is passed at login for the main window's 客戶資料轉移 button, which is then
        ' clicked.
        Session.LogIn("boss", "00", 15).客戶資料轉移_bt.PerformClick()
        Ui.Messages.Clear()
        Return MyProject.Forms.客戶資料轉移
    End Function

    ''' <summary>The grid's rows, shown columns joined by "|", sorted (the lists are ordered by staff only).</summary>
    Private Shared Function Grid(g As DataGridView) As String()
        ' Hidden cells are skipped, so customer rows show name|staff and case rows show
        ' address|landowner|preparer without their keys.
        Return g.Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Where(Function(c) c.Visible).Select(Function(c) c.Value.ToString()))).
            OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    Private Shared Function Rows(sql As String) As String()
        ' Each row's values are joined by "|", in the query's column order.
        Return Db.Query(sql).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>A person's click on the row whose first (key) cell is the key, or on the staff named.</summary>
    Private Shared Sub Click(g As DataGridView, key As String)
        ' Single throws when the key is missing or appears twice; cell 0 is the key even while
        ' hidden.
        Dim row = g.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(0).Value.ToString() = key).Index
        Ui.Raise(g, "OnCellClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    ''' <summary>A person's click on a column's header, which sorts the grid by it (again: descending).</summary>
    Private Shared Sub SortBy(g As DataGridView, column As String)
        Dim c = g.Columns(column).Index
        ' A RowIndex of −1 marks the click as a column-header click.
        Ui.Raise(g, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(c, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
    End Sub

    <Fact>
    Public Sub OpensWithTheSixGrids()
        Ui.Run(
            Sub()
                Dim f = Open()
                Assert.True(f.Visible)
                ' The screen opens as a window of its own, not inside the main window.
                Assert.Null(f.MdiParent)
                Dim customers = {"O'Neil公司|張舊員", "乙公司|李大同", "甲公司|王小明"}
                Dim cases = {"|吳地主|王小明", "台北市1號|陳地主|王小明", "新北市2號|林地主|李大同", "桃園市3號|O'Neil|張舊員"}
                Assert.Equal(customers, Grid(f.客戶清單_dgv))
                ' Each list has a 比較 twin holding the same rows at open. After a batch save the
                ' two match again.
                Assert.Equal(customers, Grid(f.客戶清單比較_dgv))
                Assert.Equal(cases, Grid(f.摘要表清單_dgv))
                Assert.Equal(cases, Grid(f.摘要表比較_dgv))
                ' 張舊員 owns rows but has no account, so neither staff grid lists that name.
                Assert.Equal({"李大同", "王小明"}, Grid(f.員工名稱_dgv))
                Assert.Equal({"李大同", "王小明"}, Grid(f.員工名稱2_dgv))
                Assert.Empty(Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub TransferOneCustomerThenAskForANewPick()
        Ui.Run(
            Sub()
                Dim f = Open()
                Click(f.客戶清單_dgv, "C003")
                ' Clicking a staff row fills 新員工 only; the customer fields come from the earlier
                ' customer click.
                Click(f.員工名稱_dgv, "王小明")
                Assert.Equal({"C003", "O'Neil公司", "張舊員", "王小明"}, {f.流水號_tb.Text, f.客戶名稱_tb.Text, f.舊員工_tb.Text, f.新員工_tb.Text})
                ' A single transfer writes to the database at once and updates the row in both
                ' grids.
                f.轉移_bt.PerformClick()
                Assert.Equal({"轉移完成"}, Ui.Messages)
                Assert.Equal({"C001|王小明", "C002|李大同", "C003|王小明"}, Rows("SELECT 流水號, 訪談編號 FROM 客戶資料表 ORDER BY 流水號"))
                Assert.Contains("O'Neil公司|王小明", Grid(f.客戶清單_dgv))
                Assert.Contains("O'Neil公司|王小明", Grid(f.客戶清單比較_dgv))
                ' The picked fields are cleared after the transfer, so a second 轉移 warns instead
                ' of moving the customer again.
                Assert.Equal("", f.流水號_tb.Text & f.新員工_tb.Text & f.舊員工_tb.Text & f.客戶名稱_tb.Text)
                f.轉移_bt.PerformClick()
                Assert.Equal("請先選擇資料", Ui.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub BatchChangeCustomersSavesOnlyTheChangedRows()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' With 批改 ticked, a staff click changes only the grid row; nothing is written
                ' until 批量修改存檔.
                f.批改_ch.Checked = True
                Click(f.客戶清單_dgv, "C001") : Click(f.員工名稱_dgv, "李大同")
                Click(f.客戶清單_dgv, "C003") : Click(f.員工名稱_dgv, "王小明")
                Assert.Equal({"O'Neil公司|王小明", "乙公司|李大同", "甲公司|李大同"}, Grid(f.客戶清單_dgv))
                ' C001 still has its old owner in the database before the save.
                Assert.Equal("王小明", Db.Scalar("SELECT 訪談編號 FROM 客戶資料表 WHERE 流水號 = N'C001'"))
                ' Changed elsewhere meanwhile: the save leaves rows it did not change alone.
                Db.Exec("UPDATE 客戶資料表 SET 訪談編號 = N'王小明' WHERE 流水號 = N'C002'")
                ' The save writes only rows whose owner differs from the 比較 copy. C002 was not
                ' edited, so the change made outside the screen is kept.
                f.批量修改存檔_bt.PerformClick()
                Assert.Equal({"存檔完成"}, Ui.Messages)
                Assert.Equal({"C001|李大同", "C002|王小明", "C003|王小明"}, Rows("SELECT 流水號, 訪談編號 FROM 客戶資料表 ORDER BY 流水號"))
                Assert.Equal(Grid(f.客戶清單_dgv), Grid(f.客戶清單比較_dgv))
            End Sub)
    End Sub

    <Fact>
    Public Sub BatchSaveAfterSortingCustomersByAHeaderSavesTheEditedRow()
        Ui.Run(
            Sub()
                Dim f = Open()
                f.批改_ch.Checked = True
                ' Two header clicks sort by name descending. The list order then differs from the
                ' 比較 grid, yet the save still updates only C003, matching rows by key rather than
                ' by position.
                SortBy(f.客戶清單_dgv, "客戶名稱") : SortBy(f.客戶清單_dgv, "客戶名稱")
                Click(f.客戶清單_dgv, "C003") : Click(f.員工名稱_dgv, "王小明")
                f.批量修改存檔_bt.PerformClick()
                Assert.Equal({"C001|王小明", "C002|李大同", "C003|王小明"}, Rows("SELECT 流水號, 訪談編號 FROM 客戶資料表 ORDER BY 流水號"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TransferOneCaseSummaryThenAskForANewPick()
        Ui.Run(
            Sub()
                Dim f = Open()
                Click(f.摘要表清單_dgv, "A003")
                Click(f.員工名稱2_dgv, "李大同")
                Assert.Equal({"A003", "桃園市3號", "O'Neil", "張舊員", "李大同"}, {f.單據編號_tb.Text, f.地址地號_tb.Text, f.地主_tb.Text, f.舊員工2_tb.Text, f.新員工2_tb.Text})
                f.轉移2_bt.PerformClick()
                Assert.Equal({"轉移完成"}, Ui.Messages)
                Assert.Equal({"A001|王小明", "A002|李大同", "A003|李大同", "A004|王小明"}, Rows("SELECT 單據編號, 製錶 FROM 案件摘要總表 ORDER BY 單據編號"))
                Assert.Contains("桃園市3號|O'Neil|李大同", Grid(f.摘要表清單_dgv))
                Assert.Contains("桃園市3號|O'Neil|李大同", Grid(f.摘要表比較_dgv))
                f.轉移2_bt.PerformClick()
                Assert.Equal("請先選擇資料", Ui.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub BatchChangeCaseSummariesSavesOnlyTheChangedRows()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' 批改2 is the case-summary counterpart of 批改; it switches staff clicks on that side
                ' to grid-only edits.
                f.批改2_ch.Checked = True
                Click(f.摘要表清單_dgv, "A001") : Click(f.員工名稱2_dgv, "李大同")
                Click(f.摘要表清單_dgv, "A004") : Click(f.員工名稱2_dgv, "李大同")
                ' A001's preparer in the database stays unchanged until 批量修改存檔2.
                Assert.Equal("王小明", Db.Scalar("SELECT 製錶 FROM 案件摘要總表 WHERE 單據編號 = N'A001'"))
                Db.Exec("UPDATE 案件摘要總表 SET 製錶 = N'王小明' WHERE 單據編號 = N'A002'")
                ' As on the customer side, only A001 and A004 were edited, so A002's change made
                ' outside the screen survives.
                f.批量修改存檔2_bt.PerformClick()
                Assert.Equal({"存檔完成"}, Ui.Messages)
                Assert.Equal({"A001|李大同", "A002|王小明", "A003|張舊員", "A004|李大同"}, Rows("SELECT 單據編號, 製錶 FROM 案件摘要總表 ORDER BY 單據編號"))
                Assert.Equal(Grid(f.摘要表清單_dgv), Grid(f.摘要表比較_dgv))
            End Sub)
    End Sub

    <Fact>
    Public Sub BatchSaveAfterSortingCaseSummariesByAHeaderSavesTheEditedRow()
        Ui.Run(
            Sub()
                Dim f = Open()
                f.批改2_ch.Checked = True
                ' One header click sorts ascending by address, which moves A004 (empty address) to
                ' the top and shifts the other rows.
                SortBy(f.摘要表清單_dgv, "地址/地號")
                Click(f.摘要表清單_dgv, "A001") : Click(f.員工名稱2_dgv, "李大同")
                f.批量修改存檔2_bt.PerformClick()
                ' Only A001 changes, even though sorting moved it to another position.
                Assert.Equal({"A001|李大同", "A002|李大同", "A003|張舊員", "A004|王小明"}, Rows("SELECT 單據編號, 製錶 FROM 案件摘要總表 ORDER BY 單據編號"))
            End Sub)
    End Sub

    <Fact>
    Public Sub KeywordSelectsTheMatchingRowsAndScrollsToTheFirst()
        Ui.Run(
            Sub()
                ' This test seeds its own 40 rows and logs in directly, without Open.
                Db.Reset()
                For i = 1 To 40
                    ' Customers 16 to 20 are named "目標…", so C016 to C020 match. Staff names
                    ' "員工01"… follow i, so the list, ordered by staff, keeps C001 at index 0.
                    Db.Exec("INSERT INTO 客戶資料表 (流水號, 客戶名稱, 訪談編號) VALUES (@p0, @p1, @p2)", "C" & i.ToString("000"), If(i >= 16 And i <= 20, "目標", "一般") & "客戶" & i, "員工" & i.ToString("00"))
                    Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 地主, 製錶) VALUES (@p0, @p1, @p2, @p3)", "A" & i.ToString("000"), "地址" & i, If(i = 18 Or i = 22, "目標地主", "地主" & i), "員工" & i.ToString("00"))
                Next
                Session.LogIn("boss", "00", 15).客戶資料轉移_bt.PerformClick()
                Dim f = MyProject.Forms.客戶資料轉移
                Dim picked = Function(g As DataGridView) g.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value.ToString()).OrderBy(Function(s) s).ToArray()

                ' Typing into 查詢1 runs the search with no button: the matching rows are selected
                ' and the grid scrolls to the first of them.
                f.查詢1_tb.Text = "目標"
                Assert.Equal({"C016", "C017", "C018", "C019", "C020"}, picked(f.客戶清單_dgv))
                ' C016 is row index 15 in the staff-ordered list, so it becomes the first
                ' displayed row.
                Assert.Equal(15, f.客戶清單_dgv.FirstDisplayedScrollingRowIndex)
                f.查詢1_tb.Text = ""
                ' Emptying the keyword clears the selection.
                Assert.Empty(picked(f.客戶清單_dgv))

                f.查詢2_tb.Text = "目標地主"
                ' Selection and scroll are reset after typing, so the assertions below measure
                ' only what 比對關鍵字2 does.
                f.摘要表清單_dgv.ClearSelection()
                f.摘要表清單_dgv.FirstDisplayedScrollingRowIndex = 0
                f.比對關鍵字2_bt.PerformClick()
                Assert.Equal({"A018", "A022"}, picked(f.摘要表清單_dgv))
                ' The first match, A018, is row index 17, so it becomes the first displayed row.
                Assert.Equal(17, f.摘要表清單_dgv.FirstDisplayedScrollingRowIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectionDialogListsAddressesOkStoresCancelRestores()
        Ui.Run(
            Sub()
                ' Open seeds the data and is closed at once; the selection dialog is then shown
                ' directly.
                Open().Close()
                ' In the SQL literal the apostrophe is doubled, so 製錶 is stored as O'Neil.
                Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 製錶) VALUES (N'A005', N'高雄市5號', N'O''Neil'), (N'A006', N'台北市1號', N'O''Neil')")
                Dim d = MyProject.Forms.客戶資料表_洽談物件選擇
                ' 製錶 limits the addresses to that preparer's cases, and 舊洽談選擇 fills the combo's
                ' starting text.
                d.製錶_tb.Text = "O'Neil"
                d.舊洽談選擇_tb.Text = "舊物件"
                d.Show()
                ' Only the two cases made by O'Neil are offered.
                Assert.Equal({"台北市1號", "高雄市5號"}, d.地址地號_cb.Items.Cast(Of Object).Select(Function(o) o.ToString()).OrderBy(Function(s) s, StringComparer.Ordinal))
                Assert.Equal("舊物件", d.地址地號_cb.Text)
                d.地址地號_cb.Text = "台北市1號"
                ' Button1 stores the combo text in 客戶_洽談選擇 and closes the dialog, which leaves it
                ' disposed, so the next access to MyProject.Forms makes a new one.
                d.Button1.PerformClick()
                Assert.Equal("台北市1號", 客戶_洽談選擇)
                Assert.True(d.IsDisposed)

                d = MyProject.Forms.客戶資料表_洽談物件選擇
                d.製錶_tb.Text = "所有人"
                d.舊洽談選擇_tb.Text = "台北市1號"
                d.Show()
                ' With 所有人 every address is offered once and only when non-empty: A001 and A006
                ' share an address that is listed once, and A004's empty address is left out.
                Assert.Equal({"台北市1號", "新北市2號", "桃園市3號", "高雄市5號"}, d.地址地號_cb.Items.Cast(Of Object).Select(Function(o) o.ToString()).OrderBy(Function(s) s, StringComparer.Ordinal))
                d.地址地號_cb.Text = "桃園市3號"
                ' Button2 leaves 客戶_洽談選擇 holding the 舊洽談選擇 value rather than the changed combo
                ' text.
                d.Button2.PerformClick()
                Assert.Equal("台北市1號", 客戶_洽談選擇)
            End Sub)
    End Sub
End Class
