Imports System.Drawing
Imports System.IO
Imports NORSALIX.My

''' <summary>案件摘要表 (case summary), opened from the main window (CC(6), CC(51)): the case list and its
''' search, pick, new/save/delete, land, blocks, tenants with rent details, solar rows, the customer picker,
''' attachments in the picture catalog, the print and the date helpers.</summary>
Public Class 案件摘要表Tests
    ''' <summary>
    ''' This is the seeded case's number, and Pick picks it by default.
    ''' </summary>
    Const 案 = "YS-20240105-001"
    ''' <summary>
    ''' Serials made during a test embed today's date in this yyyyMMdd form.
    ''' </summary>
    Shared ReadOnly 今 As String = Format(Today, "yyyyMMdd")
    ''' <summary>
    ''' The PDF text is ASCII-encoded once for the class and stored as an attachment's bytes.
    ''' </summary>
    Shared ReadOnly Pdf As Byte() = System.Text.Encoding.ASCII.GetBytes(TwoPagePdf())

    ''' <summary>Logs in with 案件管理系統 (CC6), 案件摘要表 (CC51) and any more permissions given and opens the
    ''' screen from its button (the login's messages dropped).</summary>
    Friend Shared Function Open(ParamArray more() As Integer) As 案件摘要表
        ' Login is at level 01 with permissions 6 and 51; tests pass 14 to save others' cases and
        ' 12 to delete.
        Dim main = Session.LogIn("a", "01", {6, 51}.Concat(more).ToArray())
        main.案件摘要表_bt.PerformClick()
        Dim f = MyProject.Forms.案件摘要表
        ' The case list fills after the screen opens, so the wait for its DataSource comes before
        ' the messages are cleared.
        Ui.WaitUntil(Function() f.清單1_dgv.DataSource IsNot Nothing)
        Ui.Messages.Clear()
        Return f
    End Function

    ''' <summary>Case 案 (店面) by 測試員a: two land rows (lease terms on the first), blocks A1 and A2, tenants
    ''' (S on A1 with rent details, A on A2 with two blue attachments), two solar rows, a red PNG and a PDF;
    ''' case YS-20240106-001 (倉庫) by 測試員b; customers 好市多 and 全聯.</summary>
    Private Shared Sub Seed()
        Db.Reset()
        ' Attachments live in the separate 圖片庫 catalog, which is reset from its own script.
        Db.Reset("圖片庫", "圖片庫.sql")
        ' The second case has a NULL 所有權人 and empty strings; the save tests check that the NULL
        ' stays when a save by a user without permission 14 does nothing.
        Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 所有權人, 製錶, 鄰近地址, 承租公司名, 郵遞區號, 圖片庫, 使用用途) VALUES " &
                "(@p0, N'台中市西屯區一段 12 地號', N'王地主', N'測試員a', N'台中市西屯區福科路 1 號', N'諾沙利', N'407', N'圖片庫', N'店面'), (N'YS-20240106-001', N'桃園市中壢區二段 7 地號', NULL, N'測試員b', N'', N'', N'', N'圖片庫', N'倉庫')", 案)
        ' The first land row holds the lease terms. Its 實際租賃期間 is the blank period "  -  ", and 0
        ' months are stored for it.
        Db.Exec("INSERT INTO 案件摘要_土地 (單據編號, 流水號, 地主, 面積編號, 土地面積, 土地租期, 租期備註, 土地月租, 免租興建期, 建期備註, 取得使用執照日, 備註, 免稅, 暫訂租賃期間, 實際租賃期間, 暫訂租賃月, 實際租賃月) " &
                "VALUES (@p0, N'YT-20240105-001', N'王地主', N'A', N'100', N'10', N'2024/01/01 - 2034/01/01', N'50000', N'6', N'2024/01/01 - 2024/07/01', N'2024/06/01', N'一號地', 1, N'2024/07/01 - 2034/07/01', N'  -  ', N'120', N'0')", 案)
        ' The second land row has only a landowner, a code and an area, so its pickers load blank.
        Db.Exec("INSERT INTO 案件摘要_土地 (單據編號, 流水號, 地主, 面積編號, 土地面積) VALUES (@p0, N'YT-20240105-002', N'林地主', N'B', N'200')", 案)
        ' Terms exist only for the first land row (土地流水號). Amounts 3 to 7 are zero, and only two
        ' time ranges are set.
        Db.Exec("INSERT INTO 案件摘要_土地_租賃條件 (流水號, 單據編號, 土地流水號, 租賃條件1時間, 租賃條件2時間, 租賃條件1金額, 租賃條件2金額, 租賃條件3金額, 租賃條件4金額, 租賃條件5金額, 租賃條件6金額, 租賃條件7金額) " &
                "VALUES (N'YTJ-2024010500001', @p0, N'YT-20240105-001', N'2024/01/01 - 2027/01/01', N'2027/01/01 - 2030/01/01', N'50000', N'52000', N'0', N'0', N'0', N'0', N'0')", 案)
        ' The blocks are 50 and 30.5 坪, so the block total shows 80.50. A2's 簽約日 is a single
        ' space, which shows as a blank picker.
        Db.Exec("INSERT INTO 案件摘要_建坪 (單據編號, 流水號, 建坪編號, 坪數, 面寬, 深度, 使用用途, 簽約日, 其他約定事項) VALUES " &
                "(@p0, N'YS-20240105-011', N'A1', N'50', N'10', N'20', N'店面', N'2024/03/01', N'不得轉租'), (@p0, N'YS-20240105-012', N'A2', N'30.5', N'8', N'20', N'倉庫', N' ', N'')", 案)
        Db.Exec("INSERT INTO 客戶資料表 (流水號, 客戶名稱, 類別, 訪談編號, 集團) VALUES (N'CU-001', N'好市多', N'量販', N'', N''), (N'CU-002', N'全聯', N'超市', N'', N'')")
        ' 建坪編號 here holds the block's 流水號 (YS-…-011), not its code A1, and 承租客 holds the
        ' customer's 流水號. The second tenant has blank dates and the blank period.
        Db.Exec("INSERT INTO 案件摘要_承租 (單據編號, 建坪編號, 流水號, 承租狀態, 承租客, 聯絡人1, 租期開始, 租期結束, 免租期, 租金, [押金/保證金]) VALUES " &
                "(@p0, N'YS-20240105-011', N'YD-20240105-001', N'S', N'CU-001', N'張經理', N'2024/03/01', N'2034/02/28', N'2024/03/01 - 2024/05/31', N'80000', N'160000'), " &
                "(@p0, N'YS-20240105-012', N'YD-20240105-002', N'A', N'CU-002', N'', N' ', N' ', N'  -  ', N'0', N'0')", 案)
        ' 租金明細編號 holds the tenant's serial YD-20240105-001, tying these rent details to the first
        ' tenant.
        Db.Exec("INSERT INTO 案件摘要_建坪_租金明細 (單據編號, 建坪編號, 租金明細編號, 流水號, 租金明細1時間, 租金明細2時間, 租金明細1金額, 租金明細2金額, 租金明細3金額, 租金明細4金額, 租金明細5金額) " &
                "VALUES (@p0, N'YD-20240105-001', N'YD-20240105-001', N'YTK-2024010500001', N'2024/06/01 - 2027/05/31', N'2027/06/01 - 2030/05/31', N'80000', N'84000', N'0', N'0', N'0')", 案)
        ' The second solar row has an empty KW and the blank period "  -  ".
        Db.Exec("INSERT INTO 案件摘要_太陽 (單據編號, 流水號, 太陽_KW數, 太陽_租期, 太陽_出租方) VALUES (@p0, N'SP-20240105-001', N'499', N'2024/01/01 - 2044/01/01', N'王地主'), (@p0, N'SP-20240105-002', N'', N'  -  ', N'')", 案)
        ' Both case attachments go to 案件摘要附件 in the 圖片庫 catalog: a red PNG and the two-page PDF.
        Db.ExecIn("圖片庫", "INSERT INTO 案件摘要附件 (流水號, 案件編號, 副檔名, 圖片) VALUES (N'IM-20240105-001', @p0, N'png', @p1), (N'IM-20240105-002', @p0, N'pdf', @p2)", 案, Png(Color.Red), Pdf)
        ' Both tenant attachments belong to the second tenant and share the same blue picture
        ' bytes.
        Db.ExecIn("圖片庫", "INSERT INTO 案件承租附件 (流水號, 承租編號, 圖片) VALUES (N'IM-20240106-001', N'YD-20240105-002', @p0), (N'IM-20240106-002', N'YD-20240105-002', @p0)", Png(Color.Blue))
    End Sub

    Private Shared Function Png(c As Color) As Byte()
        ' A 4×3 bitmap is enough for Color0 to read one pixel; Using disposes the bitmap and the
        ' stream.
        Using b As New Bitmap(4, 3), ms As New MemoryStream()
            Graphics.FromImage(b).Clear(c)
            b.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    Private Shared Function Color0(p As PictureBox) As Integer
        ' Colours are compared as ARGB integers, so a Color built by name and a colour read from a
        ' pixel compare equal.
        Return CType(p.Image, Bitmap).GetPixel(0, 0).ToArgb()
    End Function

    ''' <summary>A person's click on a grid row: the row becomes current, then the grid's CellClick.</summary>
    Private Shared Sub Click(g As DataGridView, row As Integer)
        ' Handlers read the current row, so CurrentCell is set first. It goes on the first visible
        ' column because DataGridView refuses to make a hidden cell current.
        g.CurrentCell = g.Rows(row).Cells(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
        Ui.Raise(g, "OnCellClick", New DataGridViewCellEventArgs(1, row))
    End Sub

    ''' <summary>Picks a case in the list and waits for its attachment lists.</summary>
    Private Shared Sub Pick(f As 案件摘要表, Optional no As String = 案)
        ' IndexOf gives −1 for a case that is not listed, and Rows(−1) then throws.
        Click(f.清單1_dgv, Array.IndexOf(Col(f.清單1_dgv, "單據編號"), no))
        ' Pick waits until both 計算分流1 and 計算分流2 are disabled; the attachment lists are loaded by
        ' then.
        Ui.WaitUntil(Function() Not f.計算分流1.Enabled And Not f.計算分流2.Enabled)
        Ui.Messages.Clear()
    End Sub

    Private Shared Function Col(g As DataGridView, name As String) As String()
        ' Cells(name) throws when the grid has no column of that name.
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(name).Value.ToString()).ToArray()
    End Function

    Private Shared Function Items(c As ComboBox) As String()
        Return c.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    ''' <summary>The values of every row a query returns, in order.</summary>
    Private Shared Function Got(catalog As String, sql As String, ParamArray v() As Object) As Object()
        ' All returned rows are flattened into one array, so two rows of three columns give six
        ' values in row order.
        Return Db.QueryIn(catalog, sql, v).Rows.Cast(Of DataRow).SelectMany(Function(r) r.ItemArray).ToArray()
    End Function

    Private Shared Function Count(table As String) As Integer
        ' Counts are read from the NORSALIX catalog, as the first (and only) value of the COUNT
        ' query.
        Return CInt(Got("NORSALIX", "SELECT COUNT(*) FROM " & table)(0))
    End Function

    ''' <summary>Answers 開啟檔案 as a person does: a new file's path typed into the name box, then Open (after a
    ''' moment: Mono's dialog hangs if closed while it still draws thumbnails of the pictures in its folder).
    ''' The files stand in a folder of their own, since the dialog opens on the last folder picked, and a
    ''' temp folder full of pictures keeps it drawing for longer than the moment.</summary>
    Private Shared Function Choose(name As String, bytes As Byte()) As Action(Of Form)
        ' CreateDirectory returns the folder when it already exists, and WriteAllBytes overwrites
        ' an earlier file of the same name, so reruns reuse the folder.
        Dim file = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "norsalix-attachments")).FullName, name)
        IO.File.WriteAllBytes(file, bytes)
        Return Sub(d)
                   Ui.Pump(1)
                   ' The file-name box is the dialog's one editable (DropDown) combo; typing a
                   ' full path there selects the file.
                   d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   ' The dialog's AcceptButton is its Open button.
                   CType(d.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Answers the next YES-confirmed delete.</summary>
    Private Shared Sub YES(Optional typed As String = "YES")
        Ui.Answer(MsgBoxResult.Yes, typed)
    End Sub

    <Fact>
    Public Sub OpensFromItsButtonWithItsTabsGridsAndTheCaseList()
        Ui.Run(
            Sub()
                ' This test seeds only two 總表 rows, enough for the list and the tabs.
                Db.Reset()
                Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 製錶, 圖片庫) VALUES (N'YS-20240105-001', N'台中市西屯區一段 12 地號', N'測試員a', N'圖片庫')")
                Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 製錶, 圖片庫) VALUES (N'YS-20240106-001', N'桃園市中壢區二段 7 地號', N'測試員a', N'圖片庫')")
                Dim f = Open()
                Dim main = MyProject.Forms.NORSALIX
                ' The screen opens inside the main window, maximized, and hides the main window's
                ' 流程空間 panel until it closes.
                Assert.Same(main, f.MdiParent)
                Assert.Equal(FormWindowState.Maximized, f.WindowState)
                Assert.False(main.流程空間_p.Visible)
                Assert.Equal({"土地資訊", "區塊/建物資訊", "承租資訊", "太陽能資訊"}, f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                Assert.True(f.TabPage1.Contains(f.土地_dgv) And f.TabPage1.Contains(f.案件附件_dgv))
                Assert.True(f.TabPage2.Contains(f.區塊_dgv) And f.TabPage3.Contains(f.承租_dgv) And f.TabPage3.Contains(f.附件_dgv))
                Assert.True(f.TabPage4.Contains(f.太陽_dgv) And f.視窗2_pl.Contains(f.清單2_dgv))
                Assert.Equal({"台中市西屯區一段 12 地號", "桃園市中壢區二段 7 地號"},
                             f.清單1_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("地址/地號").Value.ToString))
                ' The status combo starts empty; its third item is the A status text.
                Assert.Equal(New Object() {"", "A:房客開發人員評估確度高,一個月內可簽約"}, {f.承租狀態_cb.Text, f.承租狀態_cb.Items(2)})
                f.Close()
                ' The main window's panel is shown again only after the close is handled, so the
                ' test waits for it.
                Ui.WaitUntil(Function() main.流程空間_p.Visible)
                ' Opening and closing the screen leaves both rows in place.
                Assert.Equal(2, Db.Scalar("SELECT COUNT(*) FROM 案件摘要總表"))
            End Sub)
    End Sub

    <Fact>
    Public Sub CategoriesLoad_SearchFiltersByKeywordAndCategory()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Dim Listed = Function() Col(f.清單1_dgv, "單據編號")
                ' Each category combo lists a blank first, then the distinct 使用用途 values of the
                ' cases (and 類別 values of the customers) in the order asserted.
                Assert.Equal({"", "倉庫", "店面"}, Items(f.分類1_cb))
                Assert.Equal({"", "超市", "量販"}, Items(f.分類2_cb))
                Assert.Equal({案, "YS-20240106-001"}, Listed())
                ' The keyword matches within the address.
                f.關鍵字_tb.Text = "桃園"
                f.查詢1_bt.PerformClick()
                Assert.Equal({"YS-20240106-001"}, Listed())
                f.關鍵字_tb.Text = ""
                ' With the keyword empty, the category alone filters the list.
                f.分類1_cb.SelectedItem = "倉庫"
                f.查詢1_bt.PerformClick()
                Assert.Equal({"YS-20240106-001"}, Listed())
                ' Keyword and category must both match: 台中 is the 店面 case, so with 倉庫 chosen
                ' nothing is listed.
                f.關鍵字_tb.Text = "台中"
                f.查詢1_bt.PerformClick()
                Assert.Empty(Listed())
            End Sub)
    End Sub

    <Fact>
    Public Sub PickLoadsLandTermsBlocksTenantsRentSolarAndAttachments()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Pick(f)
                Assert.Equal({案, "台中市西屯區一段 12 地號", "王地主", "測試員a", "台中市西屯區福科路 1 號", "諾沙利", "407", "圖片庫"},
                             {f.流水號_tb.Text, f.地址3_tb.Text, f.所有權人_tb.Text, f.製錶_tb.Text, f.鄰近地址2_tb.Text, f.承租公司名_tb.Text, f.郵遞區號_tb.Text, 圖片庫})
                ' attachments of the case and of the tenant shown, the first of each shown
                Assert.Equal({"附件-1", "附件-2"}, Col(f.案件附件_dgv, "檔案"))
                ' The tenant attachment list belongs to the tenant shown first, the second tenant,
                ' which has both blue files.
                Assert.Equal({"附件-1", "附件-2"}, Col(f.附件_dgv, "檔案"))
                ' The first attachment of each list is shown in its box, with its serial in the
                ' label beside it.
                Assert.Equal({"IM-20240105-001", "IM-20240106-001"}, {f.附件編碼1_lb.Text, f.附件編碼_lb.Text})
                Assert.Equal({Color.Red.ToArgb(), Color.Blue.ToArgb()}, {Color0(f.附件1_pb), Color0(f.附件_pb)})
                ' land: the first row, its terms, the totals in 坪
                Assert.Equal({"YT-20240105-001", "YT-20240105-002"}, Col(f.土地_dgv, "流水號"))
                ' The area total is 100 + 200 = 300 平米, and 300 × 0.3025 = 90.75 坪. The side
                ' fields show the first land row.
                Assert.Equal({"300.00", "90.75", "王地主", "一號地", "2024/01/01", "2034/01/01", "2024/06/01"}, {f.總平米_tb.Text, f.總坪數_tb.Text, f.地主_tb.Text, f.備註_tb.Text, f.租期開始_dtp.Text, f.租期結束_dtp.Text, f.執照_dtp.Text})
                ' The up-downs take the first row's numbers: term 10 years, rent 50000, rent-free
                ' 6 months, and 暫訂租賃月 120.
                Assert.Equal({10D, 50000D, 6D, 120D}, {f.土地租期_nud.Value, f.土地租金_nud.Value, f.免租_nud.Value, f.暫定租賃期間_nud.Value})
                ' Only two term ranges are stored, so term 3's start picker is blank.
                Assert.Equal({"2024/01/01", "2027/01/01", "2027/01/01", " "}, {f.租賃條件1開始_dtp.Text, f.租賃條件1結束_dtp.Text, f.租賃條件2開始_dtp.Text, f.租賃條件3開始_dtp.CustomFormat})
                Assert.Equal({50000D, 52000D}, {f.土地租金1_nud.Value, f.土地租金2_nud.Value})
                ' blocks
                Assert.Equal({"A1", "A2"}, Col(f.區塊_dgv, "建坪編號"))
                ' The block total is 50 + 30.5 = 80.50; the side fields show block A1.
                Assert.Equal({"80.50", "不得轉租", "店面", "2024/03/01"}, {f.總坪數1_tb.Text, f.其他約定事項_tb.Text, f.用途_cb.Text, f.簽約日_dtp.Text})
                ' tenants, newest first; the other one with its rent details
                Assert.Equal({"A2-全聯", "A1-好市多"}, Col(f.承租_dgv, "承租"))
                ' The tenant shown first is the second tenant, in status A. It has no rent
                ' details, so the detail picker is blank.
                Assert.Equal({"YD-20240105-002", "全聯", "A:房客開發人員評估確度高,一個月內可簽約", " "}, {f.承租編號_tb.Text, f.承租客_tb.Text, f.承租狀態_cb.Text, f.租金明細1開始_dtp.CustomFormat})
                Click(f.承租_dgv, 1)
                ' The first tenant's 免租期 "2024/03/01 - 2024/05/31" is split into start and end
                ' pickers; its rent details fill the detail pickers.
                Assert.Equal({"好市多", "2024/03/01", "2024/05/31", "2024/06/01", "2027/05/31"}, {f.承租客_tb.Text, f.租期開始1_dtp.Text, f.免租結束1_dtp.Text, f.租金明細1開始_dtp.Text, f.租金明細1結束_dtp.Text})
                ' The rent is 80000, and the two detail amounts are 80000 and 84000.
                Assert.Equal({80000D, 80000D, 84000D}, {f.租金_nud.Value, f.租金金額1_nud.Value, f.租金金額2_nud.Value})
                ' solar rows
                Assert.Equal({"檔案-1", "檔案-2"}, Col(f.太陽_dgv, "檔案"))
                ' The first solar row is shown, with its period split into the two pickers.
                Assert.Equal({"SP-20240105-001", "王地主", "499", "2024/01/01", "2044/01/01"}, {f.綠能編號_tb.Text, f.太_出租_tb.Text, f.KW數_tb.Text, f.太陽開始_dtp.Text, f.太陽結束_dtp.Text})
                ' each tab shows only the columns its list keeps visible
                For Each p As TabPage In f.TabControl1.TabPages
                    ' Each tab is shown in turn and messages are pumped before the visible columns
                    ' are read.
                    f.TabControl1.SelectedTab = p
                    Ui.Pump(0.2)
                Next
                ' Visible columns: five on the block list, and one each on the tenant, solar and
                ' tenant attachment lists.
                Assert.Equal({"建坪編號", "備註", "坪數", "面寬(米)", "深度(米)", "承租", "檔案", "檔案"},
                             {f.區塊_dgv, f.承租_dgv, f.太陽_dgv, f.附件_dgv}.SelectMany(Function(g) g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.Name)))
            End Sub)
    End Sub

    <Fact>
    Public Sub NewTakesASerialAndFreeCatalog_DuplicateAddressRefused_ClosingUnaddressedDeletes_NoFreeCatalogStops()
        Ui.Run(
            Sub()
                Seed()
                ' Every catalog is marked full except 圖片庫2, added next, so a new case must take
                ' 圖片庫2.
                Db.Exec("UPDATE 文件資料庫管理 SET 已滿 = 1")
                Db.Exec("INSERT INTO 文件資料庫管理 (文件資料庫, 已滿) VALUES (N'圖片庫2', 0)")
                ' Today's case -004 already exists, so the next serial is -005.
                Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號]) VALUES (@p0, N'舊案')", "YS-" & 今 & "-004")
                Dim f = Open()
                ' 新增 inserts the case at once with an empty address, the user as preparer and the
                ' free catalog. It disables the list and opens the address box until a save
                ' succeeds.
                f.新增_bt.PerformClick()
                Dim no = "YS-" & 今 & "-005"
                Assert.Equal(no, f.流水號_tb.Text)
                Assert.False(f.清單1_dgv.Enabled Or f.地址_tb.ReadOnly)
                Assert.Equal({"", "測試員a", "圖片庫2"}, Got("NORSALIX", "SELECT [地址/地號], 製錶, 圖片庫 FROM 案件摘要總表 WHERE 單據編號 = @p0", no))
                f.地址_tb.Text = "桃園市中壢區二段 7 地號"
                ' An address already used by another case is refused: both address boxes are
                ' cleared and the row keeps its empty address.
                f.確認新增_bt.PerformClick()
                Assert.Equal({"[地址/地號]重複，無法新增[地址/地號]資料!!"}, Ui.Messages)
                Assert.Equal({"", ""}, {f.地址_tb.Text, f.地址2_tb.Text})
                Assert.Equal("", Db.Scalar("SELECT [地址/地號] FROM 案件摘要總表 WHERE 單據編號 = @p0", no))
                ' Closing while the new case still has no address deletes it, leaving only the
                ' older rows.
                f.Close()
                Assert.Equal({案, "YS-20240106-001", "YS-" & 今 & "-004"}, Got("NORSALIX", "SELECT 單據編號 FROM 案件摘要總表 ORDER BY 單據編號"))
            End Sub)
        ' every catalog full: told so, the screen closes, no case is added
        Ui.Run(
            Sub()
                Seed()
                Db.Exec("UPDATE 文件資料庫管理 SET 已滿 = 1")
                Dim f = Open()
                ' With no free catalog, 新增 reports it and disposes the screen, and no case is
                ' added.
                f.新增_bt.PerformClick()
                Assert.Equal({"圖片資料庫已滿，請找系統管理員!!"}, Ui.Messages)
                Assert.True(f.IsDisposed)
                Assert.Equal(2, Count("案件摘要總表"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesOwnCases_OthersOnlyWithCC14()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                f.新增_bt.PerformClick()
                f.地址_tb.Text = "桃園市中壢區二段 7 地號"
                ' The refused duplicate leaves the screen in new-case mode.
                f.確認新增_bt.PerformClick()
                Assert.False(f.清單1_dgv.Enabled Or f.地址_tb.ReadOnly)
                f.地址_tb.Text = "新竹市東區三段 9 地號"
                f.所有權人_tb.Text = "新地主"
                ' A unique address saves. The list is enabled again, the address is read-only, and
                ' the new case is listed third.
                f.確認新增_bt.PerformClick()
                Assert.Equal({"[地址/地號]重複，無法新增[地址/地號]資料!!", "存檔完成!!"}, Ui.Messages)
                Assert.True(f.清單1_dgv.Enabled And f.地址_tb.ReadOnly)
                Assert.Equal(3, f.清單1_dgv.Rows.Count)
                Assert.Equal("新地主", Db.Scalar("SELECT 所有權人 FROM 案件摘要總表 WHERE [地址/地號] = N'新竹市東區三段 9 地號'"))
                ' This case belongs to the other preparer.
                Pick(f, "YS-20240106-001")
                f.所有權人_tb.Text = "別人的地主"
                ' Without permission 14, saving someone else's case does nothing and says nothing;
                ' 所有權人 stays NULL.
                f.確認新增_bt.PerformClick()
                Assert.Empty(Ui.Messages)
                Assert.Equal(DBNull.Value, Db.Scalar("SELECT 所有權人 FROM 案件摘要總表 WHERE 單據編號 = N'YS-20240106-001'"))
            End Sub)
        Ui.Run(
            Sub()
                Seed()
                ' With permission 14 the same save goes through.
                Dim f = Open(14)
                Pick(f, "YS-20240106-001")
                f.所有權人_tb.Text = "別人的地主"
                f.確認新增_bt.PerformClick()
                Assert.Equal({"存檔完成!!"}, Ui.Messages)
                Assert.Equal("別人的地主", Db.Scalar("SELECT 所有權人 FROM 案件摘要總表 WHERE 單據編號 = N'YS-20240106-001'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteNeedsCC12AndATypedYES_ThenTakesTheCaseWithAllItsRows()
        ' These are the case's tables; the counts below follow this order.
        Dim tables = {"案件摘要總表", "案件摘要_土地", "案件摘要_土地_租賃條件", "案件摘要_建坪", "案件摘要_建坪_租金明細", "案件摘要_承租", "案件摘要_太陽"}
        Ui.Run(
            Sub()
                Seed()
                ' Without permission 12, delete only warns.
                Open().刪除_bt.PerformClick()
                Assert.Equal({"沒有刪除資料的權限!!"}, Ui.Messages)
            End Sub)
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open(12)
                Pick(f)
                ' "yes" in lower case and then a No answer both leave every row; the counts match
                ' the seed: 2, 2, 1, 2, 1, 2, 2.
                YES("yes")
                f.刪除_bt.PerformClick()
                Ui.Answer(MsgBoxResult.No)
                f.刪除_bt.PerformClick()
                Assert.Equal({2, 2, 1, 2, 1, 2, 2}, tables.Select(Function(t) Count(t)))
                YES()
                f.刪除_bt.PerformClick()
                Assert.Equal("刪除完成!!", Ui.Messages.Last())
                ' The delete removes the case from every table. Only the other case's 總表 row
                ' remains, since every seeded child row belonged to 案.
                Assert.Equal({1, 0, 0, 0, 0, 0, 0}, tables.Select(Function(t) Count(t)))
                Assert.Equal({"YS-20240106-001"}, Col(f.清單1_dgv, "單據編號"))
            End Sub)
    End Sub

    <Fact>
    Public Sub LandAddsTodaysRowsWithTheirBlock_TotalsInPing_DeleteNeedsYES()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                ' Adding land with no case picked only warns.
                f.土地新增_bt.PerformClick()
                Assert.Equal({"請先選擇 [案件資料] 或是 [新增案件資料]，才能執行後續動作!!"}, Ui.Messages)
                Pick(f)
                Click(f.土地_dgv, 1)
                ' New land rows take the 土地區塊 text, so both get C區.
                f.土地區塊_tb.Text = "C區"
                f.土地新增_bt.PerformClick()
                f.土地新增_bt.PerformClick()
                ' New land serials are "YT-" + today + a three-digit counter, appended after the
                ' seeded rows.
                Assert.Equal({"YT-20240105-001", "YT-20240105-002", "YT-" & 今 & "-001", "YT-" & 今 & "-002"}, Col(f.土地_dgv, "流水號"))
                Assert.Equal("C區", Db.Scalar("SELECT 土地區塊 FROM 案件摘要_土地 WHERE 流水號 = @p0", "YT-" & 今 & "-001"))
                f.土地_dgv.Rows(2).Cells("土地面積(平米)").Value = "330.58"
                ' Raising CellEndEdit on column 4, row 2 commits the edit as a person's Enter
                ' would, and the row's 坪 and the totals are recomputed.
                Ui.Raise(f.土地_dgv, "OnCellEndEdit", New DataGridViewCellEventArgs(4, 2))
                ' 330.58 × 0.3025 = 100.00045, shown as 100.00. The totals are 100 + 200 + 330.58
                ' = 630.58 平米 and 90.75 + 100.00 = 190.75 坪.
                Assert.Equal({"100.00", "630.58", "190.75"}, {f.土地_dgv.Rows(2).Cells("坪數").Value, f.總平米_tb.Text, f.總坪數_tb.Text})
                Click(f.土地_dgv, 3)
                ' "NO" typed after Yes is refused, so all 4 land rows stay.
                YES("NO")
                f.土地刪除_bt.PerformClick()
                Assert.Equal(4, Count("案件摘要_土地"))
                YES()
                ' The row deleted is the current one, today's -002.
                f.土地刪除_bt.PerformClick()
                Assert.Equal({"YT-20240105-001", "YT-20240105-002", "YT-" & 今 & "-001"}, Col(f.土地_dgv, "流水號"))
                ' The edited area was saved with its 坪, both as text.
                Assert.Equal({"330.58", "100.00"}, Got("NORSALIX", "SELECT 土地面積, 坪數 FROM 案件摘要_土地 WHERE 流水號 = @p0", "YT-" & 今 & "-001"))
                Assert.Equal("刪除完成!!", Ui.Messages.Last())
                ' the rows shown after a reload are the rows saved: the first row keeps its own values
                f.確認新增_bt.PerformClick()
                ' Saving after the reload writes each land row from its own values, so the first
                ' row still holds 50000 and 一號地.
                Assert.Equal({"50000", "一號地"}, Got("NORSALIX", "SELECT 土地月租, 備註 FROM 案件摘要_土地 WHERE 流水號 = @p0", "YT-20240105-001"))
            End Sub)
    End Sub

    <Fact>
    Public Sub LandRowChangeSavesTheEditedRow_LeaseTermsSaveOnce()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Pick(f)
                ' The text edited on the first land row is saved when another row is clicked,
                ' before the side fields switch.
                f.備註_tb.Text = "一號地，已改"
                Click(f.土地_dgv, 1)
                Assert.Equal("一號地，已改", Db.Scalar("SELECT 備註 FROM 案件摘要_土地 WHERE 流水號 = N'YT-20240105-001'"))
                ' The second land row has no terms, so its term pickers load blank.
                Assert.Equal({"林地主", " "}, {f.地主_tb.Text, f.租賃條件1開始_dtp.CustomFormat})
                f.租賃條件1開始_dtp.CustomFormat = "yyyy/MM/dd"
                f.租賃條件1開始_dtp.Value = New Date(2025, 1, 1)
                f.租賃條件1結束_dtp.CustomFormat = "yyyy/MM/dd"
                f.租賃條件1結束_dtp.Value = New Date(2028, 1, 1)
                f.土地租金1_nud.Value = 60000
                ' The first save inserts a terms row for this land; the second updates that same
                ' row, so one row remains, holding 61000.
                f.租賃條件存檔_bt.PerformClick()
                f.土地租金1_nud.Value = 61000
                f.租賃條件存檔_bt.PerformClick()
                ' The serial is "YTJ-" + today + a five-digit counter, asserted as 00002. Term 2's
                ' pickers were blank, so its range is saved as "  -  ".
                Assert.Equal({"YTJ-" & 今 & "00002", "2025/01/01 - 2028/01/01", "61000", "  -  "},
                             Got("NORSALIX", "SELECT 流水號, 租賃條件1時間, 租賃條件1金額, 租賃條件2時間 FROM 案件摘要_土地_租賃條件 WHERE 土地流水號 = N'YT-20240105-002'"))
                Assert.Equal("存檔完成!", Ui.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub BlocksAdd_TotalPing_BuildingDetailsSave_DeleteNeedsYES()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Pick(f)
                f.TabControl1.SelectedTab = f.TabPage2
                f.區塊新增_bt.PerformClick()
                ' New blocks also take "YS-" + today + a three-digit counter, like cases.
                f.區塊新增_bt.PerformClick()
                Assert.Equal({"YS-20240105-011", "YS-20240105-012", "YS-" & 今 & "-001", "YS-" & 今 & "-002"}, Col(f.區塊_dgv, "流水號"))
                f.區塊_dgv.Rows(2).Cells("坪數").Value = "19.5"
                ' The block total becomes 50 + 30.5 + 19.5 + 0 = 100.00.
                Ui.Raise(f.區塊_dgv, "OnCellEndEdit", New DataGridViewCellEventArgs(4, 2))
                Assert.Equal("100.00", f.總坪數1_tb.Text)
                Click(f.區塊_dgv, 2)
                f.高度_tb.Text = "7.5"
                f.門牌_tb.Text = "福科路3號"
                ' Building details are saved to the current block. Its blank 簽約日 is saved as a
                ' single space.
                f.建物存檔_bt.PerformClick()
                Assert.Equal({"存檔完成!"}, Ui.Messages)
                Assert.Equal({"7.5", "福科路3號", " "}, Got("NORSALIX", "SELECT 高度, 門牌, 簽約日 FROM 案件摘要_建坪 WHERE 流水號 = @p0", "YS-" & 今 & "-001"))
                Click(f.區塊_dgv, 3)
                YES()
                ' The delete removes the current block, today's -002.
                f.區塊刪除_bt.PerformClick()
                Assert.Equal({"YS-20240105-011", "YS-20240105-012", "YS-" & 今 & "-001"}, Col(f.區塊_dgv, "流水號"))
                ' The block combo lists a blank, "*" and the block codes A1 and A2.
                Assert.Equal({"", "*", "A1", "A2"}, Items(f.區塊_cb))
                ' The edited 坪 was saved as 19.50.
                Assert.Equal("19.50", Db.Scalar("SELECT 坪數 FROM 案件摘要_建坪 WHERE 流水號 = @p0", "YS-" & 今 & "-001"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TenantAddsOnABlock_RentDetailsSaveOnceAndLoad_DeleteSaysDoneOnce()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Pick(f)
                f.TabControl1.SelectedTab = f.TabPage3
                ' Choosing A1 shows its block serial and a size line built from 坪數 (two decimals),
                ' 面寬 and 深度.
                f.區塊_cb.SelectedItem = "A1"
                Assert.Equal({"YS-20240105-011", "50.00 坪 / 面寬10 (米) / 深度20 (米)"}, {f.承租區塊編號_lb.Text, f.面積_tb.Text})
                f.客戶流水_tb.Text = "CU-002"
                ' Status index 0 is saved as S.
                f.承租狀態_cb.SelectedIndex = 0
                f.聯絡人1_tb.Text = "周店長"
                ' The new tenant gets "YD-" + today + -001 and is listed first, labelled A1 plus
                ' the customer's name.
                f.承租新增_bt.PerformClick()
                Dim no = "YD-" & 今 & "-001"
                Assert.Equal(no, f.承租編號_tb.Text)
                Assert.Equal({"A1-全聯", "A2-全聯", "A1-好市多"}, Col(f.承租_dgv, "承租"))
                Assert.Equal({"S", "YS-20240105-011", "CU-002", "周店長"}, Got("NORSALIX", "SELECT 承租狀態, 建坪編號, 承租客, 聯絡人1 FROM 案件摘要_承租 WHERE 流水號 = @p0", no))
                f.租金明細1開始_dtp.CustomFormat = "yyyy/MM/dd"
                f.租金明細1開始_dtp.Value = New Date(2025, 1, 1)
                f.租金明細1結束_dtp.CustomFormat = "yyyy/MM/dd"
                f.租金明細1結束_dtp.Value = New Date(2027, 12, 31)
                f.租金金額1_nud.Value = 90000
                f.承租存檔_bt.PerformClick()
                f.租金金額1_nud.Value = 95000
                ' The first save inserts the rent details and the second updates them, so one row
                ' holds 95000; each save reports 存檔完成!!.
                f.承租存檔_bt.PerformClick()
                Assert.Equal({"存檔完成!!", "存檔完成!!"}, Ui.Messages)
                Assert.Equal({"YTK-" & 今 & "00002", "2025/01/01 - 2027/12/31", "95000"},
                             Got("NORSALIX", "SELECT 流水號, 租金明細1時間, 租金明細1金額 FROM 案件摘要_建坪_租金明細 WHERE 租金明細編號 = @p0", no))
                Click(f.承租_dgv, 2)
                ' Clicking away and back reloads the tenant from the database, showing the saved
                ' detail.
                Click(f.承租_dgv, 0)
                Assert.Equal({"全聯", "2025/01/01", "95000"}, {f.承租客_tb.Text, f.租金明細1開始_dtp.Text, f.租金金額1_nud.Value.ToString()})
                Ui.Messages.Clear()
                YES()
                f.承租刪除_bt.PerformClick()
                ' The delete asks its question and reports 刪除完成!! once.
                Assert.Equal({"請確定是否要刪除選定的承租資料?", "刪除完成!!"}, Ui.Messages)
                Assert.Equal({"A2-全聯", "A1-好市多"}, Col(f.承租_dgv, "承租"))
                ' After the delete the tenant fields are cleared.
                Assert.Equal("", f.承租客_tb.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TenantWithEmptyRentAndDatesShowsZeroAndBlankPickers()
        Ui.Run(
            Sub()
                Seed()
                ' This update stores NULL and empty strings in the second tenant's rent, deposit
                ' and dates.
                Db.Exec("UPDATE 案件摘要_承租 SET 租金 = NULL, [押金/保證金] = N'', 租期開始 = NULL, 租期結束 = N'', 免租期 = NULL WHERE 流水號 = N'YD-20240105-002'")
                Dim f = Open()
                Pick(f)
                ' An empty or NULL rent and deposit show as 0.
                Assert.Equal({"YD-20240105-002", "0", "0"}, {f.承租編號_tb.Text, f.租金_nud.Value.ToString(), f.押金_nud.Value.ToString()})
                ' NULL or empty dates and periods show as blank pickers.
                Assert.Equal({" ", " ", " ", " "}, {f.租期開始1_dtp.CustomFormat, f.租期結束1_dtp.CustomFormat, f.免租開始1_dtp.CustomFormat, f.免租結束1_dtp.CustomFormat})
            End Sub)
    End Sub

    <Fact>
    Public Sub SolarAdds_EditsSaveWithTheCase_DeleteNeedsYES()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Pick(f)
                f.TabControl1.SelectedTab = f.TabPage4
                f.太陽新增_bt.PerformClick()
                ' Each add selects the newest solar row, so 綠能編號 holds -002.
                f.太陽新增_bt.PerformClick()
                Dim no = "SP-" & 今 & "-002"
                Assert.Equal({"SP-20240105-001", "SP-20240105-002", "SP-" & 今 & "-001", no}, Col(f.太陽_dgv, "流水號"))
                Assert.Equal(no, f.綠能編號_tb.Text)
                f.太_出租_tb.Text = "新出租方"
                f.KW數_tb.Text = "600"
                ' 確認新增 also saves the edited solar row with the case.
                f.確認新增_bt.PerformClick()
                Assert.Equal({"新出租方", "600", 案}, Got("NORSALIX", "SELECT 太陽_出租方, 太陽_KW數, 單據編號 FROM 案件摘要_太陽 WHERE 流水號 = @p0", no))
                Click(f.太陽_dgv, 2)
                YES()
                ' The delete removes today's -001, the current row.
                f.太陽刪除_bt.PerformClick()
                Assert.Equal({"SP-20240105-001", "SP-20240105-002", no}, Col(f.太陽_dgv, "流水號"))
            End Sub)
    End Sub

    <Fact>
    Public Sub CustomerPickerListsSearchesAndDoubleClickPicks()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                f.TabControl1.SelectedTab = f.TabPage3
                f.客戶資料表_bt.PerformClick()
                ' Without a case picked, the customer picker only warns.
                Assert.Equal({"請先選擇案件資料，才能繼續後續的操作!!"}, Ui.Messages)
                Pick(f)
                f.客戶資料表_bt.PerformClick()
                Assert.True(f.視窗2_pl.Visible)
                Assert.Equal({"全聯", "好市多"}, Col(f.清單2_dgv, "客戶名稱"))
                f.關鍵字1_tb.Text = "好市"
                f.查詢_bt.PerformClick()
                Assert.Equal({"好市多"}, Col(f.清單2_dgv, "客戶名稱"))
                ' A keyword containing an apostrophe gives an empty list.
                f.關鍵字1_tb.Text = "O'Neil"
                f.查詢_bt.PerformClick()
                Assert.Empty(Col(f.清單2_dgv, "客戶名稱"))
                f.關鍵字1_tb.Text = ""
                ' Choosing a category filters at once, without pressing 查詢.
                f.分類2_cb.SelectedItem = "超市"
                Assert.Equal({"全聯"}, Col(f.清單2_dgv, "客戶名稱"))
                ' A double-click copies the customer's name and serial to the tenant fields and
                ' hides the picker.
                Ui.Raise(f.清單2_dgv, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
                Assert.Equal({"全聯", "CU-002"}, {f.承租客_tb.Text, f.客戶流水_tb.Text})
                Assert.False(f.視窗2_pl.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub CaseAttachmentsGoToTheCatalog_AreShownAndDeleted()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Pick(f)
                ' Choose answers the file dialog that 讀取資料夾路徑1 opens.
                Ui.Answer(Choose("case-new.png", Png(Color.Green)))
                f.讀取資料夾路徑1_bt.PerformClick()
                ' The ".Pdf" extension is stored as "pdf".
                Ui.Answer(Choose("case-new.Pdf", Pdf))
                f.讀取資料夾路徑1_bt.PerformClick()
                ' The import finishes after the click returns, so the test waits for 4 rows.
                Ui.WaitUntil(Function() f.案件附件_dgv.Rows.Count = 4)
                Assert.Equal({"附件導入系統完成!!", "附件導入系統完成!!"}, Ui.Messages)
                Assert.Equal({"IM-" & 今 & "-001", 案, "png", "IM-" & 今 & "-002", 案, "pdf"},
                             Got("圖片庫", "SELECT 流水號, 案件編號, 副檔名 FROM 案件摘要附件 WHERE 流水號 LIKE @p0 ORDER BY 流水號", "%" & 今 & "%"))
                ' The picture is stored byte for byte.
                Assert.Equal(Png(Color.Green), Db.QueryIn("圖片庫", "SELECT 圖片 FROM 案件摘要附件 WHERE 流水號 = @p0", "IM-" & 今 & "-001").Rows(0)(0))
                Click(f.案件附件_dgv, 2)
                Assert.Equal(Color.Green.ToArgb(), Color0(f.附件1_pb))
                Dim shown As Image = Nothing
                Ui.Answer(New Action(Of Form)(Sub(d)
                                                  shown = CType(d, 圖片放大視窗).圖片_pb.Image
                                                  d.Close()
                                              End Sub))
                ' Clicking the box opens 圖片放大視窗 showing the same Image object.
                Ui.Raise(f.附件1_pb, "OnClick", EventArgs.Empty)
                Assert.Same(f.附件1_pb.Image, shown)
                Click(f.案件附件_dgv, 3)
                Dim pages = 0
                Ui.Answer(New Action(Of Form)(Sub(d)
                                                  pages = CType(d, PDF預覽).頁面_pl.Controls.Count
                                                  d.Close()
                                              End Sub))
                ' For a PDF, clicking the box opens PDF預覽, with one control per page: 2 here.
                Ui.Raise(f.附件1_pb, "OnClick", EventArgs.Empty)
                ' PDF_lb shows the attachment's extension.
                Assert.Equal({"pdf", "2"}, {f.PDF_lb.Text, pages.ToString()})
                Click(f.案件附件_dgv, 2)
                YES()
                f.刪除附件1_bt.PerformClick()
                Ui.WaitUntil(Function() f.案件附件_dgv.Rows.Count = 3)
                Assert.Equal("刪除完成!!", Ui.Messages.Last())
                ' Only today's PNG was deleted; the seeded rows and today's PDF remain.
                Assert.Equal({"IM-20240105-001", "IM-20240105-002", "IM-" & 今 & "-002"}, Got("圖片庫", "SELECT 流水號 FROM 案件摘要附件 ORDER BY 流水號"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TenantAttachmentsShowInTheTenantBox_DeleteThePickedOne()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Pick(f)
                f.TabControl1.SelectedTab = f.TabPage3
                Ui.Answer(Choose("tenant-new.png", Png(Color.Green)))
                f.讀取資料夾路徑_bt.PerformClick()
                ' The import finishes after the click returns, so the test waits for 3 rows.
                Ui.WaitUntil(Function() f.附件_dgv.Rows.Count = 3)
                Assert.Equal({"附件導入系統完成!!"}, Ui.Messages)
                ' Importing does not change the pictures shown in either box.
                Assert.Equal({Color.Red.ToArgb(), Color.Blue.ToArgb()}, {Color0(f.附件1_pb), Color0(f.附件_pb)})
                Click(f.附件_dgv, 2)
                ' Clicking the new row shows it in the tenant box only; the case box keeps its
                ' picture.
                Assert.Equal({"IM-" & 今 & "-001", "IM-20240105-001", Color.Green.ToArgb().ToString()}, {f.附件編碼_lb.Text, f.附件編碼1_lb.Text, Color0(f.附件_pb).ToString()})
                Ui.Raise(f.附件_pb, "OnClick", EventArgs.Empty)
                ' Clicking the tenant picture hands its Image through 圖片傳遞.
                Assert.Same(f.附件_pb.Image, 圖片傳遞)
                ' Row 1 is the second seeded tenant file, IM-20240106-002, which is the one
                ' deleted.
                Click(f.附件_dgv, 1)
                YES()
                f.刪除附件_bt.PerformClick()
                Ui.WaitUntil(Function() f.附件_dgv.Rows.Count = 2)
                Assert.Equal({"IM-20240106-001", "YD-20240105-002", "IM-" & 今 & "-001", "YD-20240105-002"}, Got("圖片庫", "SELECT 流水號, 承租編號 FROM 案件承租附件 ORDER BY 流水號"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintWritesTheThreeSectionsToTheDesktop()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                f.列印_bt.PerformClick()
                f.TabControl1.SelectedTab = f.TabPage3
                ' 列印 with no case picked warns, and 列印1 on the tenant tab reports 功能開發中.
                f.列印1_bt.PerformClick()
                Assert.Equal({"請先選擇一張摘要表!", "功能開發中"}, Ui.Messages)
                Pick(f)
                ' The file is deleted first so an old one cannot pass. It is read as tab-separated
                ' lines, one per sheet row.
                Dim pdf = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), 案 & "-摘要表.pdf")
                File.Delete(pdf)
                f.列印_bt.PerformClick()
                Dim cells = File.ReadAllLines(pdf).Select(Function(l) l.Split(ChrW(9))).ToArray()
                Dim At = Function(r As Integer, c As Integer) If(r <= cells.Length AndAlso c <= cells(r - 1).Length, cells(r - 1)(c - 1), "")
                ' The title is at B2, the case number at R18, the nearby address at G6 and the
                ' tenant company at G8.
                Assert.Equal({"台中市西屯區一段 12 地號 - 摘要表", 案, "台中市西屯區福科路 1 號", "諾沙利"}, {At(2, 2), At(3, 18), At(6, 7), At(8, 7)})
                ' land: two plots side by side, terms, months
                Assert.Equal({"A - 王地主", "10 年 ,2024/01/01 - 2034/01/01", "50,000:2024/01/01 - 2027/01/01", "52,000:2027/01/01 - 2030/01/01", "", "6 月 ,2024/01/01 - 2024/07/01", "120 月 ,2024/07/01 - 2034/07/01", "0 月 ,  -  ", "B - 林地主"},
                             {At(9, 7), At(10, 7), At(12, 3), At(13, 3), At(14, 3), At(12, 9), At(14, 9), At(18, 9), At(9, 17)})
                ' blocks from row 19: A1 with its signed tenant and that lease's own rent details, A2's tenant unsigned
                Assert.Equal({"建物資訊", "A1", "A2", "好市多", "張經理", "", "80,000:2024/06/01 - 2027/05/31", "84,000:2027/06/01 - 2030/05/31"},
                             {At(19, 2), At(20, 7), At(20, 9), At(22, 7), At(23, 7), At(22, 9), At(28, 7), At(29, 7)})
                ' solar from row 46, 8 rows each
                Assert.Equal({"太陽能資訊", "王地主", "2024/01/01 - 2044/01/01", "太陽能資訊", "  -  "}, {At(46, 2), At(48, 5), At(51, 5), At(54, 2), At(59, 5)})
                Assert.Equal("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & 案 & "-摘要表.pdf", Ui.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub DateHelpersBlankRestoreAndCountTheTerms()
        Ui.Run(
            Sub()
                Seed()
                Dim f = Open()
                Pick(f)
                ' 清除10 blanks term 1's pickers.
                f.清除10_bt.PerformClick()
                Assert.Equal({" ", " "}, {f.租賃條件1開始_dtp.CustomFormat, f.租賃條件1結束_dtp.CustomFormat})
                Ui.Raise(f.租賃條件1開始_dtp, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                ' A mouse-down shows the start again with its old 2024/01/01, while the end stays
                ' blank.
                Assert.Equal({"2024/01/01", " "}, {f.租賃條件1開始_dtp.Text, f.租賃條件1結束_dtp.CustomFormat})
                ' land term in years; the end follows the start
                f.租期結束_dtp.Value = New Date(2030, 6, 10)
                ' From 2024/01/01 to 2030/06/10 are 6 whole years. The end then moves to start + 6
                ' years, 2030/01/01.
                Assert.Equal({6D, New Date(2030, 1, 1)}, {CObj(f.土地租期_nud.Value), CObj(f.租期結束_dtp.Value.Date)})
                f.土地租期_nud.Value = 20
                ' Setting 20 years moves the end to 2044/01/01.
                Assert.Equal(New Date(2044, 1, 1), f.租期結束_dtp.Value.Date)
                ' land rent-free months
                f.免租結束_dtp.Value = New Date(2024, 10, 1)
                ' From the rent-free start 2024/01/01 to 2024/10/01 are 9 months; setting 3 moves
                ' the end to 2024/04/01.
                Assert.Equal(9D, f.免租_nud.Value)
                f.免租_nud.Value = 3
                Assert.Equal(New Date(2024, 4, 1), f.免租結束_dtp.Value.Date)
                ' tenant rent-free days, both ends counted; 0 while a picker is blank
                f.TabControl1.SelectedTab = f.TabPage3
                Click(f.承租_dgv, 1)
                f.免租結束1_dtp.Value = New Date(2024, 3, 10)
                ' Days are counted at both ends: 2024/03/01 to 03/10 gives 10, and 31 days end on
                ' 03/31.
                Assert.Equal(10D, f.免租1_nud.Value)
                f.免租1_nud.Value = 31
                Assert.Equal(New Date(2024, 3, 31), f.免租結束1_dtp.Value.Date)
                f.清除7_bt.PerformClick()
                f.免租開始1_dtp.Value = New Date(2024, 1, 1)
                ' After 清除7 blanks the pickers, the day count stays 0 even when a start is set.
                Assert.Equal(0D, f.免租1_nud.Value)
            End Sub)
    End Sub

    ''' <summary>A letter-size PDF of two pages, each with a line of text.</summary>
    Private Shared Function TwoPagePdf() As String
        ' Six objects: catalog, page tree, two pages sharing one content stream, the stream, and
        ' the font. /Length 41 is the byte count of the stream's text line.
        Dim objs = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R 4 0 R] /Count 2 >>",
                    "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents 5 0 R /Resources << /Font << /F1 6 0 R >> >> >>",
                    "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents 5 0 R /Resources << /Font << /F1 6 0 R >> >> >>",
                    "<< /Length 41 >>" & vbLf & "stream" & vbLf & "BT /F1 24 Tf 72 700 Td (YS summary) Tj ET" & vbLf & "endstream",
                    "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
        Dim pdf As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
        ' Offsets are character positions; the text is ASCII, so they equal the byte offsets the
        ' xref table needs.
        Dim offsets As New List(Of Integer)
        For i = 0 To objs.Length - 1
            ' Each offset is taken before its object is written, pointing at its "n 0 obj" line.
            offsets.Add(pdf.Length)
            pdf.Append(i + 1 & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref = pdf.Length
        ' The "0 7" section has seven entries: free object 0 and the six objects, each entry
        ' padded to ten digits and ending in a space and LF.
        pdf.Append("xref" & vbLf & "0 7" & vbLf & "0000000000 65535 f " & vbLf)
        For Each o In offsets
            pdf.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        ' startxref gives the byte offset where the xref table begins.
        pdf.Append("trailer" & vbLf & "<< /Size 7 /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return pdf.ToString()
    End Function
End Class
