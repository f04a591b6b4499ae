Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports NORSALIX.My

''' <summary>休假歷史紀錄 (leave history, CC(60)), opened from the main window: staff, a person's leave of the
''' month and approved totals of the year, year/month change, a leave row with its picture and the zoom,
''' delete (*系統管理者 only), print through the Excel stand-in.</summary>
Public Class 休假歷史紀錄Tests
    ''' <summary>
    ''' Indexed by DayOfWeek, where Sunday is 0, so 星期名(d.DayOfWeek) gives the weekday text the
    ''' print test expects in the 星期 column.
    ''' </summary>
    Private Shared ReadOnly 星期名 As String() = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    ''' <summary>
    ''' These are the first seven days of the current month. Every month has at least 28 days, so
    ''' all seven stay in this month, and seven consecutive days cover each DayOfWeek exactly once.
    ''' This gives five weekdays and exactly one Saturday.
    ''' </summary>
    Private Shared ReadOnly 本週 As Date() = Enumerable.Range(0, 7).Select(Function(i) New Date(Today.Year, Today.Month, 1).AddDays(i)).ToArray()
    ' This month's first two weekdays and first Saturday, a weekday of another month this year, a day of last year.
    Private Shared ReadOnly 平日 As Date() = 本週.Where(Function(d) d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday).ToArray()
    ''' <summary>
    ''' First cannot fail here, because 本週 always holds one Saturday.
    ''' </summary>
    Private Shared ReadOnly 週六 As Date = 本週.First(Function(d) d.DayOfWeek = DayOfWeek.Saturday)
    ''' <summary>
    ''' This takes the first weekday among the 10th to 12th of January, or of February when today is
    ''' in January, so the day is always in another month of this year. Three consecutive days hold
    ''' at most two weekend days. For example, if Jan 10 is a Saturday, Jan 12 is taken.
    ''' </summary>
    Private Shared ReadOnly 他月 As Date = Enumerable.Range(10, 3).Select(Function(i) New Date(Today.Year, If(Today.Month = 1, 2, 1), i)).First(Function(d) d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday)
    ''' <summary>
    ''' Only the year changes, so the weekday may differ. The tests list this row but never pick it.
    ''' </summary>
    Private Shared ReadOnly 去年 As Date = 平日(0).AddYears(-1)

    ''' <summary>
    ''' The invariant culture keeps the "/" separators whatever the thread's culture is. The same
    ''' text is stored in 人事請假單.日期 and compared with the grid cells.
    ''' </summary>
    Private Shared Function 日(d As Date) As String
        Return d.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>王小明 (A01) and 李小華 (A02) in service, 陳離職 (A09) resigned; their leave (A01's 特休 with a
    ''' picture in the catalog 圖片庫); logs in at the level and with the name given and opens the
    ''' screen from its main-window button (the login's messages dropped).</summary>
    Private Shared Function 開啟(Optional 級別 As String = "00", Optional 姓名 As String = Nothing) As 休假歷史紀錄
        ' Both databases start clean: the main one and the 圖片庫 catalog that holds the leave
        ' pictures.
        Db.Reset()
        Db.Reset("圖片庫", "圖片庫.sql")
        Session.AddUser("A01", "x", "王小明", "05")
        Session.AddUser("A02", "x", "李小華", "05")
        ' A09 is the only user with CC63 set. At level 00 A09 is listed, and at level 05 A09 is
        ' not (see the second run in the first test).
        Session.AddUser("A09", "x", "陳離職", "05", 63)
        ' Each row is account, date, kind, reason, state, hours and picture number. Of A01's rows,
        ' only the approved 特休, 病假 and 婚假 fall in this year. The pending 事假 and last year's 喪假 are
        ' there to be left out of the totals.
        For Each r In {({"A01", 日(平日(0)), "特休", "家庭旅遊", "已核准", "8", "P001"}), ({"A01", 日(平日(1)), "病假", "看診", "已核准", "4", ""}),
                       ({"A01", 日(週六), "事假", "搬家", "申請中", "8", ""}), ({"A01", 日(他月), "婚假", "結婚", "已核准", "8", ""}),
                       ({"A01", 日(去年), "喪假", "奔喪", "已核准", "8", ""}), ({"A02", 日(平日(0)), "事假", "辦證件", "已核准", "8", ""})}
            ' 圖片資料庫 names the catalog only when there is a picture number, and is empty otherwise.
            Db.Exec("INSERT INTO 人事請假單 (員工編號, 日期, 請假類別, 事由, 是否生效, 申請時數, 圖片編號, 圖片資料庫) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                    r(0), r(1), r(2), r(3), r(4), r(5), r(6), If(r(6) = "", "", "圖片庫"))
        Next
        ' The 3×2 size lets the pick test recognise the loaded picture as this bitmap.
        Using bmp As New Bitmap(3, 2), ms As New MemoryStream()
            bmp.Save(ms, Imaging.ImageFormat.Png)
            ' P001 matches the 圖片編號 of A01's 特休 row.
            Db.ExecIn("圖片庫", "INSERT INTO 請假圖片庫 (流水號, 圖片) VALUES (@p0, @p1)", "P001", ms.ToArray())
        End Using
        ' Session.LogIn always names the user "測試員" plus the account. A chosen name such as
        ' "*系統管理者" therefore needs the same steps done by hand, without LogIn's check that the
        ' main window opened.
        If 姓名 Is Nothing Then
            Session.LogIn("admin", 級別, 60)
        Else
            Session.AddUser("admin", "pw-admin", 姓名, 級別, 60)
            Session.AnswerRegistration()
            Dim login = Session.StartLogin()
            login.帳號_rtb.Text = "admin"
            login.密碼_rtb.Text = "pw-admin"
            login.OK.PerformClick()
        End If
        MyProject.Forms.NORSALIX.休假歷史紀錄_bt.PerformClick()
        ' Dropping the messages here leaves each test with only the messages its own steps raised.
        Ui.Messages.Clear()
        Return MyProject.Forms.休假歷史紀錄
    End Function

    ''' <summary>
    ''' Every cell of the column is read as text, so an empty cell would throw here.
    ''' </summary>
    Private Shared Function 欄(g As DataGridView, 名稱 As String) As String()
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(名稱).Value.ToString()).ToArray()
    End Function

    ''' <summary>The month list as "date kind", top to bottom.</summary>
    Private Shared Function 假單(f As 休假歷史紀錄) As String()
        Return f.月清單_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("日期").Value) & " " & CStr(r.Cells("請假類別").Value)).ToArray()
    End Function

    ''' <summary>The totals as "kind days hours", sorted.</summary>
    Private Shared Function 統計(f As 休假歷史紀錄) As String()
        ' CDbl makes "8" and 8.0 both print as "8". Sorting makes the check independent of the
        ' grid's row order. For A01 this gives "婚假 1 8", "病假 1 4", "特休 1 8".
        Return f.假期統計_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("假別").Value) & " " & CStr(r.Cells("天數").Value) & " " & CDbl(r.Cells("總時數").Value)).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>A person's click on a grid row: the grid's own CellClick.</summary>
    Private Shared Sub 點選(g As DataGridView, 列 As Integer)
        ' IndexOf gives -1 for a value that is not listed. This stops a click from being raised on
        ' a row that does not exist.
        Assert.True(列 >= 0)
        ' Going through the protected OnCellClick runs the form's CellClick handler, as a mouse
        ' click does.
        Ui.Raise(g, "OnCellClick", New DataGridViewCellEventArgs(0, 列))
    End Sub

    Private Shared Sub 點選人員(f As 休假歷史紀錄, 帳號 As String)
        點選(f.人員_dgv, Array.IndexOf(欄(f.人員_dgv, "帳號"), 帳號))
    End Sub

    Private Shared Sub 點選假單(f As 休假歷史紀錄, d As Date)
        點選(f.月清單_DGV, Array.IndexOf(欄(f.月清單_DGV, "日期"), 日(d)))
    End Sub

    <Fact>
    Public Sub 開啟_年份月份與人員_00級也列出離職者()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   Assert.Same(MyProject.Forms.NORSALIX, f.MdiParent)
                   ' Range(2019, 12) gives the years 2019 to 2030, compared as text.
                   Assert.Equal(Enumerable.Range(2019, 12).Select(Function(y) CStr(y)), f.年份_cb.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                   Assert.Equal({CStr(Today.Year), Today.ToString("MM"), "特休"}, {f.年份_cb.Text, f.月份_cb.Text, f.請假類別_cb.Text})
                   ' At level 00 the list has A01, A02 and A09, and the logged-in admin is not in
                   ' it.
                   Assert.Equal({"A01", "A02", "A09"}, 欄(f.人員_dgv, "帳號"))
                   Assert.Equal({"1", "2", "3"}, 欄(f.人員_dgv, "No."))
                   ' No one picked yet: the month list is empty and the totals unbound.
                   Assert.Empty(假單(f))
                   Assert.Null(f.假期統計_dgv.DataSource)
                   ' The delete button stays hidden unless the user's name is *系統管理者.
                   Assert.False(f.刪除_tb.Visible)
               End Sub)
        ' A second Run starts after Reset. At level 05 A09 drops out and admin appears.
        Ui.Run(Sub() Assert.Equal({"A01", "A02", "admin"}, 欄(開啟("05").人員_dgv, "帳號")))
    End Sub

    <Fact>
    Public Sub 點選人員_本月假單與本年已核准假別統計()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選人員(f, "A01")
                   Assert.Equal({"王小明", "A01"}, {f.申請人_tb.Text, f.員工編號_tb.Text})
                   ' yyyy/MM/dd text sorts like dates, so descending text means newest first. Only
                   ' this month's three rows appear.
                   Assert.Equal({日(週六) & " 事假", 日(平日(1)) & " 病假", 日(平日(0)) & " 特休"}.OrderByDescending(Function(s) s), 假單(f))
                   ' The totals take approved leave across the whole year: 婚假 from another month
                   ' counts, and the pending 事假 does not.
                   Assert.Equal({"婚假 1 8", "病假 1 4", "特休 1 8"}.OrderBy(Function(s) s), 統計(f))
                   Assert.Equal(Today.ToString("yyyy/MM"), f.請假日期_tb.Text)
                   點選人員(f, "A02")
                   Assert.Equal({"李小華", "A02"}, {f.申請人_tb.Text, f.員工編號_tb.Text})
                   Assert.Equal({日(平日(0)) & " 事假"}, 假單(f))
                   Assert.Equal({"事假 1 8"}, 統計(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub 換月份與年份_列出該月假單()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選人員(f, "A01")
                   ' The month list runs 01 to 12, so month m sits at index m - 1.
                   f.月份_cb.SelectedIndex = 他月.Month - 1
                   Assert.Equal({日(他月) & " 婚假"}, 假單(f))
                   f.月份_cb.SelectedIndex = Today.Month - 1
                   ' The year items are strings, so the index is looked up with CStr.
                   f.年份_cb.SelectedIndex = f.年份_cb.Items.IndexOf(CStr(Today.Year - 1))
                   ' With the month set back to the current one and the year set back by one, only
                   ' 去年's row is listed. The totals also follow the year.
                   Assert.Equal({日(去年) & " 喪假"}, 假單(f))
                   Assert.Equal({"喪假 1 8"}, 統計(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub 點選假單_帶入欄位與圖片可放大_週末的假單被拒()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選人員(f, "A01")
                   點選假單(f, 平日(0))
                   Assert.Equal({"王小明", "A01", 日(平日(0)), "家庭旅遊", "特休", "圖片庫", "P001"},
                                {f.申請人_tb.Text, f.員工編號_tb.Text, f.請假日期_tb.Text, f.事由_tb.Text, f.請假類別_cb.Text, f.資料指定圖庫_tb.Text, f.圖片流水號_tb.Text})
                   ' The picture comes from the 圖片庫 catalog, and its 3×2 size proves it is the
                   ' seeded bitmap.
                   Assert.Equal(New Size(3, 2), f.PictureBox2.Image.Size)
                   Dim 放大 As Image = Nothing
                   ' The zoom window opens modally. The queued action keeps its image and closes
                   ' it.
                   Ui.Answer(New Action(Of Form)(Sub(w)
                                                     放大 = CType(w, 圖片放大視窗).圖片_pb.Image
                                                     w.Close()
                                                 End Sub))
                   Ui.Raise(f.PictureBox2, "OnClick", EventArgs.Empty)
                   ' The zoom shows the same Image instance rather than a copy.
                   Assert.Same(f.PictureBox2.Image, 放大)
                   點選假單(f, 平日(1))
                   Assert.Equal({"病假", "看診", ""}, {f.請假類別_cb.Text, f.事由_tb.Text, f.圖片流水號_tb.Text})
                   ' A row with no picture number clears the picture.
                   Assert.Null(f.PictureBox2.Image)
                   Assert.Empty(Ui.Messages)
                   ' A Saturday's row is refused: only its date and reason boxes are cleared.
                   點選假單(f, 週六)
                   Assert.Equal({"星期六/星期日或國定假日不可以申請特休!!"}, Ui.Messages)
                   ' The refusal clears only the date and reason boxes, so the kind still shows 病假
                   ' from the row picked before.
                   Assert.Equal({"", "", "病假"}, {f.請假日期_tb.Text, f.事由_tb.Text, f.請假類別_cb.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub 點選有圖片的假單後換人員_列出該人本月假單()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選人員(f, "A01")
                   點選假單(f, 平日(0))
                   點選人員(f, "A02")
                   ' Even after a row with a picture has been picked, switching person reloads the
                   ' list for the new person.
                   Assert.Equal({日(平日(0)) & " 事假"}, 假單(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub 刪除_系統管理者刪除所選婚假()
        Ui.Run(Sub()
                   Dim f = 開啟("00", "*系統管理者")
                   Assert.True(f.刪除_tb.Visible)
                   點選人員(f, "A01")
                   f.月份_cb.SelectedIndex = 他月.Month - 1
                   點選假單(f, 他月)
                   Assert.Equal("婚假", f.請假類別_cb.Text)
                   ' No answer is queued, yet the row is deleted, and the only message is the
                   ' completion message.
                   f.刪除_tb.PerformClick()
                   Assert.Equal({"刪除完成!!!"}, Ui.Messages)
                   Assert.Empty(假單(f))
                   ' The other A01 rows remain, in chronological order by text, and A02's row is
                   ' untouched.
                   Assert.Equal({日(平日(0)), 日(平日(1)), 日(週六), 日(去年)}.OrderBy(Function(d) d),
                                Db.Query("SELECT 日期 FROM 人事請假單 WHERE 員工編號 = N'A01' ORDER BY 日期").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
                   Assert.Equal(1, Db.Query("SELECT 日期 FROM 人事請假單 WHERE 員工編號 = N'A02'").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub 刪除_帳號有撇號的人的假單()
        Ui.Run(Sub()
                   ' o'neil is added, and the screen opened again so that its staff list has him.
                   開啟("00", "*系統管理者").Close()
                   Session.AddUser("o'neil", "x", "O'Neil", "05")
                   ' The doubled apostrophe keeps it inside the SQL literal.
                   Db.Exec("INSERT INTO 人事請假單 (員工編號, 日期, 請假類別, 事由, 是否生效, 申請時數) VALUES (N'o''neil', @p0, N'特休', N'返鄉', N'已核准', N'8')", 日(平日(0)))
                   ' The button is clicked only once the main window's 流程空間_p panel is visible
                   ' again.
                   Ui.WaitUntil(Function() MyProject.Forms.NORSALIX.流程空間_p.Visible)
                   MyProject.Forms.NORSALIX.休假歷史紀錄_bt.PerformClick()
                   Dim f = MyProject.Forms.休假歷史紀錄
                   點選人員(f, "o'neil")
                   Assert.Equal({日(平日(0)) & " 特休"}, 假單(f))
                   Assert.Equal({"特休 1 8"}, 統計(f))
                   點選假單(f, 平日(0))
                   f.刪除_tb.PerformClick()
                   Assert.Equal({"刪除完成!!!"}, Ui.Messages)
                   Assert.Empty(假單(f))
                   ' The account's apostrophe does not stop the delete from removing the row.
                   Assert.Equal(0, Db.Query("SELECT 日期 FROM 人事請假單 WHERE 員工編號 = N'o''neil'").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub 列印_請休假申請資料表含民國年月與該月假單()
        Ui.Run(Sub()
                   Dim f = 開啟()
                   點選人員(f, "A01")
                   ' Excel stays open with the sheet, which the stand-in shows on the Desktop.
                   Dim shown = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "請休假申請資料.txt")
                   ' The old file is removed first, so reading it proves this print wrote it.
                   File.Delete(shown)
                   f.列印_bt.PerformClick()
                   Assert.Equal({"列印完成"}, Ui.Messages)
                   Dim 表 = File.ReadAllLines(shown)
                   ' Rows are counted from 1, and the cells of a row are tab-separated.
                   Dim 列 = Function(r As Integer) 表(r - 1).Split(ChrW(9))
                   Assert.Equal("示範醫療院所請休假資料", 列(1)(0))
                   ' The year is the Minguo year, the Gregorian year minus 1911. For example, 2025
                   ' gives "114年" followed by the two-digit month.
                   Assert.Equal((Today.Year - 1911) & "年" & Today.ToString("MM") & "月 - 全月", 列(2)(0))
                   Assert.Equal({"項", "姓名", "日期", "星期", "假別", "事由", "時數"}, 列(3))
                   ' The expected rows are newest first, the same order as the month list. The
                   ' other month's row and last year's row are not printed.
                   Dim 假 = {({日(平日(0)), 星期名(平日(0).DayOfWeek), "特休", "家庭旅遊", "8"}), ({日(平日(1)), 星期名(平日(1).DayOfWeek), "病假", "看診", "4"}),
                             ({日(週六), "星期六", "事假", "搬家", "8"})}.OrderByDescending(Function(a) a(0)).ToArray()
                   For i = 0 To 2
                       Assert.Equal({CStr(i + 1), "王小明"}.Concat(假(i)), 列(4 + i))
                   Next
                   ' Six lines: title, period, header and the three leave rows.
                   Assert.Equal(6, 表.Length)
               End Sub)
    End Sub
End Class
