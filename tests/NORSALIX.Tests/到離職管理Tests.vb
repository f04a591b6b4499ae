Imports System.Drawing
Imports System.Globalization
Imports NORSALIX.My

''' <summary>到離職管理 (arrival and resignation, CC(16)), opened from the main window: staff (only oneself
''' without CC(16)), the month's calendar joined with a person's leave, a person and a day picked, 未到/離職
''' recorded for a day, month change, resign and reinstate.</summary>
Public Class 到離職管理Tests
    ''' <summary>
    ''' Indexed by DayOfWeek, where Sunday is 0 and Saturday is 6, so 星期名(d.DayOfWeek) gives the
    ''' label the 星期 column is expected to show for d.
    ''' </summary>
    Private Shared ReadOnly 星期名 As String() = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    ' This month's first seven days (one weekend among them), their weekdays, and a day of another month.
    Private Shared ReadOnly 本週 As Date() = Enumerable.Range(0, 7).Select(Function(i) New Date(Today.Year, Today.Month, 1).AddDays(i)).ToArray()
    ''' <summary>
    ''' Any seven days in a row cover each weekday once, so 平日 always holds exactly five dates and
    ''' the indexes 平日(0) to 平日(3) used below always exist. For example, if the 1st is a Saturday,
    ''' 平日 runs from the 3rd to the 7th.
    ''' </summary>
    Private Shared ReadOnly 平日 As Date() = 本週.Where(Function(d) d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday).ToArray()
    ''' <summary>
    ''' Always the 10th of January or February, and never in the current month. In January it is
    ''' February; in any other month it is January. Leave seeded on this day must stay out of this
    ''' month's view.
    ''' </summary>
    Private Shared ReadOnly 他月 As Date = New Date(Today.Year, If(Today.Month = 1, 2, 1), 10)

    Private Shared Function 日(d As Date) As String
        ' Uses the invariant culture so the separator stays "/" whatever the machine's date
        ' settings. The grids and the 人事請假單 rows are compared against this text form.
        Return d.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Every day of d's month, as the shipped calendar 萬年曆 lists it.</summary>
    Private Shared Function 整月(d As Date) As Date()
        ' One Date per day, from the 1st to DaysInMonth. For example, a leap-year February gives
        ' 29 entries.
        Return Enumerable.Range(1, Date.DaysInMonth(d.Year, d.Month)).Select(Function(i) New Date(d.Year, d.Month, i)).ToArray()
    End Function

    ''' <summary>王小明 (A01) and 李小華 (A02) in service, 陳離職 (A09) resigned, their leave; logs in
    ''' with CC(16) at the level given and opens the screen from its main-window button (the login's messages dropped).</summary>
    Private Shared Function 開啟(Optional 級別 As String = "00") As 到離職管理
        資料()
        ' LogIn returns the main window. Clicking its button lets the screen's own handler create,
        ' parent and show the form, so MyProject.Forms.到離職管理 is then the instance on screen.
        Session.LogIn("hr", 級別, 16).到離職管理_bt.PerformClick()
        ' Drops the messages the login raised, so each test's Ui.Messages assertions count only
        ' what the screen itself says.
        Ui.Messages.Clear()
        Return MyProject.Forms.到離職管理
    End Function

    Private Shared Sub 資料()
        ' Db.Reset comes first, so every test sees only the rows seeded here plus the users the
        ' login adds.
        Db.Reset()
        Session.AddUser("A01", "x", "王小明", "05")
        Session.AddUser("A02", "x", "李小華", "05")
        ' The extra 63 marks A09 as resigned. The resign test later reads the same CC63 column as
        ' True after 人員離職.
        Session.AddUser("A09", "x", "陳離職", "05", 63)
        ' A01 has three leaves this month with the statuses 已核准, 已核准 and 未核准, plus one in 他月. A02
        ' has one leave still 申請中. B01's row belongs to an account that only the non-CC(16) login
        ' creates.
        For Each r In {({"A01", 日(平日(0)), "特休", "旅遊", "已核准"}), ({"A01", 日(平日(1)), "國定假日", "國慶", "已核准"}),
                       ({"A01", 日(平日(2)), "未到", "未報到", "未核准"}), ({"A02", 日(平日(0)), "事假", "辦證件", "申請中"}),
                       ({"A01", 日(他月), "病假", "看診", "已核准"}), ({"B01", 日(平日(0)), "病假", "感冒", "已核准"})}
            ' Each row's five strings bind by position to @p0 through @p4.
            Db.Exec("INSERT INTO 人事請假單 (員工編號, 日期, 請假類別, 事由, 是否生效) VALUES (@p0, @p1, @p2, @p3, @p4)", r)
        Next
    End Sub

    Private Shared Function 欄(g As DataGridView, 名稱 As String) As String()
        ' Reads one named column of every row as text, in the grid's current order. 點選 uses this
        ' order to turn a value into a row index.
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(名稱).Value.ToString()).ToArray()
    End Function

    ''' <summary>The month view's days that carry a leave kind, as "date kind".</summary>
    Private Shared Function 假(f As 到離職管理) As String()
        ' Days with empty 請假類別 text are dropped. What remains stays in grid order, so an expected
        ' array also checks the order of the leave days.
        Return f.月清單_DGV.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("請假類別").Value.ToString() <> "").
            Select(Function(r) CStr(r.Cells("日期").Value) & " " & CStr(r.Cells("請假類別").Value)).ToArray()
    End Function

    ''' <summary>A person's click on a grid row: the grid's own CellClick.</summary>
    Private Shared Sub 點選(g As DataGridView, 名稱 As String, 值 As String)
        ' The index is the row's position in the grid as it is now filled. The value must
        ' therefore be listed before the click; the Assert fails the test otherwise.
        Dim 列 = Array.IndexOf(欄(g, 名稱), 值)
        Assert.True(列 >= 0, 值 & " not listed")
        ' Raises the grid's protected OnCellClick for column 0 of that row. This goes through the
        ' same handler a mouse click reaches, not through CurrentCell.
        Ui.Raise(g, "OnCellClick", New DataGridViewCellEventArgs(0, 列))
    End Sub

    Private Shared Function 請假單(員工編號 As String) As String()
        ' Each row joins its four columns with single spaces, in date order. For example, A02's
        ' seeded row reads as its date followed by "事假 辦證件 申請中".
        Return Db.Query("SELECT 日期, 請假類別, 事由, 是否生效 FROM 人事請假單 WHERE 員工編號 = @p0 ORDER BY 日期", 員工編號).Rows.Cast(Of DataRow).
            Select(Function(r) String.Join(" ", r.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub 開啟_年份月份與人員_沒有CC16只看自己()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   Assert.Same(MyProject.Forms.NORSALIX, f.MdiParent)
                   ' The year list is a fixed twelve entries, 2019 through 2030, whatever today
                   ' is.
                   Assert.Equal(Enumerable.Range(2019, 12).Select(Function(y) CStr(y)), f.年份_cb.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                   ' The defaults are the current year, the two-digit month and 未到 as the leave
                   ' kind.
                   Assert.Equal({CStr(Today.Year), Today.ToString("MM"), "未到"}, {f.年份_cb.Text, f.月份_cb.Text, f.請假類別_cb.Text})
                   ' At level 00 the staff list includes the resigned A09.
                   Assert.Equal({"A01", "A02", "A09"}, 欄(f.人員_dgv, "帳號"))
                   Assert.True(f.人員_dgv.Enabled)
                   ' No one picked yet: the month's days without leave.
                   Assert.Equal(整月(Today).Select(AddressOf 日), 欄(f.月清單_DGV, "日期"))
                   Assert.Empty(假(f))
               End Sub)
        ' A second session, in which the logged-in account has no CC(16).
        Ui.Run(Sub()
                   資料()
                   ' The main window offers the screen only with CC(16); opened here as its handler opens it.
                   Dim main = Session.LogIn("B01", "05")
                   ' Without CC(16) the main-window button is disabled, so the form is parented
                   ' and shown by hand, as its handler does.
                   Assert.False(main.到離職管理_bt.Enabled)
                   Dim f = MyProject.Forms.到離職管理
                   f.MdiParent = main
                   f.Show()
                   Assert.Equal({"A01", "A02", "B01"}, 欄(f.人員_dgv, "帳號"))
                   ' Without CC(16) the list is disabled, and the applicant fields hold the
                   ' logged-in account itself.
                   Assert.False(f.人員_dgv.Enabled)
                   Assert.Equal({"測試員B01", "B01"}, {f.申請人_tb.Text, f.員工編號_tb.Text})
                   ' The account's own leave shows at once, before any click on the staff list.
                   Assert.Equal({日(平日(0)) & " 病假"}, 假(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub 月份畫面_日曆接請假_週末與國定假日粉紅_請假淡黃()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f.人員_dgv, "帳號", "A01")
                   Assert.Equal(整月(Today).Select(AddressOf 日), 欄(f.月清單_DGV, "日期"))
                   ' The 星期 column must follow each date's own weekday, wherever the month starts.
                   Assert.Equal(整月(Today).Select(Function(d) 星期名(d.DayOfWeek)), 欄(f.月清單_DGV, "星期"))
                   ' Only A01's leave in this month appears. The 他月 row is filtered out by month.
                   Assert.Equal({日(平日(0)) & " 特休", 日(平日(1)) & " 國定假日", 日(平日(2)) & " 未到"}, 假(f))
                   ' Weekends and the 國定假日 day are LightPink. Days with any other leave kind, here
                   ' 特休 and 未到, are LightYellow. Every other row keeps Color.Empty, meaning no
                   ' back colour is set.
                   Dim 應 = 整月(Today).Select(Function(d) If(d.DayOfWeek = DayOfWeek.Saturday OrElse d.DayOfWeek = DayOfWeek.Sunday OrElse d = 平日(1), Color.LightPink,
                                                   If(d = 平日(0) OrElse d = 平日(2), Color.LightYellow, Color.Empty)))
                   Assert.Equal(應, f.月清單_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.DefaultCellStyle.BackColor))
               End Sub)
    End Sub

    <Fact>
    Public Sub 點選人員與日期_帶入欄位()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f.人員_dgv, "帳號", "A01")
                   點選(f.人員_dgv, "帳號", "A02")
                   ' Picking a second person replaces the name, the number and the month's leave,
                   ' with nothing left over from A01.
                   Assert.Equal({"李小華", "A02"}, {f.申請人_tb.Text, f.員工編號_tb.Text})
                   Assert.Equal({日(平日(0)) & " 事假"}, 假(f))
                   點選(f.月清單_DGV, "日期", 日(平日(0)))
                   ' Clicking a day that has leave fills both the date and that leave's reason.
                   Assert.Equal({日(平日(0)), "辦證件"}, {f.特假日期_tb.Text, f.事由_tb.Text})
                   點選(f.月清單_DGV, "日期", 日(平日(3)))
                   ' Clicking a day without leave still sets the date but empties the reason box.
                   Assert.Equal({日(平日(3)), ""}, {f.特假日期_tb.Text, f.事由_tb.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub 申請_記錄未到與離職_同日再存取代()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f.人員_dgv, "帳號", "A02")
                   點選(f.月清單_DGV, "日期", 日(平日(1)))
                   ' The leave kind stays at its default, 未到.
                   f.事由_tb.Text = "未報到"
                   f.申請_bt.PerformClick()
                   點選(f.月清單_DGV, "日期", 日(平日(2)))
                   ' Index 1 of the leave kinds is 離職, as the asserts below expect.
                   f.請假類別_cb.SelectedIndex = 1
                   f.事由_tb.Text = "自請離職"
                   f.申請_bt.PerformClick()
                   ' Both new days show at once beside the seeded 事假, without reopening the
                   ' screen.
                   Assert.Equal({日(平日(0)) & " 事假", 日(平日(1)) & " 未到", 日(平日(2)) & " 離職"}, 假(f))
                   點選(f.月清單_DGV, "日期", 日(平日(1)))
                   f.事由_tb.Text = "未報到，已聯絡"
                   ' Saving on 平日(1) again replaces that day's row instead of adding one. The kind
                   ' is taken from the combo, which still says 離職, so the row changes from 未到 to
                   ' 離職.
                   f.申請_bt.PerformClick()
                   ' One 儲存完成 for each of the three saves.
                   Assert.Equal({"儲存完成", "儲存完成", "儲存完成"}, Ui.Messages)
                   ' Saved rows are 申請中, and A02 ends with exactly one row per day.
                   Assert.Equal({日(平日(0)) & " 事假 辦證件 申請中", 日(平日(1)) & " 離職 未報到，已聯絡 申請中", 日(平日(2)) & " 離職 自請離職 申請中"}, 請假單("A02"))
               End Sub)
    End Sub

    <Fact>
    Public Sub 申請_沒有日期或已簽核的日子被拒()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f.人員_dgv, "帳號", "A01")
                   Dim 原有 = 請假單("A01")
                   ' No day has been clicked yet, so the date is empty and the save is refused.
                   f.申請_bt.PerformClick()
                   點選(f.月清單_DGV, "日期", 日(平日(0)))
                   ' 平日(0) is 已核准.
                   f.申請_bt.PerformClick()
                   點選(f.月清單_DGV, "日期", 日(平日(2)))
                   ' 平日(2) is 未核准. It is refused just like an approved day, so only other statuses
                   ' can be overwritten.
                   f.申請_bt.PerformClick()
                   Assert.Equal({"日期不能為空白", "已簽核的資料不能再做修改", "已簽核的資料不能再做修改"}, Ui.Messages)
                   ' Neither refusal touched A01's rows.
                   Assert.Equal(原有, 請假單("A01"))
               End Sub)
    End Sub

    <Fact>
    Public Sub 申請_換人員後不沿用前一人選的日子()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f.人員_dgv, "帳號", "A02")
                   點選(f.月清單_DGV, "日期", 日(平日(0)))
                   Dim 原有 = 請假單("A01")
                   點選(f.人員_dgv, "帳號", "A01")
                   f.申請_bt.PerformClick()
                   ' The save is refused for lack of a date, and A01's rows stay as they were.
                   Assert.Equal({"日期不能為空白"}, Ui.Messages)
                   Assert.Equal(原有, 請假單("A01"))
               End Sub)
    End Sub

    <Fact>
    Public Sub 撇號的帳號與名字_申請與離職()
        Ui.Run(Sub()
                   資料()
                   ' An apostrophe in both the account and the name. The save and the resign must
                   ' still address this one account.
                   Session.AddUser("o'neil", "x", "O'Neil", "05")
                   ' Logs in after adding the user, so the staff list is loaded with o'neil in it.
                   Session.LogIn("hr", "00", 16).到離職管理_bt.PerformClick()
                   Dim f = MyProject.Forms.到離職管理
                   點選(f.人員_dgv, "帳號", "o'neil")
                   點選(f.月清單_DGV, "日期", 日(平日(0)))
                   f.事由_tb.Text = "O'Neil 未報到"
                   f.申請_bt.PerformClick()
                   Assert.Equal({日(平日(0)) & " 未到"}, 假(f))
                   Assert.Equal({日(平日(0)) & " 未到 O'Neil 未報到 申請中"}, 請假單("o'neil"))
                   f.人員離職_bt.PerformClick()
                   ' The SQL literal doubles the apostrophe to read this account's CC63.
                   Assert.Equal(True, Db.Scalar("SELECT CC63 FROM 使用者權限管理表 WHERE 帳號 = N'o''neil'"))
                   ' The last two messages are the save and the resign.
                   Assert.Equal({"儲存完成", "儲存完成"}, Ui.Messages.Skip(Ui.Messages.Count - 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub 換月份_列出該月日曆與請假()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選(f.人員_dgv, "帳號", "A01")
                   ' The month items are taken to run January to December, so index Month - 1
                   ' selects 他月's month.
                   f.月份_cb.SelectedIndex = 他月.Month - 1
                   Assert.Equal(整月(他月).Select(AddressOf 日), 欄(f.月清單_DGV, "日期"))
                   ' A01's only leave in 他月 is the 病假.
                   Assert.Equal({日(他月) & " 病假"}, 假(f))
                   ' Changing the month leaves the staff list as it was.
                   Assert.Equal({"A01", "A02", "A09"}, 欄(f.人員_dgv, "帳號"))
               End Sub)
    End Sub

    <Fact>
    Public Sub 人員離職與復職()
        Ui.Run(Sub()
                   ' Level 05 still has CC(16). At this level the list below shows the hr account
                   ' and omits resigned staff.
                   Dim f = 開啟("05")
                   f.人員離職_bt.PerformClick()
                   ' Resigning with no one picked only warns.
                   Assert.Equal({"沒有選擇人員!!"}, Ui.Messages)
                   點選(f.人員_dgv, "帳號", "A02")
                   f.人員離職_bt.PerformClick()
                   ' A02 drops out of the list once resigned, and its CC63 turns True.
                   Assert.Equal({"A01", "hr"}, 欄(f.人員_dgv, "帳號"))
                   Assert.Equal(True, Db.Scalar("SELECT CC63 FROM 使用者權限管理表 WHERE 帳號 = N'A02'"))
                   ' No new click is needed: A02 is still the picked person, so reinstating acts
                   ' on it.
                   f.人員復職_bt.PerformClick()
                   Assert.Equal({"A01", "A02", "hr"}, 欄(f.人員_dgv, "帳號"))
                   ' Reinstating sets CC63 back to False, and A02 returns to the list.
                   Assert.Equal(False, Db.Scalar("SELECT CC63 FROM 使用者權限管理表 WHERE 帳號 = N'A02'"))
                   ' One warning, then one 儲存完成 for each change.
                   Assert.Equal({"沒有選擇人員!!", "儲存完成", "儲存完成"}, Ui.Messages)
               End Sub)
    End Sub
End Class
