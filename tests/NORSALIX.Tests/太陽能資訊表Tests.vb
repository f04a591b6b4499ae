Imports System.IO
Imports NORSALIX.My

''' <summary>太陽能資訊表 (solar leases), opened from the main window (CC(71)): the employee list, the
''' 包含摘要資料 list, pick, new, save, delete, the date helpers, and both prints of 太陽能資訊表_列印選項.</summary>
Public Class 太陽能資訊表Tests
    ''' <summary>Three own files ("獨-" + preparer) and two leases of cases (案件摘要總表 rows with their
    ''' preparer and land number); users 王大明 (03), 李小華 (06) and an 00 account; logs in 測試員u1 at
    ''' the level given and opens the screen from its main-window button (the login's messages dropped).</summary>
    Private Shared Function Open(Optional level As String = "03") As 太陽能資訊表
        ' Db.Reset gives each test a fresh database, so the serials, labels and counts asserted
        ' below come from this seed alone.
        Db.Reset()
        ' The level 00 account added here is absent from the employee combo the first test expects
        ' (所有人 plus three names), so that list leaves level 00 users out.
        Session.AddUser("u2", "pw", "王大明", "03")
        Session.AddUser("u3", "pw", "李小華", "06")
        Session.AddUser("adm", "pw", "管理者", "00")
        For Each t In {({"獨-測試員u1", "SP-20240301-001", "台電", "2024/03/01 - 2044/02/29", "陳地主", "臺南市安南區海佃路1號"}),
                       ({"獨-測試員u1", "SP-20240301-002", "綠能公司", "  -  ", "林地主", "高雄市路竹區中山路2號"}),
                       ({"獨-王大明", "SP-20240302-001", "日光公司", "2024/03/02 - 2034/03/01", "黃地主", "屏東縣枋寮鄉3號"}),
                       ({"CS-20240101-001", "SP-20240101-001", "案一公司", "2024/01/01 - 2044/01/01", "", ""}),
                       ({"CS-20240102-001", "SP-20240102-001", "案二公司", "2024/01/02 - 2044/01/02", "", ""})}
            ' Each tuple fills @p0 to @p5 in order, but the VALUES put @p2 into 太陽_出租方 and @p3
            ' into 太陽_租期. The period "  -  " on the second row is how a blank period is stored,
            ' and it shows as two blank pickers when picked.
            Db.Exec("INSERT INTO 案件摘要_太陽 (單據編號, 流水號, 太陽_出租人, 太陽_承租人, 太陽_KW數, 太陽_租期, [太陽_租金%], 太陽_出租方, 太陽_承租方, 太陽_饋線狀態, 太陽_並聯起租, 太陽_地主, 太陽_地址) " &
                    "VALUES (@p0, @p1, N'出租聯絡人', N'承租聯絡人', N'499', @p3, N'8', @p2, N'諾沙利', N'可併', N'2024/06/01', @p4, @p5)", t)
        Next
        ' These 案件摘要總表 rows give the two case leases a preparer (製錶) and a land number. The leases
        ' are listed only while 包含摘要資料 is ticked, and 全印 prints 單據編號 and this 地址/地號 in their
        ' landowner and address rows.
        Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 地主, 製錶) VALUES (N'CS-20240101-001', N'海佃段100地號', N'案一地主', N'測試員u1')")
        Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 地主, 製錶) VALUES (N'CS-20240102-001', N'路竹段200地號', N'案二地主', N'王大明')")
        ' Permission 71 is passed at login; the main window's button is then clicked as a person
        ' would, and the opened form is read back from MyProject.Forms.
        Session.LogIn("u1", level, 71).太陽能資訊表_bt.PerformClick()
        ' Messages raised during login are cleared here, so each test's message assertions cover
        ' only this screen.
        Ui.Messages.Clear()
        Return MyProject.Forms.太陽能資訊表
    End Function

    ''' <summary>The files listed: 流水號, 單據編號 and the grid's label, in grid order.</summary>
    Private Shared Function Listed(f As 太陽能資訊表) As String()
        ' Cells(1) is the grid's label "檔案-n", numbered by position in the list, so a delete
        ' renumbers every later row.
        Return f.太陽_dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("流水號").Value.ToString() & " " & r.Cells("單據編號").Value.ToString() & " " & r.Cells(1).Value.ToString()).ToArray()
    End Function

    ''' <summary>A person's click on the file's row: the grid's own CellClick.</summary>
    Private Shared Sub Pick(f As 太陽能資訊表, no As String)
        ' First throws when the serial is not listed, so a file that has been filtered out fails
        ' here instead of a different row being picked.
        Dim row = f.太陽_dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("流水號").Value.ToString() = no).Index
        ' The raise goes through the grid's protected OnCellClick, so the form's CellClick handler
        ' runs for row `row`, column 1, just as it does for a mouse click.
        Ui.Raise(f.太陽_dgv, "OnCellClick", New DataGridViewCellEventArgs(1, row))
    End Sub

    Private Shared Function Row(no As String) As DataRow
        ' Rows(0) throws once the serial is gone, which is why the delete test counts rows with
        ' Db.Query instead of calling Row.
        Return Db.Query("SELECT * FROM 案件摘要_太陽 WHERE 流水號 = @p0", no).Rows(0)
    End Function

    <Fact>
    Public Sub OpensOnEveryonesOwnFiles_Above5LockedToOneself()
        Ui.Run(
            Sub()
                Dim f = Open()
                Assert.True(f.Visible)
                ' Only the first item's place is fixed, so the items are compared after an ordinal
                ' sort. The combo offers 所有人 plus each user at levels 03 and 06 and the logged-in
                ' tester.
                Assert.Equal({"所有人", "李小華", "測試員u1", "王大明"}, f.YS員工_cb.Items.Cast(Of Object)().Select(Function(o) o.ToString()).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray())
                Assert.Equal("所有人", f.YS員工_cb.Items(0))
                Assert.True(f.YS員工_cb.Enabled)
                Assert.Equal("所有人", f.YS員工_cb.Text)
                ' At level 03 with 所有人 chosen, every "獨-" file is listed (three rows). The two
                ' case leases stay out while 包含摘要資料 is unticked.
                Assert.Equal({"SP-20240301-001 獨-測試員u1 檔案-1", "SP-20240301-002 獨-測試員u1 檔案-2", "SP-20240302-001 獨-王大明 檔案-3"}, Listed(f))
                ' 流水號 and 單據編號 are hidden columns, but Listed and Pick still read them by name.
                Assert.Equal({"檔案"}, f.太陽_dgv.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.Name))
                Assert.Empty(Ui.Messages)
            End Sub)
        Ui.Run(
            Sub()
                ' At level 06 the combo is disabled and fixed to the logged-in user, so only that
                ' user's two files are listed.
                Dim f = Open("06")
                Assert.False(f.YS員工_cb.Enabled)
                Assert.Equal("測試員u1", f.YS員工_cb.Text)
                Assert.Equal({"SP-20240301-001 獨-測試員u1 檔案-1", "SP-20240301-002 獨-測試員u1 檔案-2"}, Listed(f))
            End Sub)
    End Sub

    <Fact>
    Public Sub PickingAnEmployeeClearsTheFileAndListsTheirs_SummaryAddsTheirCases()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "SP-20240301-001")
                ' Setting SelectedItem raises the combo's change event, as a person's choice
                ' would.
                f.YS員工_cb.SelectedItem = "王大明"
                ' Changing the employee clears the shown file. The start picker's CustomFormat
                ' becomes a single space, which is how this screen shows a blank date.
                Assert.Equal({"", "", ""}, {f.太陽流水號_tb.Text, f.太_出租_tb.Text, f.地主_tb.Text})
                Assert.Equal(" ", f.太陽開始_dtp.CustomFormat)
                Assert.Equal({"SP-20240302-001 獨-王大明 檔案-1"}, Listed(f))
                Ui.Raise(f.包含摘要資料_ch, "OnClick", EventArgs.Empty)
                Assert.True(f.包含摘要資料_ch.Checked)
                ' Ticking adds the cases whose 總表 preparer is the chosen employee. Only
                ' CS-20240102-001 matches, and it is labelled 檔案-2, after that employee's own
                ' file.
                Assert.Equal({"SP-20240302-001 獨-王大明 檔案-1", "SP-20240102-001 CS-20240102-001 檔案-2"}, Listed(f))
                f.YS員工_cb.SelectedItem = "所有人"
                ' With 所有人 chosen and the box ticked, 3 own files plus 2 case leases give 5 rows.
                ' Unticking goes back to 3.
                Assert.Equal(5, Listed(f).Length)
                Ui.Raise(f.包含摘要資料_ch, "OnClick", EventArgs.Empty)
                Assert.Equal(3, Listed(f).Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub PickFillsTheFile()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "SP-20240302-001")
                Assert.Equal({"SP-20240302-001", "日光公司", "出租聯絡人", "諾沙利", "承租聯絡人", "499", "8", "可併", "2024/06/01", "黃地主", "屏東縣枋寮鄉3號"},
                             {f.太陽流水號_tb.Text, f.太_出租_tb.Text, f.太_出租_聯_tb.Text, f.太_承租_tb.Text, f.太_承租_聯_tb.Text, f.KW數_tb.Text, f.太_租金比_tb.Text, f.饋線狀態_tb.Text, f.並聯起組_tb.Text, f.地主_tb.Text, f.地址_tb.Text})
                ' The period "2024/03/02 - 2034/03/01" is split at " - ", and each half goes into
                ' its own picker.
                Assert.Equal({New Date(2024, 3, 2), New Date(2034, 3, 1)}, {f.太陽開始_dtp.Value.Date, f.太陽結束_dtp.Value.Date})
                Assert.Equal("yyyy/MM/dd", f.太陽結束_dtp.CustomFormat)
                Pick(f, "SP-20240301-002")
                ' The stored "  -  " leaves both pickers blank (CustomFormat " "), while the text
                ' fields still fill from the row.
                Assert.Equal({"綠能公司", " ", " "}, {f.太_出租_tb.Text, f.太陽開始_dtp.CustomFormat, f.太陽結束_dtp.CustomFormat})
            End Sub)
    End Sub

    ''' <summary>A period saved with one date blank ("  - 2034/03/01", "2024/03/01 -  ") shows the other date.</summary>
    <Fact>
    Public Sub PickShowsAPeriodWithOneDateBlank()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' These updates store a period with only one side blank, before the list is read
                ' again.
                Db.Exec("UPDATE 案件摘要_太陽 SET 太陽_租期 = N'  - 2034/03/01' WHERE 流水號 = N'SP-20240302-001'")
                Db.Exec("UPDATE 案件摘要_太陽 SET 太陽_租期 = N'2024/03/01 -  ' WHERE 流水號 = N'SP-20240301-001'")
                ' The box is ticked after the updates, so the list is loaded again before the
                ' picks below.
                Ui.Raise(f.包含摘要資料_ch, "OnClick", EventArgs.Empty)
                Pick(f, "SP-20240302-001")
                ' With the start side blank, only the end picker is shown, holding 2034/03/01.
                Assert.Equal({" ", "yyyy/MM/dd"}, {f.太陽開始_dtp.CustomFormat, f.太陽結束_dtp.CustomFormat})
                Assert.Equal(New Date(2034, 3, 1), f.太陽結束_dtp.Value.Date)
                Pick(f, "SP-20240301-001")
                Assert.Equal({"yyyy/MM/dd", " "}, {f.太陽開始_dtp.CustomFormat, f.太陽結束_dtp.CustomFormat})
                Assert.Equal(New Date(2024, 3, 1), f.太陽開始_dtp.Value.Date)
            End Sub)
    End Sub

    <Fact>
    Public Sub DateHelpersBlankAndShowThePeriod()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "SP-20240301-001")
                ' 清除5 blanks both pickers of the period, and the file stays picked.
                f.清除5_bt.PerformClick()
                Assert.Equal({" ", " "}, {f.太陽開始_dtp.CustomFormat, f.太陽結束_dtp.CustomFormat})
                ' A mouse-down on a blank picker restores its format, so that picker shows again
                ' while the other stays blank.
                Ui.Raise(f.太陽開始_dtp, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                Assert.Equal({"yyyy/MM/dd", " "}, {f.太陽開始_dtp.CustomFormat, f.太陽結束_dtp.CustomFormat})
                Ui.Raise(f.太陽結束_dtp, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                ' Once both pickers are shown again they still hold 2024/03/01 and 2044/02/29.
                ' Blanking hides a date; it does not change the picker's value.
                Assert.Equal("2024/03/01 - 2044/02/29", f.太陽開始_dtp.Text & " - " & f.太陽結束_dtp.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewTakesTodaysNextSerialAsOwnFile()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Serials are "SP-" + today's date as yyyyMMdd + a three-digit counter.
                Dim today = Date.Today.ToString("yyyyMMdd")
                ' Another employee's row with counter 009 makes the next serial 010. The counter
                ' follows the highest serial of the day, whoever owns the file.
                Db.Exec("INSERT INTO 案件摘要_太陽 (單據編號, 流水號) VALUES (N'獨-王大明', @p0)", "SP-" & today & "-009")
                f.太_出租_tb.Text = "新電廠"
                ' 新增 inserts the row at once and keeps the text already typed, so 新電廠 is saved as
                ' 出租方, with the blank period "  -  ".
                f.太陽新增_bt.PerformClick()
                Assert.Equal("SP-" & today & "-010", f.太陽流水號_tb.Text)
                ' A second 新增 inserts another row, counter 011, and each insert reports 新增完畢!.
                f.太陽新增_bt.PerformClick()
                Assert.Equal("SP-" & today & "-011", f.太陽流水號_tb.Text)
                Dim r = Row("SP-" & today & "-011")
                ' A new file belongs to the logged-in user: its 單據編號 is "獨-" followed by the
                ' preparer.
                Assert.Equal({"獨-測試員u1", "新電廠", "  -  "}, {r("單據編號").ToString(), r("太陽_出租方").ToString(), r("太陽_租期").ToString()})
                Assert.Equal({"新增完畢!", "新增完畢!"}, Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesThePickedFile_NeedsOne()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' With no file picked, 存檔 only warns and writes nothing.
                f.存檔_bt.PerformClick()
                Assert.Equal({"請先選擇 [太陽能承租檔案] 或是 [新增太陽能承租檔案]，才能執行後續動作!!"}, Ui.Messages)
                Pick(f, "SP-20240301-002")
                f.太_出租_tb.Text = "綠能股份有限公司"
                ' 同出租方 copies the 出租方 text into the landowner box, which is why 太陽_地主 is saved
                ' equal to 太陽_出租方.
                f.同出租方_bt.PerformClick()
                f.KW數_tb.Text = "998"
                ' A picker counts as blank while its CustomFormat is a space, so the format is set
                ' before the value for the date to be saved in the period.
                f.太陽開始_dtp.CustomFormat = "yyyy/MM/dd"
                f.太陽開始_dtp.Value = New Date(2025, 1, 1)
                f.太陽結束_dtp.CustomFormat = "yyyy/MM/dd"
                f.太陽結束_dtp.Value = New Date(2045, 12, 31)
                f.存檔_bt.PerformClick()
                Dim r = Row("SP-20240301-002")
                Assert.Equal({"綠能股份有限公司", "綠能股份有限公司", "998", "2025/01/01 - 2045/12/31", "獨-測試員u1"},
                             {r("太陽_出租方").ToString(), r("太陽_地主").ToString(), r("太陽_KW數").ToString(), r("太陽_租期").ToString(), r("單據編號").ToString()})
                ' Only the picked row is written; the other file keeps its 出租方.
                Assert.Equal("台電", Row("SP-20240301-001")("太陽_出租方"))
                Assert.Equal("儲存完畢!", Ui.Messages.Last())
                ' After the save, the list is shown again with the file still second.
                Assert.Equal("SP-20240301-002 獨-測試員u1 檔案-2", Listed(f)(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteNeedsYesAndATypedYES()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "SP-20240301-001")
                ' Answering No to the confirm leaves the file in place.
                Ui.Answer(MsgBoxResult.No)
                f.太陽刪除_bt.PerformClick()
                ' Yes with "yes" typed still deletes nothing: the typed word must be "YES" in
                ' capitals.
                Ui.Answer(MsgBoxResult.Yes, "yes")
                f.太陽刪除_bt.PerformClick()
                Assert.Equal(1, Db.Query("SELECT * FROM 案件摘要_太陽 WHERE 流水號 = N'SP-20240301-001'").Rows.Count)
                Assert.Equal(3, Listed(f).Length)
                Ui.Answer(MsgBoxResult.Yes, "YES")
                f.太陽刪除_bt.PerformClick()
                Assert.Equal(0, Db.Query("SELECT * FROM 案件摘要_太陽 WHERE 流水號 = N'SP-20240301-001'").Rows.Count)
                ' The remaining rows are relabelled 檔案-1 and 檔案-2.
                Assert.Equal({"SP-20240301-002 獨-測試員u1 檔案-1", "SP-20240302-001 獨-王大明 檔案-2"}, Listed(f))
                ' The 5 seeded rows less the one deleted leave 4.
                Assert.Equal(4, CInt(Db.Scalar("SELECT COUNT(*) FROM 案件摘要_太陽")))
                Assert.Equal("刪除完成!!", Ui.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub 單印LeavesTheShownFileInExcel_NeedsAFileAndAChoice()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' 單印 leaves the sheet open. Its cells are read back from Sheet2.txt on the desktop
                ' as tab-separated lines, and the file is deleted first so an old one cannot pass.
                Dim shown = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "Sheet2.txt")
                File.Delete(shown)
                ' With no file picked and no print mode chosen, 列印 gives two warnings, the options
                ' dialog has 單印 disabled, and no sheet is written.
                f.列印_bt.PerformClick()
                Assert.False(MyProject.Forms.太陽能資訊表_列印選項.單印_bt.Enabled)
                Assert.Equal({"沒有選擇太陽能資訊表!", "沒有選擇列印模式!"}, Ui.Messages)
                Assert.False(File.Exists(shown))

                Pick(f, "SP-20240301-001")
                ' Ui.Answer queues this action for the next dialog shown, which clicks 單印 in the
                ' options dialog.
                Ui.Answer(New Action(Of Form)(Sub(d) CType(d, 太陽能資訊表_列印選項).單印_bt.PerformClick()))
                f.列印_bt.PerformClick()
                Dim cells = File.ReadAllLines(shown).Select(Function(l) l.Split(ChrW(9))).ToArray()
                ' At takes 1-based sheet coordinates, row first.
                Dim At = Function(r As Integer, c As Integer) cells(r - 1)(c - 1)
                ' The title is at B2 and the values run down column E from row 3 to row 11; 出租聯絡人
                ' sits beside them at L4.
                Assert.Equal({"太陽能資訊", "可併", "台電", "出租聯絡人", "諾沙利", "499", "2024/03/01 - 2044/02/29", "8", "2024/06/01", "陳地主", "臺南市安南區海佃路1號"},
                             {At(2, 2), At(3, 5), At(4, 5), At(4, 12), At(5, 5), At(6, 5), At(7, 5), At(8, 5), At(9, 5), At(10, 5), At(11, 5)})
                Assert.Equal({"地主", "地址"}, {At(10, 2), At(11, 2)})
            End Sub)
    End Sub

    <Fact>
    Public Sub 全印WritesEveryListedFileWithLandNumbersToTheDesktop()
        Ui.Run(
            Sub()
                Dim f = Open()
                Ui.Raise(f.包含摘要資料_ch, "OnClick", EventArgs.Empty)
                ' The 全印 file is named "太陽能資料表-" plus today's date as yyyyMMdd, with the .pdf
                ' extension.
                Dim name = "太陽能資料表-" & Date.Today.ToString("yyyyMMdd") & ".pdf"
                Dim pdf = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), name)
                File.Delete(pdf)
                Ui.Answer(New Action(Of Form)(Sub(d) CType(d, 太陽能資訊表_列印選項).全印_bt.PerformClick()))
                f.列印_bt.PerformClick()
                Dim cells = File.ReadAllLines(pdf).Select(Function(l) l.Split(ChrW(9))).ToArray()
                ' Unlike the 單印 reader, this At returns "" past the written rows or columns, so
                ' short lines do not throw.
                Dim At = Function(r As Integer, c As Integer) If(r <= cells.Length AndAlso c <= cells(r - 1).Length, cells(r - 1)(c - 1), "")
                Assert.Equal("太陽能資訊", At(2, 2))
                ' Each listed file takes a 9-row block starting at row 3. For block i, 出租方 is at
                ' E(4+9i), the label at B(10+9i), and the two values at E(10+9i) and E(11+9i).
                Dim 區塊 = Enumerable.Range(0, 5).Select(Function(i) At(4 + 9 * i, 5) & "|" & At(10 + 9 * i, 2) & "|" & At(10 + 9 * i, 5) & "|" & At(11 + 9 * i, 5)).ToArray()
                Assert.Equal("台電|地主|陳地主|臺南市安南區海佃路1號", 區塊(0))
                ' For a case lease, the landowner row is labelled 單據編號 and holds the case number,
                ' and the address row holds the case's land number.
                Assert.Contains("案一公司|單據編號|CS-20240101-001|海佃段100地號", 區塊)
                Assert.Contains("案二公司|單據編號|CS-20240102-001|路竹段200地號", 區塊)
                Assert.Equal({"2024/03/01 - 2044/02/29", "出租聯絡人"}, {At(7, 5), At(4, 12)})
                ' Five blocks of 9 rows start at row 3, so the last block ends at row 3 + 45 − 1 =
                ' 47.
                Assert.Equal(47, cells.Length)
                Assert.Equal("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & name, Ui.Messages.Last())
            End Sub)
    End Sub
End Class
