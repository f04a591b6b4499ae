Imports System.IO
Imports NORSALIX.My

''' <summary>報修單 (repair orders), opened from the main window's 報修單 button: the list of
''' unrepaired or repaired tickets, picking one, the address → house number → tenant drop-downs, new,
''' save, delete (Yes and a typed YES), mark repaired and the print through the Excel stand-in.</summary>
Public Class 報修單Tests
    ''' <summary>Two sites with tenants still renting (承租狀態 S) and one whose tenant has left; two open
    ''' tickets and two repaired ones; logs in and opens 報修單 from its main-window button.</summary>
    Private Shared Function Open() As 報修單
        ' Every test starts from the same rows seeded below.
        Db.Reset()
        ' Three sites, keyed by 單據編號, with their nearby addresses.
        For Each t In {({"A001", "桃園市中壢區中正路"}), ({"A002", "新竹市東區光復路"}), ({"A003", "臺中市西屯區文心路"})}
            Db.Exec("INSERT INTO 案件摘要總表 (單據編號, 鄰近地址) VALUES (@p0, @p1)", t(0), t(1))
        Next
        ' A001 has three units, one of them (C棟) with an empty door number. A002 and A003 have one
        ' unit each.
        For Each t In {({"A001", "B1", "A棟", "100號"}), ({"A001", "B2", "B棟", "102號"}), ({"A001", "B3", "C棟", ""}),
                       ({"A002", "B4", "D棟", "5號"}), ({"A003", "B5", "E棟", "8號"})}
            Db.Exec("INSERT INTO 案件摘要_建坪 (單據編號, 流水號, 建坪編號, 門牌) VALUES (@p0, @p1, @p2, @p3)", t(0), t(1), t(2), t(3))
        Next
        ' The last field is 承租狀態. C5 is E, so A003 has no tenant still renting.
        For Each t In {({"C1", "全家便利商店", "A001", "B1", "S"}), ({"C2", "統一超商", "A001", "B2", "S"}), ({"C3", "屈臣氏", "A001", "B3", "S"}),
                       ({"C4", "寶雅", "A002", "B4", "S"}), ({"C5", "康是美", "A003", "B5", "E"})}
            Db.Exec("INSERT INTO 客戶資料表 (流水號, 客戶名稱) VALUES (@p0, @p1)", t(0), t(1))
            ' Tenants are linked by 流水號 to a site and a unit. The drop-downs show them as
            ' name-unit, such as 全家便利商店-A棟.
            Db.Exec("INSERT INTO 案件摘要_承租 (承租客, 單據編號, 建坪編號, 承租狀態) VALUES (@p0, @p1, @p2, @p3)", t(0), t(2), t(3), t(4))
        Next
        ' A single space stands for a blank date. 006 and 007 are unrepaired; 007 is nearly empty.
        ' The other two are repaired.
        For Each t In {({"GN-20240105-006", "2024/1/5", "王大明", "2024/1/6", "0912-345678", "林小姐", "全家便利商店-A棟", "A棟", "桃園市中壢區中正路", "鐵捲門卡住", " ", "", "", "未維修", "100號"}),
                       ({"GN-20240105-007", "2024/1/5", "", " ", "", "", "", "", "", "", " ", "", "", "未維修", ""}),
                       ({"GN-20231201-001", "2023/12/1", "陳志強", "2023/12/1", "03-5678901", "張先生", "寶雅-D棟", "D棟", "新竹市東區光復路", "漏水", "2023/12/3", "更換屋頂浪板", "李師傅", "已維修", "5號"}),
                       ({"GN-20231220-003", "2023/12/20", "黃美玲", "2023/12/20", "", "", "", "", "", "停電", "2023/12/21", "更換斷路器", "李師傅", "已維修", ""})}
            ' Casting to Object() lets the fifteen values bind by position to @p0 through @p14.
            Db.Exec("INSERT INTO 報修單 (報修單號, 申請日期, 報修人, 報修日期, 連絡電話, 接洽人員, 承租客, 案場, 鄰近地址, 原因, 維修日期, 維修狀況, 維修人員, 單據狀態, 門牌) " &
                    "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14)", t.Cast(Of Object)().ToArray())
        Next
        ' Logs in at level 05 with CC(8) and opens the screen through its main-window button.
        Session.LogIn("u1", "05", 8).報修單_bt.PerformClick()
        ' Drops the login's messages so each test counts only the screen's own.
        Ui.Messages.Clear()
        Return MyProject.Forms.報修單
    End Function

    Private Shared Function Listed(f As 報修單) As String()
        ' Ticket numbers in the grid's current order.
        Return f.清單_dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("報修單號").Value.ToString()).ToArray()
    End Function

    ''' <summary>A drop-down's items in a fixed order (the look-ups have no ORDER BY).</summary>
    Private Shared Function Items(cb As ComboBox) As String()
        ' Sorting both sides makes the comparison independent of the query's row order.
        Return Sorted(cb.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray())
    End Function

    Private Shared Function Sorted(ParamArray s() As String) As String()
        ' Ordinal order keeps duplicates, so the number of "" entries is also checked.
        Return s.OrderBy(Function(x) x, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>A person's click on the ticket's row: the grid's own CellClick.</summary>
    Private Shared Sub Pick(f As 報修單, no As String)
        ' The index is the row's position in the grid as currently listed.
        Dim row = Array.IndexOf(Listed(f), no)
        Assert.True(row >= 0, no & " not listed")
        ' Goes through the grid's own CellClick handler, as a mouse click would.
        Ui.Raise(f.清單_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    Private Shared Function Row(no As String) As DataRow
        ' Reads the stored row, not the form, so these asserts check what was written.
        Return Db.Query("SELECT * FROM 報修單 WHERE 報修單號 = @p0", no).Rows(0)
    End Function

    <Fact>
    Public Sub OpensOnUnrepairedTickets_WithTheAddressesOfSitesStillRented()
        Ui.Run(
            Sub()
                Dim f = Open()
                Assert.True(f.Visible)
                ' Only 未維修 tickets are listed at first.
                Assert.Equal({"GN-20240105-006", "GN-20240105-007"}, Listed(f))
                ' Some columns are hidden. Distinct yields True before False, so the grid's first
                ' column is visible.
                Assert.Equal({True, False}, f.清單_dgv.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.Visible).Distinct().ToArray())
                Assert.True(f.清單_dgv.Columns("報修單號").Visible)
                ' Only sites with a tenant still renting are offered, plus an empty choice. A003,
                ' whose tenant left, is absent.
                Assert.Equal(Sorted("", "桃園市中壢區中正路", "新竹市東區光復路"), Items(f.鄰近地址_cb))
                ' Door and tenant stay disabled until an address is chosen.
                Assert.Equal({True, False, False, False}, {f.未維修_ch.Checked, f.已維修_ch.Checked, f.門牌_cb.Enabled, f.承租客_cb.Enabled})
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTwoBoxesActAsAPair()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Clicking 已維修 clears 未維修 and lists the repaired tickets.
                Ui.Raise(f.已維修_ch, "OnClick", EventArgs.Empty)
                Assert.Equal({False, True}, {f.未維修_ch.Checked, f.已維修_ch.Checked})
                Assert.Equal({"GN-20231201-001", "GN-20231220-003"}, Listed(f))
                ' Clicking the already-ticked box keeps it ticked, so exactly one box is always
                ' checked.
                Ui.Raise(f.已維修_ch, "OnClick", EventArgs.Empty)
                Assert.Equal({False, True}, {f.未維修_ch.Checked, f.已維修_ch.Checked})
                Assert.Equal({"GN-20231201-001", "GN-20231220-003"}, Listed(f))
                Ui.Raise(f.未維修_ch, "OnClick", EventArgs.Empty)
                Assert.Equal({True, False}, {f.未維修_ch.Checked, f.已維修_ch.Checked})
                Assert.Equal({"GN-20240105-006", "GN-20240105-007"}, Listed(f))
            End Sub)
    End Sub

    <Fact>
    Public Sub PickFillsTheTicket_KeepingItsTenantAndDoor()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "GN-20240105-006")
                Assert.Equal({"GN-20240105-006", "王大明", "0912-345678", "林小姐", "全家便利商店-A棟", "A棟", "桃園市中壢區中正路", "100號", "鐵捲門卡住", "", ""},
                             {f.報修單號_tb.Text, f.報修人_tb.Text, f.連絡電話_tb.Text, f.接洽人員_tb.Text, f.承租客_cb.Text, f.案場_tb.Text, f.鄰近地址_cb.Text, f.門牌_cb.Text, f.原因_tb.Text, f.維修狀況_tb.Text, f.維修人員_tb.Text})
                ' 維修日期 is stored as " ", so its picker shows the blank format while the other two
                ' show dates.
                Assert.Equal({"yyyy/MM/dd", " ", "yyyy/MM/dd"}, {f.報修日期_dtp.CustomFormat, f.維修日期_dtp.CustomFormat, f.申請日期_dtp.CustomFormat})
                Assert.Equal({New Date(2024, 1, 6), New Date(2024, 1, 5)}, {f.報修日期_dtp.Value.Date, f.申請日期_dtp.Value.Date})
                ' The door list is A001's doors, including C棟's empty one, plus the blank entry.
                Assert.Equal(Sorted("", "100號", "102號", ""), Items(f.門牌_cb))
                ' Door 100號 narrows the tenants to the ticket's own, those on the door-less unit
                ' and the blank entry.
                Assert.Equal(Sorted("", "全家便利商店-A棟", "屈臣氏-C棟"), Items(f.承租客_cb))
                Ui.Raise(f.已維修_ch, "OnClick", EventArgs.Empty)
                Pick(f, "GN-20231201-001")
                Assert.Equal({"陳志強", "寶雅-D棟", "D棟", "新竹市東區光復路", "5號", "更換屋頂浪板", "李師傅"},
                             {f.報修人_tb.Text, f.承租客_cb.Text, f.案場_tb.Text, f.鄰近地址_cb.Text, f.門牌_cb.Text, f.維修狀況_tb.Text, f.維修人員_tb.Text})
                ' A stored 維修日期 switches the picker back to a visible date.
                Assert.Equal("yyyy/MM/dd", f.維修日期_dtp.CustomFormat)
                Assert.Equal(New Date(2023, 12, 3), f.維修日期_dtp.Value.Date)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddressDoorAndTenantNarrowEachOther()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Setting Text alone triggers the narrowing and enables the two dependent boxes.
                f.鄰近地址_cb.Text = "桃園市中壢區中正路"
                Assert.True(f.門牌_cb.Enabled And f.承租客_cb.Enabled)
                Assert.Equal(Sorted("", "", "100號", "102號"), Items(f.門牌_cb))
                ' With no door chosen, only the tenant of the unit with an empty door is offered.
                Assert.Equal(Sorted("", "屈臣氏-C棟"), Items(f.承租客_cb))
                f.門牌_cb.Text = "102號"
                ' Door 102號 adds its own tenant, 統一超商-B棟.
                Assert.Equal(Sorted("", "屈臣氏-C棟", "統一超商-B棟"), Items(f.承租客_cb))
                f.承租客_cb.Text = "統一超商-B棟"
                ' Choosing a tenant fills 案場 with the unit after the dash.
                Assert.Equal("B棟", f.案場_tb.Text)
                f.門牌_cb.Text = "100號"
                ' A new door clears the tenant and 案場 chosen under the old one.
                Assert.Equal({"", ""}, {f.承租客_cb.Text, f.案場_tb.Text})
                Assert.Equal(Sorted("", "屈臣氏-C棟", "全家便利商店-A棟"), Items(f.承租客_cb))
                f.承租客_cb.Text = "全家便利商店-A棟"
                f.鄰近地址_cb.Text = "新竹市東區光復路"
                ' A new address clears the door, the tenant and 案場.
                Assert.Equal({"", "", ""}, {f.門牌_cb.Text, f.承租客_cb.Text, f.案場_tb.Text})
                Assert.Equal(Sorted("", "5號"), Items(f.門牌_cb))
                f.鄰近地址_cb.Text = ""
                ' An empty address disables both dependent boxes again.
                Assert.False(f.門牌_cb.Enabled Or f.承租客_cb.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewNumbersOnFromTheLastTicketWithTodaysDate()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Numbers are "GN-", today's yyyyMMdd, "-" and three digits.
                Dim today = "GN-" & Date.Today.ToString("yyyyMMdd") & "-"
                Pick(f, "GN-20240105-006")
                f.新增_bt.PerformClick()
                ' The sequence continues from the last ticket, 007, even though that ticket
                ' carries another date. The form's fields are emptied.
                Assert.Equal({today & "008", "", "", ""}, {f.報修單號_tb.Text, f.報修人_tb.Text, f.鄰近地址_cb.Text, f.承租客_cb.Text})
                f.新增_bt.PerformClick()
                Assert.Equal(today & "009", f.報修單號_tb.Text)
                ' Each new ticket is saved at once and listed after the seeded ones.
                Assert.Equal({"GN-20240105-006", "GN-20240105-007", today & "008", today & "009"}, Listed(f))
                Dim r = Row(today & "009")
                ' A new row is 未維修, with both dates blank (" ") and no reporter; its application
                ' date is today.
                Assert.Equal({"未維修", " ", " ", ""}, {r("單據狀態").ToString(), r("報修日期").ToString(), r("維修日期").ToString(), r("報修人").ToString()})
                Assert.Equal(Date.Today, CDate(r("申請日期")))
                Assert.Equal({"已新增報修單", "已新增報修單"}, Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesThePickedTicket_NeedsOne()
        Ui.Run(
            Sub()
                Dim f = Open()
                f.存檔_bt.PerformClick()
                ' Saving with no ticket picked only warns.
                Assert.Equal({"請先選擇報修單資料，才能繼續後續的操作!!"}, Ui.Messages)
                Pick(f, "GN-20240105-007")
                f.報修人_tb.Text = "吳淑芬"
                f.連絡電話_tb.Text = "02-2712-3456"
                f.鄰近地址_cb.Text = "桃園市中壢區中正路"
                f.門牌_cb.Text = "102號"
                f.承租客_cb.Text = "統一超商-B棟"
                f.原因_tb.Text = "冷氣不冷"
                ' A mouse-down on the picker precedes the Value change, as a user's pick would.
                ' The asserts below expect both dates saved, while the next test expects untouched
                ' pickers to stay blank.
                Ui.Raise(f.報修日期_dtp, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                f.報修日期_dtp.Value = New Date(2024, 1, 8)
                Ui.Raise(f.維修日期_dtp, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                f.維修日期_dtp.Value = New Date(2024, 1, 9)
                f.維修狀況_tb.Text = "補充冷媒"
                f.維修人員_tb.Text = "李師傅"
                f.存檔_bt.PerformClick()
                Dim r = Row("GN-20240105-007")
                Assert.Equal({"吳淑芬", "02-2712-3456", "桃園市中壢區中正路", "102號", "統一超商-B棟", "B棟", "冷氣不冷", "補充冷媒", "李師傅", "未維修"},
                             {r("報修人"), r("連絡電話"), r("鄰近地址"), r("門牌"), r("承租客"), r("案場"), r("原因"), r("維修狀況"), r("維修人員"), r("單據狀態")}.Select(Function(v) v.ToString()))
                Assert.Equal({New Date(2024, 1, 8), New Date(2024, 1, 9)}, {CDate(r("報修日期")).Date, CDate(r("維修日期")).Date})
                ' The other ticket is untouched.
                Assert.Equal("王大明", Row("GN-20240105-006")("報修人"))
                Assert.Equal("存檔完畢!", Ui.Messages.Last())
                ' Picking another ticket and then back reloads 007 from the table, so the asserts
                ' below read the saved values.
                Pick(f, "GN-20240105-006")
                Pick(f, "GN-20240105-007")
                Assert.Equal({"吳淑芬", "統一超商-B棟", "102號", "yyyy/MM/dd"}, {f.報修人_tb.Text, f.承租客_cb.Text, f.門牌_cb.Text, f.維修日期_dtp.CustomFormat})
                Assert.Equal(New Date(2024, 1, 9), f.維修日期_dtp.Value.Date)
            End Sub)
    End Sub

    ''' <summary>Pickers shown blank are saved blank, not with the dates the previous ticket left in them.</summary>
    <Fact>
    Public Sub SaveKeepsBlankDatesBlank()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "GN-20240105-006")
                ' 006 leaves its dates in the pickers. 007's blank dates must not inherit them.
                Pick(f, "GN-20240105-007")
                f.報修人_tb.Text = "吳淑芬"
                f.存檔_bt.PerformClick()
                Dim r = Row("GN-20240105-007")
                ' Both dates are still stored as " ".
                Assert.Equal({"吳淑芬", " ", " "}, {r("報修人").ToString(), r("報修日期").ToString(), r("維修日期").ToString()})
            End Sub)
    End Sub

    ''' <summary>The checked mistake: a delete goes ahead only on Yes and then a typed YES.</summary>
    <Fact>
    Public Sub DeleteNeedsYesAndATypedYES()
        Ui.Run(
            Sub()
                Dim f = Open()
                f.刪除_bt.PerformClick()
                ' Deleting with no ticket picked only warns.
                Assert.Equal({"請先選擇報修單資料，才能繼續後續的操作!!"}, Ui.Messages)
                Pick(f, "GN-20240105-006")
                ' The queued answer replies to the next prompt. No stops the delete at the first
                ' question.
                Ui.Answer(MsgBoxResult.No)
                f.刪除_bt.PerformClick()
                ' A typed "yes" in lower case is not accepted as YES.
                Ui.Answer(MsgBoxResult.Yes, "yes")
                f.刪除_bt.PerformClick()
                ' Yes with nothing typed is also refused.
                Ui.Answer(MsgBoxResult.Yes)
                f.刪除_bt.PerformClick()
                Assert.Equal({"GN-20240105-006", "GN-20240105-007"}, Listed(f))
                ' After the three refusals all four rows are still there and no 刪除完成!! was said.
                Assert.Equal(4, CInt(Db.Scalar("SELECT COUNT(*) FROM 報修單")))
                Assert.DoesNotContain("刪除完成!!", Ui.Messages)
                ' Only Yes followed by an upper-case typed YES deletes the ticket.
                Ui.Answer(MsgBoxResult.Yes, "YES")
                f.刪除_bt.PerformClick()
                Assert.Equal({"GN-20240105-007"}, Listed(f))
                Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM 報修單 WHERE 報修單號 = N'GN-20240105-006'")))
                Assert.Equal(3, CInt(Db.Scalar("SELECT COUNT(*) FROM 報修單")))
                Assert.Equal("刪除完成!!", Ui.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub MarkRepairedOnlyOnYes_AndSaysSoOnlyThen()
        Ui.Run(
            Sub()
                Dim f = Open()
                f.未維修變已維修_bt.PerformClick()
                ' With no ticket picked, marking only warns.
                Assert.Equal({"請先選擇報修單資料，才能繼續後續的操作!!"}, Ui.Messages)
                Pick(f, "GN-20240105-006")
                Ui.Messages.Clear()
                Ui.Answer(MsgBoxResult.No)
                f.未維修變已維修_bt.PerformClick()
                ' On No, the question is the only message, and the status stays 未維修.
                Assert.Equal({"請確定該報修單是否已完成維修?"}, Ui.Messages)
                Assert.Equal("未維修", Row("GN-20240105-006")("單據狀態"))
                Ui.Answer(MsgBoxResult.Yes)
                f.未維修變已維修_bt.PerformClick()
                ' Yes changes only the picked ticket.
                Assert.Equal({"已維修", "未維修"}, {Row("GN-20240105-006")("單據狀態"), Row("GN-20240105-007")("單據狀態")})
                ' The ticket then leaves the unrepaired list.
                Assert.Equal({"GN-20240105-007"}, Listed(f))
                Assert.Equal("存檔完畢!", Ui.Messages.Last())
                Ui.Raise(f.已維修_ch, "OnClick", EventArgs.Empty)
                ' It now appears among the repaired tickets, in number order.
                Assert.Equal({"GN-20231201-001", "GN-20231220-003", "GN-20240105-006"}, Listed(f))
            End Sub)
    End Sub

    ''' <summary>A print through the program's own CreateObject("Excel.Application") path:
    ''' 列印_bt fills the sheet (格式設定 formats it, 插入標誌 adds the logo), deletes the default sheet and exports it to
    ''' &lt;Desktop&gt;\&lt;報修單號&gt;-報修單.pdf, whose cells the Excel stand-in writes as tab-separated text.</summary>
    <Fact>
    Public Sub PrintThroughExcelWritesTheTicketToTheDesktop()
        Ui.Run(
            Sub()
                Dim f = Open()
                Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                Dim pdf = Path.Combine(desktop, "GN-20240105-006-報修單.pdf")
                ' Removes output from an earlier run. File.Delete does nothing when the file is
                ' absent.
                File.Delete(pdf)
                ' A leftover Sheet2.txt would otherwise hide whether this print left one behind.
                File.Delete(Path.Combine(desktop, "Sheet2.txt"))
                Pick(f, "GN-20240105-006")
                ' Changed but not saved: the print is expected to use the box's current text.
                f.維修人員_tb.Text = "李師傅"
                f.列印_bt.PerformClick()
                ' Excel closed the workbook: only the PDF stays on the Desktop.
                Assert.False(File.Exists(Path.Combine(desktop, "Sheet2.txt")))
                ' One line per sheet row, split into its cells at the tabs.
                Dim cells = File.ReadAllLines(pdf).Select(Function(l) l.Split(ChrW(9))).ToArray()
                ' Uses 1-based row and column like Excel's Cells(r, c). A cell past a line's end
                ' reads as "".
                Dim At = Function(r As Integer, c As Integer) If(c <= cells(r - 1).Length, cells(r - 1)(c - 1), "")
                Assert.Equal({"報修單", "申請日期 :", "2024/01/05"}, {At(2, 2), At(4, 9), At(4, 11)})
                Assert.Equal({"報修人", "王大明", "報修日期", "2024/01/06"}, {At(5, 2), At(5, 3), At(5, 8), At(5, 9)})
                Assert.Equal({"連絡電話", "0912-345678", "接洽人員", "林小姐"}, {At(6, 2), At(6, 3), At(6, 8), At(6, 9)})
                Assert.Equal({"承租客", "全家便利商店-A棟", "案場", "A棟"}, {At(7, 2), At(7, 3), At(7, 8), At(7, 9)})
                ' The address cell joins the nearby address and the door number. The blank 維修日期
                ' prints as "".
                Assert.Equal({"門牌地址", "桃園市中壢區中正路100號", "原因", "鐵捲門卡住", "維修日期", ""}, {At(8, 2), At(8, 3), At(9, 2), At(9, 3), At(10, 2), At(10, 3)})
                Assert.Equal({"維修狀況", "", "維修人員", "李師傅", "報修人確認"}, {At(11, 2), At(11, 3), At(12, 2), At(12, 3), At(12, 8)})
                ' The message is compared exactly as the form words it.
                Assert.Equal("以存檔至桌面 。" & vbCrLf & "檔案名稱：GN-20240105-006-報修單.pdf", Ui.Messages.Last())
                ' Printing raises no message besides this one.
                Assert.Single(Ui.Messages)
            End Sub)
    End Sub

    ''' <summary>A print whose PDF cannot be written (still open in a viewer) closes Excel all the same.</summary>
    <Fact>
    Public Sub PrintToAPdfOpenInAViewerStillClosesExcel()
        Ui.Run(
            Sub()
                Dim f = Open()
                Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                Dim shown = Path.Combine(desktop, "Sheet2.txt")
                File.Delete(shown)
                Pick(f, "GN-20240105-006")
                ' FileShare.None holds the PDF exclusively, the way an open viewer would, so the
                ' export cannot write it.
                Using viewer As New FileStream(Path.Combine(desktop, "GN-20240105-006-報修單.pdf"), FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                    ' The export's IOException surfaces through PerformClick.
                    Assert.ThrowsAny(Of IOException)(Sub() f.列印_bt.PerformClick())
                End Using
                ' Even after the failure, no Sheet2.txt is left on the Desktop.
                Assert.False(File.Exists(shown))
            End Sub)
    End Sub
End Class
