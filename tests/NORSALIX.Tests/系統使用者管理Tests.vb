Imports System.Drawing
Imports NORSALIX.My

''' <summary>系統使用者管理: opened from the main window's button, driven through its own controls.</summary>
Public Class 系統使用者管理Tests
    ''' <summary>
    ''' The four organisation levels chain by code prefix (A, A1, A11, A111). The later asserts
    ''' expect 部門1_cb and 職稱1_cb to show only the text before the space or slash of these values.
    ''' </summary>
    Private Const 業務部 = "A.業務部 Sales", 業務處 = "A1.業務一處 S1", 北區課 = "A11.北區課 North", 一組 = "A111.一組 G1"
    Private Const 經理 = "業務經理/Sales Manager", 業務員 = "業務員/Sales", 技術員 = "技術員/Technician"

    ''' <summary>Two departments, three titles with their defaults, four users (one resigned); logs in
    ''' with the given level and opens the screen from its main-window button.</summary>
    Private Shared Function 開啟(Optional 級別 As String = "00") As 系統使用者管理
        Db.Reset()
        ' The department combos are expected to list these two in this order, after a blank entry.
        Db.Exec("INSERT INTO HX部門清單 (部門) VALUES (@p0)", 業務部)
        Db.Exec("INSERT INTO HX部門清單 (部門) VALUES (@p0)", "B.工程部 Eng")
        ' Each array is one title row: department, division, section, group, title and level. The
        ' two sales titles share one chain, so choosing A1 later lists both of them.
        For Each t In {New String() {業務部, 業務處, 北區課, 一組, 經理, "02"},
                       New String() {業務部, 業務處, 北區課, 一組, 業務員, "05"},
                       New String() {"B.工程部 Eng", "B1.工務處 W", "B11.施工課 C", "B111.施工組 G", 技術員, "06"}}
            ' The six-element array binds in order to @p0 through @p5.
            Db.Exec("INSERT INTO HX職稱清單 (部, 處, 課, 組, 職稱, 級別) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", t)
        Next
        ' Each title's default permission set (manager 15, 19, 51; sales 19, 42, 63; technician
        ' 71) is what the later tests expect once a title is picked or defaults are applied. The
        ' sales default's CC63 never shows up in those asserts.
        Db.Exec("INSERT INTO 系統權限預設表 (職稱, CC15, CC19, CC51) VALUES (@p0, 1, 1, 1)", 經理)
        Db.Exec("INSERT INTO 系統權限預設表 (職稱, CC19, CC42, CC63) VALUES (@p0, 1, 1, 1)", 業務員)
        Db.Exec("INSERT INTO 系統權限預設表 (職稱, CC71) VALUES (@p0, 1)", 技術員)
        使用者("mgr", "王經理", 經理, "02", 業務部, 5)
        使用者("sales", "李業務", 業務員, "05", 業務部, 19)
        使用者("tech", "張技術", 技術員, "06", "B.工程部 Eng")
        使用者("gone", "陳離職", 業務員, "05", 業務部, 63)
        ' Logs in with the chosen level and clicks the main window's button, so the form is opened
        ' the way a user would open it.
        Session.LogIn("admin", 級別, 2).系統使用者管理_bt.PerformClick()
        Dim f = MyProject.Forms.系統使用者管理
        ' Returns only once 清單1_dgv has rows, so every test can read the grids right away.
        Ui.WaitUntil(Function() f.清單1_dgv.Rows.Count > 0)
        Return f
    End Function

    Private Shared Sub 使用者(帳號 As String, 姓名 As String, 職稱 As String, 級別 As String, 部門 As String, ParamArray 權限() As Integer)
        ' The ParamArray numbers pass straight through. Title and department are set afterwards by
        ' the UPDATE because they are not part of AddUser's arguments.
        Session.AddUser(帳號, "pw-" & 帳號, 姓名, 級別, 權限)
        Db.Exec("UPDATE 使用者權限管理表 SET 職稱 = @p0, 部門 = @p1 WHERE 帳號 = @p2", 職稱, 部門, 帳號)
    End Sub

    Private Shared Function 帳號們(f As 系統使用者管理) As String()
        ' Reads accounts from 清單_dgv in display order. The tests rely on this order matching
        ' 清單1_dgv.
        Return f.清單_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("帳號").Value)).ToArray()
    End Function

    Private Shared Function 項目(c As ComboBox) As String()
        Return c.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

    Private Shared Function 列(f As 系統使用者管理, 帳號 As String) As Integer
        ' Gives -1 when the account is not listed.
        Return Array.IndexOf(帳號們(f), 帳號)
    End Function

    ''' <summary>Clicks a user's row in the list, as the mouse does.</summary>
    Private Shared Sub 點選(f As 系統使用者管理, 帳號 As String)
        ' Takes the row index from 清單_dgv but raises the click on 清單1_dgv, so it depends on both
        ' grids holding the same rows in the same order.
        Ui.Raise(f.清單1_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, 列(f, 帳號)))
    End Sub

    ''' <summary>Clicks a check box (CheckBox has no PerformClick): it toggles, then Click runs.</summary>
    Private Shared Sub 點(c As Control)
        Ui.Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function 勾選(f As 系統使用者管理) As Integer()
        ' Returns the checked box numbers in ascending order. If any number up to 權限數量 has no
        ' CheckBox of that name, the (0) index throws.
        Return Enumerable.Range(1, 權限數量).Where(Function(i) CType(f.Controls.Find("CheckBox" & i, True)(0), CheckBox).Checked).ToArray()
    End Function

    Private Shared Function 使用者列(帳號 As String) As DataRow
        ' Gives Nothing for a missing account and throws if the account appears twice.
        Return Db.Query("SELECT * FROM 使用者權限管理表 WHERE 帳號 = @p0", 帳號).Rows.Cast(Of DataRow).SingleOrDefault()
    End Function

    <Fact>
    Public Sub 開啟_下拉清單與在職人員依級別著色()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   Assert.True(f.Visible)
                   Assert.Same(MyProject.Forms.NORSALIX, f.MdiParent)
                   ' The full-name combo keeps the whole text, and its short twin below keeps the
                   ' part before the space.
                   Assert.Equal({"", 業務部, "B.工程部 Eng"}, 項目(f.部門_cb))
                   Assert.Equal({"", "A.業務部", "B.工程部"}, 項目(f.部門1_cb))
                   Assert.Equal({經理, 業務員, 技術員}, 項目(f.職稱_cb))
                   Assert.Equal({"業務經理", "業務員", "技術員"}, 項目(f.職稱1_cb))
                   Assert.Equal({"02", "05", "06"}, 項目(f.級別_cb))
                   ' "gone" is left out because it carries CC63, while admin, which was added by
                   ' the login, is listed first.
                   Assert.Equal({"admin", "mgr", "sales", "tech"}, 帳號們(f))
                   Assert.Equal("**********", f.清單_dgv.Rows(1).Cells("密碼").Value)
                   Assert.Equal("業務經理", f.清單1_dgv.Rows(1).Cells("職稱").Value)
                   Assert.Equal("A.業務部", f.清單1_dgv.Rows(1).Cells("部門").Value)
                   ' Row 1 is mgr at level 02, shown green. Row 2 is sales at level 05, shown
                   ' blue.
                   Assert.Equal(Color.LightGreen, f.清單1_dgv.Rows(1).DefaultCellStyle.BackColor)
                   Assert.Equal(Color.LightBlue, f.清單1_dgv.Rows(2).DefaultCellStyle.BackColor)
                   Assert.True(f.清單1_dgv.Columns("CC63").Visible)
                   Assert.Equal("系統使用者管理", f.CheckBox2.Text)
                   Assert.Equal("公函", f.CheckBox81.Text)
                   Assert.Equal("CC63", f.CheckBox63.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub 間距_列高隨勾選改變()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點(f.大間距1_ch)
                   ' The three spacing boxes act as one choice: checking "large" clears the other
                   ' two.
                   Assert.Equal({False, False, True}, {f.小間距1_ch.Checked, f.中間距1_ch.Checked, f.大間距1_ch.Checked})
                   ' Row height follows the spacing: 75 for large and 45 for medium. The row count
                   ' stays at 4, so only the height changes.
                   Assert.Equal(75, f.清單1_dgv.Rows(1).Height)
                   點(f.中間距1_ch)
                   Assert.Equal(45, f.清單1_dgv.Rows(1).Height)
                   Assert.Equal(4, f.清單1_dgv.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub 工人_只列出06級以上()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點(f.工人_ch)
                   ' Only tech, at level 06, passes the filter. Clicking a second time brings back
                   ' the full list.
                   Assert.Equal({"tech"}, 帳號們(f))
                   點(f.工人_ch)
                   Assert.Equal({"admin", "mgr", "sales", "tech"}, 帳號們(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub 查詢_關鍵字篩選後清空()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   Ui.Answer("業務")
                   f.查詢_bt.PerformClick()
                   ' The keyword "業務" matches the two sales-department users. "gone" stays out
                   ' even though it matches, because it is resigned.
                   Assert.Equal({"mgr", "sales"}, 帳號們(f))
                   Assert.Equal("", PA)
               End Sub)
    End Sub

    <Fact>
    Public Sub 點選使用者_帶入欄位權限與職稱預設權限()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f, "sales")
                   ' The password shows masked, and the combos take the user's stored title,
                   ' level, department and the division from that title's row.
                   Assert.Equal({"李業務", "sales", "**********"}, {f.姓名_tb.Text, f.帳號_tb.Text, f.密碼_tb.Text})
                   Assert.Equal({業務員, "05", 業務部, 業務處}, {f.職稱_cb.Text, f.級別_cb.Text, f.部門_cb.Text, f.處別_cb.Text})
                   ' The check boxes show only the user's own permissions: 19, not the title
                   ' default 42. The defaults appear separately in 預設權限_dgv.
                   Assert.Equal({19}, 勾選(f))
                   Assert.Equal(True, f.預設權限_dgv.Rows(0).Cells("CC42").Value)
                   點選(f, "mgr")
                   Assert.Equal({5}, 勾選(f))
                   Assert.Equal(True, f.預設權限_dgv.Rows(0).Cells("CC51").Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub 組織_上層決定下層清單與職稱()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   ' Choosing the short department name sets the full-name combo. That narrows the
                   ' division list and the titles to that department's rows.
                   f.部門1_cb.SelectedIndex = 2
                   Assert.Equal("B.工程部 Eng", f.部門_cb.Text)
                   Assert.Equal({"", "B1.工務處 W"}, 項目(f.處別_cb))
                   Assert.Equal({技術員}, 項目(f.職稱_cb))
                   f.處別_cb.SelectedIndex = 1
                   Assert.Equal("B1.工務處", f.處別1_cb.Text)
                   Assert.Equal({"", "B11.施工課 C"}, 項目(f.課別_cb))
                   f.課別_cb.SelectedIndex = 1
                   Assert.Equal({"", "B111.施工組 G"}, 項目(f.組別_cb))
                   ' Going back to the sales department and division A1 lists both titles on that
                   ' chain.
                   f.部門_cb.SelectedIndex = 1
                   f.處別_cb.SelectedIndex = 1
                   Assert.Equal({經理, 業務員}, 項目(f.職稱_cb))
               End Sub)
    End Sub

    <Fact>
    Public Sub 指定預設權限_套用職稱預設但不動離職()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f, "sales")
                   f.指定預設權限_bt.PerformClick()
                   ' Sales already has 19, so applying the defaults adds 42 but not the default's
                   ' CC63.
                   Assert.Equal({19, 42}, 勾選(f))
                   點選(f, "tech")
                   f.CheckBox63.Checked = True
                   f.指定預設權限_bt.PerformClick()
                   ' For tech, 63 is checked by hand. Applying defaults adds 71 and leaves 63 as
                   ' it was, so CC63 is neither set nor cleared by defaults.
                   Assert.Equal({63, 71}, 勾選(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub 新增_存入欄位權限與兩個月後的密碼日期()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   f.新增_bt.PerformClick()
                   Assert.True(f.確認新增_bt.Enabled)
                   f.姓名_tb.Text = "趙新人"
                   f.帳號_tb.Text = "new"
                   f.密碼_tb.Text = "pw-new"
                   f.NAS帳號_tb.Text = "nas-new"
                   ' Picking the manager title checks its defaults (15, 19, 51). Switching the
                   ' title through 職稱1_cb replaces them with 19 and 42 rather than adding to them.
                   f.職稱_cb.SelectedIndex = 0
                   Assert.Equal({15, 19, 51}, 勾選(f))
                   f.職稱1_cb.SelectedIndex = 1
                   Assert.Equal({19, 42}, 勾選(f))
                   Ui.Answer(MsgBoxResult.No)
                   f.確認新增_bt.PerformClick()
                   Dim r = 使用者列("new")
                   ' The stored password date is today plus two months in yyyy/MM/dd form. Title,
                   ' level and department come from the title picked last.
                   Assert.Equal({"趙新人", "pw-new", Format(Today.AddMonths(2), "yyyy/MM/dd"), 業務員, "05", 業務部, "nas-new"},
                                {r("姓名"), r("密碼"), r("密碼日期"), r("職稱"), r("級別"), r("部門"), r("NAS帳號")})
                   Assert.Equal({True, True, False}, {r("CC19"), r("CC42"), r("CC63")})
                   Assert.Contains("new", 帳號們(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub 新增_00到04級只能由00級新增()
        Ui.Run(Sub()
                   ' A level-03 login picking the level-02 manager title is refused at 新增, and
                   ' 確認新增_bt stays disabled.
                   Dim f = 開啟("03")
                   f.職稱1_cb.SelectedIndex = 0
                   f.新增_bt.PerformClick()
                   Assert.Contains("00~04級人員的帳號新增請找系統管理員!!", Ui.Messages)
                   Assert.False(f.確認新增_bt.Enabled)
                   f.職稱1_cb.SelectedIndex = 1
                   f.新增_bt.PerformClick()
                   f.姓名_tb.Text = "趙新人"
                   f.帳號_tb.Text = "new"
                   f.密碼_tb.Text = "pw-new"
                   ' The title is switched back to the manager after 新增 was allowed, so 確認新增 must
                   ' check the level again. It shows the message once and saves nothing.
                   f.職稱1_cb.SelectedIndex = 0
                   Ui.Messages.Clear()
                   f.確認新增_bt.PerformClick()
                   Assert.Equal({"00~04級人員的帳號新增請找系統管理員!!"}, Ui.Messages)
                   Assert.Null(使用者列("new"))
               End Sub)
    End Sub

    <Fact>
    Public Sub 修改_存入欄位與權限_隱藏的密碼不變()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f, "sales")
                   f.修改1_bt.PerformClick()
                   f.NAS帳號_tb.Text = "nas-sales"
                   f.CheckBox5.Checked = True
                   Ui.Answer(MsgBoxResult.No)
                   ' The masked password is not written back: "pw-sales" survives. CC05 is saved,
                   ' and defaults are not applied, so CC42 stays false.
                   f.修改_bt.PerformClick()
                   Dim r = 使用者列("sales")
                   Assert.Equal({"nas-sales", "pw-sales", 業務員}, {r("NAS帳號"), r("密碼"), r("職稱")})
                   Assert.Equal({True, True, False}, {r("CC05"), r("CC19"), r("CC42")})
                   Assert.False(f.修改_bt.Enabled)
                   ' Only the selected user's row changes.
                   Assert.Equal(DBNull.Value, 使用者列("mgr")("NAS帳號"))
               End Sub)
    End Sub

    <Fact>
    Public Sub 刪除_離職或刪除_不帶走前一次修改的密碼()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   ' With passwords shown, 密碼_tb holds real text, so mgr's edited password
                   ' "new-mgr" is saved.
                   f.顯示密碼_bt.PerformClick()
                   點選(f, "mgr")
                   f.修改1_bt.PerformClick()
                   f.密碼_tb.Text = "new-mgr"
                   Ui.Answer(MsgBoxResult.No)
                   f.修改_bt.PerformClick()
                   Assert.Equal("new-mgr", 使用者列("mgr")("密碼"))
                   點選(f, "sales")
                   Ui.Answer(MsgBoxResult.Yes)
                   ' Answering Yes marks sales as resigned (CC63) and removes it from the list.
                   ' Its password stays "pw-sales", so the "new-mgr" left in the textbox must not
                   ' be written to another user.
                   f.刪除_bt.PerformClick()
                   Assert.Contains("人員狀態已經改成離職!!", Ui.Messages)
                   Assert.Equal({True, "pw-sales"}, {使用者列("sales")("CC63"), 使用者列("sales")("密碼")})
                   Assert.Equal({"admin", "mgr", "tech"}, 帳號們(f))
                   點選(f, "tech")
                   Ui.Answer(MsgBoxResult.No)
                   ' Answering No deletes the row outright.
                   f.刪除_bt.PerformClick()
                   Assert.Null(使用者列("tech"))
                   Assert.Equal({"admin", "mgr"}, 帳號們(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub 密碼_顯示與隱藏()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f, "mgr")
                   f.顯示密碼_bt.PerformClick()
                   Assert.Equal("pw-mgr", f.密碼_tb.Text)
                   點選(f, "sales")
                   ' Once shown, passwords stay shown when another user is clicked. Hiding
                   ' restores the mask and swaps which button is enabled.
                   Assert.Equal("pw-sales", f.密碼_tb.Text)
                   f.隱藏密碼_bt.PerformClick()
                   Assert.Equal("**********", f.密碼_tb.Text)
                   Assert.Equal({True, False}, {f.顯示密碼_bt.Enabled, f.隱藏密碼_bt.Enabled})
               End Sub)
    End Sub

    ''' <summary>The card code is 8 characters fixed per click (two random digits, today's year and
    ''' month) and a random number 1–99, mostly 51–99; the password takes its first 9 characters and one
    ''' digit. With every code ending in 5–9 or 50–99 taken (by resigned users), only a free one ending
    ''' in 1–4 or 10–49 may come out.</summary>
    <Fact>
    Public Sub 自動生成_避開已用的卡號()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   ' Maps a digit character to the letter at that index of the string, so '1'
                   ' gives 'A'.
                   Dim 字 = Function(d As Char) "JABCDEFGHI"(Val(d))
                   ' Adding 9 keeps the month two digits (10 to 21).
                   Dim 年 = CStr(Today.Year), 月 = CStr(Today.Month + 9)
                   ' j runs 10 to 98, giving 89 prefixes. Each interleaves letters and digits from
                   ' the year, j and month+9 into 8 characters.
                   Dim 前綴 = Enumerable.Range(10, 89).Select(
                       Function(j) 字(年(0)) & 年(2) & 字(CStr(j)(0)) & 月(0) & 字(CStr(j)(1)) & 年(3) & 字(年(1)) & 月(1)).ToList()
                   ' These are the taken suffixes 5 to 9 and 50 to 99, 55 in all.
                   Dim 已用 = Enumerable.Range(5, 5).Concat(Enumerable.Range(50, 50)).ToList()
                   For Each p In 前綴
                       ' One insert per prefix adds 55 resigned rows whose account and card number
                       ' are prefix plus suffix, 4,895 rows in all.
                       Db.Exec("INSERT INTO 使用者權限管理表 (帳號, ID卡號, CC63) VALUES " &
                               String.Join(", ", 已用.Select(Function(n) "(N'" & p & n & "', N'" & p & n & "', 1)")))
                   Next
                   f.新增_bt.PerformClick()
                   f.自動生成_bt.PerformClick()
                   Dim 密碼 = f.密碼_tb.Text
                   Assert.Equal(10, 密碼.Length)
                   Assert.Contains(密碼.Substring(0, 8), 前綴)
                   ' The 9th character must be 1 to 4, because only suffixes 1 to 4 and 10 to 49
                   ' are still free.
                   Assert.True("1234".Contains(密碼(8)), 密碼)
               End Sub)
    End Sub
End Class
