Imports NORSALIX.My

''' <summary>系統組織架構設定, opened from the main window's button (permission CC(41)): titles and the
''' 部/處/課/組 lists, their renames everywhere they stand, deletes, and the bulk save of 組織指定.</summary>
Public Class 系統組織架構設定Tests
    ''' <summary>Two titles with their users, default and cross-department permissions; lists nested by code prefix.</summary>
    Private Shared Function Open() As 系統組織架構設定
        ' Open seeds the four lists so that codes nest by prefix: each child's code starts with
        ' its parent's code (A → A1 → A11 → A111). The picking tests depend on this. A2行銷處 is the
        ' one 處 that has no 課 under it.
        Db.Reset()
        For Each v In {"A業務部", "B工程部"}
            Db.Exec("INSERT INTO HX部門清單 (部門) VALUES (@p0)", v)
        Next
        For Each v In {"A1業務處", "A2行銷處", "B1工程處"}
            Db.Exec("INSERT INTO HX處別清單 (處別) VALUES (@p0)", v)
        Next
        For Each v In {"A11國內課", "A12國外課", "B11土木課"}
            Db.Exec("INSERT INTO HX課別清單 (課別) VALUES (@p0)", v)
        Next
        For Each v In {"A111北區組", "A121外銷組", "B111橋樑組"}
            Db.Exec("INSERT INTO HX組別清單 (組別) VALUES (@p0)", v)
        Next
        ' Each array holds 部, 處, 課, 組, 職稱, 級別 and then a user's name at index 6. The same array
        ' feeds four tables, so the rename and delete tests can check that a title changes in step
        ' everywhere it stands.
        For Each t In {({"A業務部", "A1業務處", "A11國內課", "A111北區組", "A業務經理", "02", "王小明"}),
                       ({"B工程部", "B1工程處", "B11土木課", "B111橋樑組", "B工程師", "04", "李大同"})}
            Db.Exec("INSERT INTO HX職稱清單 (部, 處, 課, 組, 職稱, 級別) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", t(0), t(1), t(2), t(3), t(4), t(5))
            ' Both 帳號 and 姓名 take @p6, the person's name. The later assertions read users back by
            ' 姓名.
            Db.Exec("INSERT INTO 使用者權限管理表 (帳號, 姓名, 部門, 處別, 課別, 組別, 職稱, 級別) VALUES (@p6, @p6, @p0, @p1, @p2, @p3, @p4, @p5)", t(0), t(1), t(2), t(3), t(4), t(5), t(6))
            ' Only CC01 is set for the seeded titles. The add test instead checks that a new title
            ' gets every CC column off.
            Db.Exec("INSERT INTO 系統權限預設表 (職稱, CC01) VALUES (@p0, 1)", t(4))
            Db.Exec("INSERT INTO 系統跨部門權限表 (職稱, 姓名, 授權) VALUES (@p0, @p1, 1)", t(4), t(6))
        Next
        ' The third argument is 41, the permission named in the class summary, so the button click
        ' below opens the form. Messages is emptied afterwards, so assertions on it see only what
        ' the form itself produced.
        Dim main = Session.LogIn("org", "00", 41)
        Ui.Messages.Clear()
        main.系統組織架構設定_bt.PerformClick()
        Return MyProject.Forms.系統組織架構設定
    End Function

    ''' <summary>
    ''' Grid joins each row's cell values with "|". A whole row then compares as one string in the
    ''' same column order as the form's grid.
    ''' </summary>
    Private Shared Function Grid(g As DataGridView) As String()
        Return g.Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value.ToString()))).ToArray()
    End Function

    ''' <summary>
    ''' Rows flattens query results the same way, through ItemArray. An empty or DBNull column joins
    ''' as nothing between bars, as in "A業務部|A2行銷處|||A行銷專員|03" for a title saved without 課 or 組.
    ''' </summary>
    Private Shared Function Rows(sql As String, ParamArray values() As Object) As String()
        Return Db.Query(sql, values).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>
    ''' Titles is ordered by all the code columns, so comparisons do not depend on the order rows
    ''' were inserted or renamed.
    ''' </summary>
    Private Shared Function Titles() As String()
        Return Rows("SELECT 部, 處, 課, 組, 職稱, 級別 FROM HX職稱清單 ORDER BY 部, 處, 課, 組, 職稱")
    End Function

    ''' <summary>A person's click (or double click) on a grid cell: the grid's own event, which the form handles.</summary>
    Private Shared Sub Click(g As DataGridView, row As Integer, Optional col As Integer = 0, Optional twice As Boolean = False)
        ' This raises the grid's protected OnCellClick or OnCellDoubleClick, so the form's own
        ' handlers run. DataGridViewCellEventArgs takes the column first and the row second.
        Ui.Raise(g, If(twice, "OnCellDoubleClick", "OnCellClick"), New DataGridViewCellEventArgs(col, row))
    End Sub

    <Fact>
    Public Sub OpensAsChildWithTheFiveLists()
        Ui.Run(
            Sub()
                Dim f = Open()
                Assert.True(f.Visible)
                Assert.Same(MyProject.Forms.NORSALIX, f.MdiParent)
                ' Before any pick, the title grid shows all six columns of each title, and every
                ' list shows all of its rows.
                Assert.Equal({"A業務部|A1業務處|A11國內課|A111北區組|A業務經理|02", "B工程部|B1工程處|B11土木課|B111橋樑組|B工程師|04"}, Grid(f.職稱_dgv))
                Assert.Equal({"A業務部", "B工程部"}, Grid(f.部門_dgv))
                Assert.Equal({"A1業務處", "A2行銷處", "B1工程處"}, Grid(f.處別_dgv))
                Assert.Equal({"A11國內課", "A12國外課", "B11土木課"}, Grid(f.課別_dgv))
                Assert.Equal({"A111北區組", "A121外銷組", "B111橋樑組"}, Grid(f.組別_dgv))
                Assert.Empty(Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub PickingNarrowsTheNextListToItsCodeAndATitleFillsItsBoxes()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Picking A業務部 keeps only the 處 codes that start with A. Then picking A11國內課's
                ' sibling A12國外課 (row 1) leaves only A121外銷組 in the 組 list.
                Click(f.部門_dgv, 0)
                Assert.Equal({"A1業務處", "A2行銷處"}, Grid(f.處別_dgv))
                Click(f.處別_dgv, 0)
                Assert.Equal({"A11國內課", "A12國外課"}, Grid(f.課別_dgv))
                Click(f.課別_dgv, 1)
                Assert.Equal({"A121外銷組"}, Grid(f.組別_dgv))
                Click(f.組別_dgv, 0)
                ' The four boxes hold the latest pick at each level, so 課 is A12國外課 from the row-1
                ' pick, not the first 課.
                Assert.Equal({"A業務部", "A1業務處", "A12國外課", "A121外銷組"}, {f.部門_tb.Text, f.處別_tb.Text, f.課別_tb.Text, f.組別_tb.Text})
                Click(f.職稱_dgv, 1)
                ' 選擇項次_tb receives the picked grid row index: 1 for the second title.
                Assert.Equal({"B工程師", "04", "1"}, {f.職稱_tb.Text, f.級別_cb.Text, f.選擇項次_tb.Text})
                ' Without 組織指定 the picks leave the title rows alone.
                Assert.Equal("B工程部|B1工程處|B11土木課|B111橋樑組|B工程師|04", Grid(f.職稱_dgv)(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddTitleWithItsDefaultPermissionsAllOffAndRefuseADuplicate()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' With no 部 picked and no title typed, the add is refused.
                f.職稱新增_bt.PerformClick()
                Assert.Equal("輸入資料有誤!!", Ui.Messages.Last())
                ' Once the 處 list is narrowed to A, row 1 is A2行銷處. No 課 or 組 is picked, so the
                ' new title's 課 and 組 come out empty.
                Click(f.部門_dgv, 0) : Click(f.處別_dgv, 1)
                f.職稱_tb.Text = "A行銷專員"
                f.級別_cb.Text = "03"
                f.職稱新增_bt.PerformClick()
                Assert.Equal("新增完成!!", Ui.Messages.Last())
                Assert.Equal({"A業務部|A1業務處|A11國內課|A111北區組|A業務經理|02", "A業務部|A2行銷處|||A行銷專員|03", "B工程部|B1工程處|B11土木課|B111橋樑組|B工程師|04"}, Titles())
                Dim defaults = Db.Query("SELECT * FROM 系統權限預設表 WHERE 職稱 = @p0", "A行銷專員")
                Assert.Equal(1, defaults.Rows.Count)
                ' Every CC column from CC01 up to 權限數量 must be false for the new title.
                Assert.All(Enumerable.Range(1, 權限數量), Sub(i) Assert.False(CBool(defaults.Rows(0)("CC" & i.ToString("00")))))
                Assert.Equal(3, f.職稱_dgv.Rows.Count)

                ' Repeating the same add is refused, and neither table grows. The titles stay at
                ' 3, and the defaults stay at the two seeded rows plus the new one.
                f.職稱新增_bt.PerformClick()
                Assert.Equal("資料重複，請從新輸入或檢查!!", Ui.Messages.Last())
                Assert.Equal(3, Titles().Length)
                Assert.Equal(3, CInt(Db.Scalar("SELECT COUNT(*) FROM 系統權限預設表")))
            End Sub)
    End Sub

    <Fact>
    Public Sub RenameTitleInTheFourTables()
        Ui.Run(
            Sub()
                Dim f = Open()
                Click(f.職稱_dgv, 0)
                ' With A業務協理 as the reply, the rename must reach all four tables checked below.
                Ui.Answer("A業務協理")
                f.職稱修改_bt.PerformClick()
                Assert.Equal("修改完成!!", Ui.Messages.Last())
                For Each t In {"HX職稱清單", "系統權限預設表", "系統跨部門權限表", "使用者權限管理表"}
                    ' Excluding 專員 drops the one further row in 使用者權限管理表 that is not seeded here.
                    ' The delete test's count of 2 shows that row is kept. A sorts before B, so
                    ' the expected order is fixed.
                    Assert.Equal({"A業務協理", "B工程師"}, Rows("SELECT 職稱 FROM " & t & " WHERE 職稱 <> N'專員' ORDER BY 職稱"))
                Next
                Assert.Equal("A業務協理", f.職稱_dgv.Rows(0).Cells(4).Value)
                ' Cancelling the InputBox changes nothing.
                f.職稱修改_bt.PerformClick()
                ' With no reply given this time, the rename reports empty input and changes
                ' nothing.
                Assert.Equal("沒有輸入修改內容!!", Ui.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeLevelOfTitleAndItsUsers()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' B工程師 is picked, so the new 級別 03 goes to that title and its user only. 王小明 keeps
                ' 02.
                Click(f.職稱_dgv, 1)
                f.級別_cb.Text = "03"
                f.級別修改_bt.PerformClick()
                Assert.Equal("修改完成!!", Ui.Messages.Last())
                Assert.Equal({"A業務經理|02", "B工程師|03"}, Rows("SELECT 職稱, 級別 FROM HX職稱清單 ORDER BY 職稱"))
                Assert.Equal({"王小明|02", "李大同|03"}, Rows("SELECT 姓名, 級別 FROM 使用者權限管理表 WHERE 職稱 <> N'專員' ORDER BY 職稱"))
                Assert.Equal("03", f.職稱_dgv.Rows(1).Cells(5).Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteTitleAfterConfirmationAndTheGridDropsIt()
        Ui.Run(
            Sub()
                Dim f = Open()
                Click(f.職稱_dgv, 0)
                ' Answering No keeps both titles. Yes then removes A業務經理 from the title list, its
                ' default permissions and its user row.
                Ui.Answer(MsgBoxResult.No)
                f.職稱刪除_bt.PerformClick()
                Assert.Equal(2, Titles().Length)
                Ui.Answer(MsgBoxResult.Yes)
                f.職稱刪除_bt.PerformClick()
                Assert.Equal("刪除完成!!", Ui.Messages.Last())
                Assert.Equal({"B工程部|B1工程處|B11土木課|B111橋樑組|B工程師|04"}, Titles())
                Assert.Equal({"B工程師"}, Rows("SELECT 職稱 FROM 系統權限預設表"))
                Assert.Equal({"李大同"}, Rows("SELECT 姓名 FROM 使用者權限管理表 WHERE 職稱 <> N'專員'"))
                ' Two rows remain: 李大同 and the 專員 row that the filter above hides.
                Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM 使用者權限管理表")))
                Assert.Equal({"B工程部|B1工程處|B11土木課|B111橋樑組|B工程師|04"}, Grid(f.職稱_dgv))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddEachOrganisationLevelAndRefuseDuplicates()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Each tuple is textbox, add button, table, column, new value. All four boxes are
                ' filled before the first click.
                Dim levels = {(f.部門_tb, f.部門新增_bt, "HX部門清單", "部門", "C管理部"), (f.處別_tb, f.處別新增_bt, "HX處別清單", "處別", "C1總務處"),
                              (f.課別_tb, f.課別新增_bt, "HX課別清單", "課別", "C11採購課"), (f.組別_tb, f.組別新增_bt, "HX組別清單", "組別", "C111文具組")}
                For Each l In levels
                    l.Item1.Text = l.Item5
                Next
                For Each l In levels
                    l.Item2.PerformClick()
                    Assert.Equal("新增完成!!", Ui.Messages.Last())
                Next
                ' After the adds, 部門 lists all three entries, while each lower list shows only its
                ' new C-coded entry.
                Assert.Equal({"A業務部", "B工程部", "C管理部"}, Grid(f.部門_dgv))
                Assert.Equal({"C1總務處"}, Grid(f.處別_dgv))
                Assert.Equal({"C11採購課"}, Grid(f.課別_dgv))
                Assert.Equal({"C111文具組"}, Grid(f.組別_dgv))
                For Each l In levels
                    l.Item2.PerformClick()
                    Assert.Equal("資料重複，請從新輸入或檢查!!", Ui.Messages.Last())
                    ' A refused duplicate leaves exactly one row with that name in its table.
                    Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM " & l.Item3 & " WHERE " & l.Item4 & " = @p0", l.Item5)))
                Next
                ' An empty name is refused with the input error, not the duplicate message.
                f.部門_tb.Text = ""
                f.部門新增_bt.PerformClick()
                Assert.Equal("輸入資料有誤!!", Ui.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub RenameEachOrganisationLevelInItsListTheTitlesAndTheUsers()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Each tuple is textbox, rename button, old name, new name. The old name goes in
                ' the box, and the new one is the reply.
                For Each l In {(f.部門_tb, f.部門修改_bt, "A業務部", "A營業部"), (f.處別_tb, f.處別修改_bt, "A1業務處", "A1營業處"),
                               (f.課別_tb, f.課別修改_bt, "A11國內課", "A11內銷課"), (f.組別_tb, f.組別修改_bt, "A111北區組", "A111北部組")}
                    l.Item1.Text = l.Item3
                    Ui.Answer(l.Item4)
                    l.Item2.PerformClick()
                    Assert.Equal("修改完成!!", Ui.Messages.Last())
                Next
                ' Only the A entries change in each list; the B entries are untouched.
                Assert.Equal({"A營業部", "B工程部"}, Rows("SELECT 部門 FROM HX部門清單 ORDER BY 部門"))
                Assert.Equal({"A1營業處", "A2行銷處", "B1工程處"}, Rows("SELECT 處別 FROM HX處別清單 ORDER BY 處別"))
                Assert.Equal({"A11內銷課", "A12國外課", "B11土木課"}, Rows("SELECT 課別 FROM HX課別清單 ORDER BY 課別"))
                Assert.Equal({"A111北部組", "A121外銷組", "B111橋樑組"}, Rows("SELECT 組別 FROM HX組別清單 ORDER BY 組別"))
                Assert.Equal({"A營業部|A1營業處|A11內銷課|A111北部組|A業務經理|02", "B工程部|B1工程處|B11土木課|B111橋樑組|B工程師|04"}, Titles())
                ' The user carries the new name at all four levels, so a rename follows every
                ' place the name is stored.
                Assert.Equal({"王小明|A營業部|A1營業處|A11內銷課|A111北部組", "李大同|B工程部|B1工程處|B11土木課|B111橋樑組"},
                             Rows("SELECT 姓名, 部門, 處別, 課別, 組別 FROM 使用者權限管理表 WHERE 職稱 <> N'專員' ORDER BY 部門"))
                Assert.Equal("A營業部|A1營業處|A11內銷課|A111北部組|A業務經理|02", Grid(f.職稱_dgv)(0))
                Assert.Equal({"A營業部", "B工程部"}, Grid(f.部門_dgv))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteEachOrganisationLevelOnlyAfterConfirmation()
        Ui.Run(
            Sub()
                Dim f = Open()
                For Each l In {(f.部門_tb, f.部門刪除_bt, "HX部門清單", "部門", "B工程部"), (f.處別_tb, f.處別刪除_bt, "HX處別清單", "處別", "B1工程處"),
                               (f.課別_tb, f.課別刪除_bt, "HX課別清單", "課別", "B11土木課"), (f.組別_tb, f.組別刪除_bt, "HX組別清單", "組別", "B111橋樑組")}
                    ' The list query is built from the tuple's table and column and read before
                    ' and after each delete.
                    Dim list = "SELECT " & l.Item4 & " FROM " & l.Item3 & " ORDER BY " & l.Item4
                    Dim before = Rows(list)
                    l.Item1.Text = l.Item5
                    Ui.Answer(MsgBoxResult.No)
                    l.Item2.PerformClick()
                    Assert.Equal(before, Rows(list))
                    Ui.Answer(MsgBoxResult.Yes)
                    l.Item2.PerformClick()
                    Assert.Equal("刪除完成!!", Ui.Messages.Last())
                    ' After Yes, only the B entry is gone; the list otherwise matches the snapshot
                    ' taken before.
                    Assert.Equal(before.Where(Function(v) v <> l.Item5).ToArray(), Rows(list))
                Next
                ' The 部門 grid refreshes to show the delete.
                Assert.Equal({"A業務部"}, Grid(f.部門_dgv))
            End Sub)
    End Sub

    <Fact>
    Public Sub OrganisationPicksFillThePickedTitleRowAndBulkSaveStoresEveryRow()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Bulk save is refused while 組織指定 is unchecked.
                f.批量存檔_bt.PerformClick()
                Assert.Equal("組織指定必須打勾，才能使用批量存檔!!", Ui.Messages.Last())

                f.組織指定_ch.Checked = True
                ' With 組織指定 checked and title row 1 picked, each pick writes into that row. 課 row
                ' 1 is A12國外課, and the narrowed 組 row 0 is A121外銷組, so B工程師 becomes
                ' A業務部|A1業務處|A12國外課|A121外銷組.
                Click(f.職稱_dgv, 1)
                Click(f.部門_dgv, 0) : Click(f.處別_dgv, 0) : Click(f.課別_dgv, 1) : Click(f.組別_dgv, 0)
                Click(f.職稱_dgv, 0)
                ' Double-clicking column 2 (課) of row 0 puts the current 課 box value, A12國外課, into
                ' that row. Its other columns stay as they were, so 組 remains A111北區組.
                Click(f.職稱_dgv, 0, 2, twice:=True)
                Assert.Equal({"A業務部|A1業務處|A12國外課|A111北區組|A業務經理|02", "A業務部|A1業務處|A12國外課|A121外銷組|B工程師|04"}, Grid(f.職稱_dgv))

                ' The main window's progress bar, as each row's save opens its connection.
                Dim progress As New List(Of Integer)
                ' This records the main window's progress bar each time the connection opens. With
                ' two title rows, the bar reads 1 and then 2, one open per row.
                Dim watch As StateChangeEventHandler = Sub(s, e) If e.CurrentState = ConnectionState.Open Then progress.Add(MyProject.Forms.NORSALIX.ToolStripProgressBar1.Value)
                AddHandler SQL_Module.conn.StateChange, watch
                Try
                    f.批量存檔_bt.PerformClick()
                Finally
                    ' The handler is removed in Finally so it cannot outlive this test, even when
                    ' the save throws.
                    RemoveHandler SQL_Module.conn.StateChange, watch
                End Try
                Assert.Equal({1, 2}, progress)
                Assert.Equal("修改完成!!", Ui.Messages.Last())
                Assert.Equal({"A業務部|A1業務處|A12國外課|A111北區組|A業務經理|02", "A業務部|A1業務處|A12國外課|A121外銷組|B工程師|04"}, Titles())
                ' After the save, the bar is back at 0 and 組織指定 is cleared.
                Assert.Equal(0, MyProject.Forms.NORSALIX.ToolStripProgressBar1.Value)
                Assert.False(f.組織指定_ch.Checked)
            End Sub)
    End Sub
End Class
