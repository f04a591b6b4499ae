Imports System.IO
Imports NORSALIX.My

''' <summary>公函 (official letters), opened from the main window (公函 CC(81), 公函審核 CC(82)): the four
''' lists, search, pick, new, save, delete, void, print through the Excel stand-in, submit, return, approve.</summary>
Public Class 公函Tests
    ''' <summary>The company row and two letters in each list: saved (11310002 printed), under review,
    ''' approved and voided; logs in at the level given and opens 公函 from its main-window button (the login's messages dropped).</summary>
    Private Shared Function Open(Optional level As String = "00") As 公函
        Db.Reset()
        ' These are the company fields that the form shows at its top.
        Db.Exec("UPDATE 系統預設值 SET 公司名稱 = N'諾沙利股份有限公司', 地址 = N'臺北市中正區重慶南路1號', 電話 = N'02-2345-6789', 傳真 = N'02-2345-6790', 簡稱 = N'諾沙'")
        ' The fields are number, recipient, subject, 已儲存, 已作廢, 已送審 and 已核准. This places 0001–0002
        ' in the saved list, 0003–0004 under review, 0005–0006 approved and 0007–0008 voided. 0008
        ' counts as voided even though its other flags are set.
        For Each t In {({"11310001", "甲公司", "屋頂租約續約", "0", "0", "0", "0"}), ({"11310002", "乙公司", "設備維修通知", "1", "0", "0", "0"}),
                       ({"11310003", "丙公司", "用電申請", "0", "0", "1", "0"}), ({"11310004", "丁公司", "合約變更", "0", "0", "1", "0"}),
                       ({"11310005", "戊公司", "付款通知", "1", "0", "1", "1"}), ({"11310006", "己公司", "會議通知", "1", "0", "1", "1"}),
                       ({"11310007", "庚公司", "土地租約終止", "0", "1", "0", "0"}), ({"11310008", "辛公司", "變更地址", "1", "1", "1", "0"})}
            ' The recipient (@p1) is also used as 正本. Every letter gets the same date, title and
            ' handler.
            Db.Exec("INSERT INTO 公函控制表 (流水號, 發文日期, 承辦人, 受文者, 速別, 密等及解密條件, 附件, 主旨, 說明, 正本, 副本, 已儲存, 已作廢, 手機, 標題, 已核准, 核准人, 核准日期, 已送審, 送審日期) " &
                    "VALUES (@p0, N'2024/10/01', N'王小明', @p1, N'普通件', N'普通', N'租約影本', @p2, N'', @p1, N'本公司', @p3, @p4, N'0912345678', N'諾沙利股份有限公司', @p6, N'', N'', @p5, N'')",
                    t(0), t(1), t(2), CInt(t(3)), CInt(t(4)), CInt(t(5)), CInt(t(6)))
        Next
        ' CC81 and CC82 are both set, so both of the main window's letter buttons work.
        Session.LogIn("u1", level, 81, 82).公函_bt.PerformClick()
        Ui.Messages.Clear()
        Return MyProject.Forms.公函
    End Function

    Private Shared Function Listed(f As 公函) As String()
        Return f.控制表_dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("發文字號").Value.ToString()).ToArray()
    End Function

    ''' <summary>A person's click on the letter's row: the grid's own CellClick.</summary>
    Private Shared Sub Pick(f As 公函, no As String)
        Dim row = Array.IndexOf(Listed(f), no)
        Assert.True(row >= 0, no & " not listed")
        Ui.Raise(f.控制表_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    Private Shared Function Row(no As String) As DataRow
        ' Rows(0) throws when the number is missing, which fails the test.
        Return Db.Query("SELECT * FROM 公函控制表 WHERE 流水號 = @p0", no).Rows(0)
    End Function

    <Fact>
    Public Sub OpensOnSavedLetters_EachListShowsItsPanel_公函審核OpensOnReview()
        Ui.Run(
            Sub()
                Dim f = Open()
                Assert.True(f.Visible)
                Assert.Equal({"諾沙利股份有限公司", "臺北市中正區重慶南路1號", "02-2345-6789", "02-2345-6790", "諾沙"}, {f.公司名稱.Text, f.地址.Text, f.電話.Text, f.傳真.Text, f.簡稱.Text})
                ' Each list runs newest number first.
                Assert.Equal({"11310002", "11310001"}, Listed(f))
                Assert.Equal({True, False, False}, {f.公函申請_pl.Visible, f.公函審核_pl.Visible, f.公函核准_pl.Visible})
                ' The main window's 公函審核 button switches the already open form to the review list.
                MyProject.Forms.NORSALIX.公函審核_bt.PerformClick()
                Assert.True(f.審核中的公函_rb.Checked)
                Assert.Equal({"11310004", "11310003"}, Listed(f))
                Assert.Equal({False, True, False}, {f.公函申請_pl.Visible, f.公函審核_pl.Visible, f.公函核准_pl.Visible})
                f.已過審_rb.PerformClick()
                Assert.Equal({"11310006", "11310005"}, Listed(f))
                Assert.Equal({False, False, True}, {f.公函申請_pl.Visible, f.公函審核_pl.Visible, f.公函核准_pl.Visible})
                f.已作廢的公函_rb.PerformClick()
                Assert.Equal({"11310008", "11310007"}, Listed(f))
                ' The voided list shows none of the three action panels.
                Assert.Equal({False, False, False}, {f.公函申請_pl.Visible, f.公函審核_pl.Visible, f.公函核准_pl.Visible})
                Assert.Empty(Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub SearchKeepsToTheTickedList()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' The answer goes to the search InputBox. "租約" also matches 11310007, but that
                ' letter is voided, so only the saved list's 11310001 is shown.
                Ui.Answer("租約")
                f.查詢_tb.PerformClick()
                Assert.Equal({"11310001"}, Listed(f))
                f.已作廢的公函_rb.PerformClick()
                Assert.Equal({"11310007"}, Listed(f))
                Ui.Answer("辛公司")
                f.查詢_tb.PerformClick()
                Assert.Equal({"11310008"}, Listed(f))
                ' An empty search lists the whole ticked list again.
                Ui.Answer("")
                f.查詢_tb.PerformClick()
                Assert.Equal({"11310008", "11310007"}, Listed(f))
            End Sub)
    End Sub

    <Fact>
    Public Sub PickFillsTheLetter_APrintedOneIsLockedBelowLevel00()
        Ui.Run(
            Sub()
                ' The level is 05, below 00, so the lock on printed letters applies.
                Dim f = Open("05")
                Pick(f, "11310001")
                Assert.Equal({"11310001", "諾沙利股份有限公司", "甲公司", "普通件", "普通", "租約影本", "屋頂租約續約", "甲公司", "本公司", "王小明", "0912345678"},
                             {f.單號_tb.Text, f.標題_tb.Text, f.受文者_tb.Text, f.速別_tb.Text, f.密等_tb.Text, f.附件_tb.Text, f.主旨_tb.Text, f.正本_tb.Text, f.副本_tb.Text, f.承辦人_tb.Text, f.手機_tb.Text})
                Assert.Equal(New Date(2024, 10, 1), f.選擇日期_dtp.Value.Date)
                Assert.True(f.儲存_bt.Enabled And f.刪除_bt.Enabled And f.作廢_bt.Enabled)
                Pick(f, "11310002")
                Assert.Equal("乙公司", f.受文者_tb.Text)
                ' 11310002 has 已儲存 set, so at this level saving and deleting are disabled while
                ' voiding stays available.
                Assert.False(f.儲存_bt.Enabled Or f.刪除_bt.Enabled)
                Assert.True(f.作廢_bt.Enabled)
                f.已作廢的公函_rb.PerformClick()
                Pick(f, "11310007")
                ' In the voided list, picking a letter leaves the title box empty and disables all
                ' three buttons.
                Assert.Equal({"庚公司", ""}, {f.受文者_tb.Text, f.標題_tb.Text})
                Assert.False(f.儲存_bt.Enabled Or f.刪除_bt.Enabled Or f.作廢_bt.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewTakesTodaysFirstFreeNumber()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' The number prefix is the Minguo year followed by MMdd. For example, 2024-10-01
                ' gives "1131001", and the last two digits count up.
                Dim today = (Date.Today.Year - 1911) & Date.Today.ToString("MMdd")
                Db.Exec("INSERT INTO 公函控制表 (流水號, 發文日期, 已儲存, 已作廢, 已核准, 已送審) VALUES (@p0, N'2024/10/01', 0, 0, 0, 0)", today & "01")
                f.新增_bt.PerformClick()
                ' Suffix 01 is taken, so the first free one is 02. The next new letter gets 03.
                Assert.Equal(today & "02", f.單號_tb.Text)
                f.新增_bt.PerformClick()
                Assert.Equal(today & "03", f.單號_tb.Text)
                Assert.Equal("", f.受文者_tb.Text)
                ' New letters join the saved list at the top.
                Assert.Equal({today & "03", today & "02", today & "01", "11310002", "11310001"}, Listed(f))
                Dim r = Row(today & "03")
                ' A new row is dated today and is neither saved nor submitted.
                Assert.Equal({Date.Today.ToString("yyyy/MM/dd"), "False", "False"}, {r("發文日期").ToString(), r("已儲存").ToString(), r("已送審").ToString()})
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesThePickedLetter()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "11310001")
                f.受文者_tb.Text = "甲股份有限公司"
                f.主旨_tb.Text = "屋頂租約續約事宜"
                f.說明_rtb.Text = "一、續約五年。" & vbLf & "二、租金不變。"
                f.選擇日期_dtp.Value = New Date(2024, 10, 15)
                f.儲存_bt.PerformClick()
                Dim r = Row("11310001")
                Assert.Equal({"甲股份有限公司", "屋頂租約續約事宜", "一、續約五年。" & vbLf & "二、租金不變。", "2024/10/15"},
                             {r("受文者").ToString(), r("主旨").ToString(), r("說明").ToString(), r("發文日期").ToString()})
                ' Only the picked letter's row changes.
                Assert.Equal("乙公司", Row("11310002")("受文者"))
                Assert.Contains("儲存成功!!", Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePickedLetterOnlyOnYes()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "11310002")
                ' With no queued answer the confirm box closes with OK, which is not Yes, so
                ' nothing is deleted.
                f.刪除_bt.PerformClick()
                Assert.Equal({"11310002", "11310001"}, Listed(f))
                Ui.Answer(MsgBoxResult.Yes)
                f.刪除_bt.PerformClick()
                Assert.Equal({"11310001"}, Listed(f))
                ' Eight letters were seeded, so one deletion leaves seven.
                Assert.Equal(7, CInt(Db.Scalar("SELECT COUNT(*) FROM 公函控制表")))
            End Sub)
    End Sub

    <Fact>
    Public Sub VoidFromTheSavedList()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "11310001")
                Ui.Answer(MsgBoxResult.Yes)
                f.作廢_bt.PerformClick()
                Assert.Equal({"11310002"}, Listed(f))
                f.已作廢的公函_rb.PerformClick()
                Assert.Equal({"11310008", "11310007", "11310001"}, Listed(f))
                Assert.Contains("作廢成功!!", Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintNeedsALetter_ThenWritesItToTheDesktopAndLocksIt()
        Ui.Run(
            Sub()
                Dim f = Open("05")
                Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                f.列印_bt.PerformClick()
                ' Without a picked letter, printing stops with a message, and no file is named
                ' with an empty number.
                Assert.Equal({"請先選擇要列印的公函"}, Ui.Messages)
                Assert.False(File.Exists(Path.Combine(desktop, "-公函.pdf")))

                Dim pdf = Path.Combine(desktop, "11310001-公函.pdf")
                File.Delete(pdf)
                Pick(f, "11310001")
                Dim 第一點 = "一、本公司承租貴公司廠房屋頂設置太陽能發電設備，原租約將於明年底到期，敬請惠予同意續約並函復本公司，以利辦理後續相關事宜。"
                f.說明_rtb.Text = 第一點 & vbLf & "二、檢附原租約影本一份。"
                f.列印_bt.PerformClick()
                Dim cells = File.ReadAllLines(pdf).Select(Function(l) l.Split(ChrW(9))).ToArray()
                ' Cells are counted from 1. A column past the end of a row reads as "".
                Dim At = Function(r As Integer, c As Integer) If(c <= cells(r - 1).Length, cells(r - 1)(c - 1), "")
                Assert.Equal("諾沙利股份有限公司   函", At(1, 1))
                ' 2024/10/01 prints as Minguo year 113, with the month and day not zero-padded.
                Assert.Equal({"甲公司", "中華民國113年10月1日", "諾沙字第 11310001 號", "屋頂租約續約"}, {At(5, 5), At(6, 4), At(7, 4), At(11, 3)})
                ' 說明 wraps by the font: the first point takes more than one row, the second its own.
                Dim 列 = 12
                Dim 接回 = ""
                ' Column 3 is joined row by row from row 12 until the first point is whole again.
                Do While 接回.Length < 第一點.Length
                    接回 &= At(列, 3)
                    列 += 1
                Loop
                Assert.Equal(第一點, 接回)
                ' A row number past 13 proves the first point spread over at least two rows.
                Assert.True(列 > 13)
                Assert.Equal({"二、檢附原租約影本一份。", "正本：", "甲公司", "副本：", "本公司"}, {At(列, 3), At(列 + 1, 1), At(列 + 1, 2), At(列 + 2, 1), At(列 + 2, 2)})
                Assert.Equal("以存檔至桌面 。" & vbCrLf & "檔案名稱：11310001-公函.pdf", Ui.Messages.Last())
                ' Printing sets 已儲存 on the printed letter only, which locks it as in the pick
                ' test.
                Assert.Equal({True, False}, {CBool(Row("11310001")("已儲存")), CBool(Row("11310003")("已儲存"))})
                Assert.False(f.儲存_bt.Enabled Or f.刪除_bt.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub SubmitNeedsATypedYES()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, "11310001")
                ' Yes answers the confirm box and "yes" is typed into the InputBox. Lowercase is
                ' refused, so the letter stays unsubmitted.
                Ui.Answer(MsgBoxResult.Yes, "yes")
                f.送審確認_bt.PerformClick()
                Assert.False(CBool(Row("11310001")("已送審")))
                Assert.Equal({"11310002", "11310001"}, Listed(f))
                Ui.Answer(MsgBoxResult.Yes, "YES")
                f.送審確認_bt.PerformClick()
                Assert.Equal({"True", Date.Today.ToString("yyyy/MM/dd")}, {Row("11310001")("已送審").ToString(), Row("11310001")("送審日期").ToString()})
                Assert.Equal({"11310002"}, Listed(f))
                ' Only the uppercase attempt succeeds, so the success message appears once.
                Assert.Equal(1, Ui.Messages.Where(Function(m) m = "公函已送審!!").Count())
                f.審核中的公函_rb.PerformClick()
                Assert.Equal({"11310004", "11310003", "11310001"}, Listed(f))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReturnSendsTheLetterBackToTheSavedList()
        Ui.Run(
            Sub()
                Dim f = Open()
                MyProject.Forms.NORSALIX.公函審核_bt.PerformClick()
                Pick(f, "11310003")
                Ui.Answer(MsgBoxResult.Yes)
                f.公函退件_bt.PerformClick()
                Assert.Equal({"11310004"}, Listed(f))
                ' Returning clears 已送審, which moves the letter back to the saved list.
                Assert.False(CBool(Row("11310003")("已送審")))
                f.已儲存的公函_rb.PerformClick()
                Assert.Equal({"11310003", "11310002", "11310001"}, Listed(f))
            End Sub)
    End Sub

    <Fact>
    Public Sub ApproveMovesTheLetterToTheApprovedList()
        Ui.Run(
            Sub()
                Dim f = Open()
                MyProject.Forms.NORSALIX.公函審核_bt.PerformClick()
                Pick(f, "11310004")
                Ui.Answer(MsgBoxResult.Yes)
                f.審核通過_bt.PerformClick()
                Assert.Equal({"11310003"}, Listed(f))
                Dim r = Row("11310004")
                ' 核准人 is the logged-in user's name, which Session.LogIn sets to "測試員u1".
                Assert.Equal({"True", Date.Today.ToString("yyyy/MM/dd"), "測試員u1"}, {r("已核准").ToString(), r("核准日期").ToString(), r("核准人").ToString()})
                f.已過審_rb.PerformClick()
                Assert.Equal({"11310006", "11310005", "11310004"}, Listed(f))
            End Sub)
    End Sub
End Class
