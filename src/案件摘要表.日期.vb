' Keeps the case summary form's date pickers and their linked duration counters in step, and
' handles the customer-list, attachment and delete buttons. Each start/end picker pair drives a
' numeric control: land lease and case lease count whole years, the first rent-free period counts
' inclusive days, and the other rent-free period counts months. Changing either date recomputes
' the count, and changing the count moves the end date from the start date, so the two handlers
' fire each other until the value stops changing. Button handlers first check that a case serial
' number is filled in, then hand off to Set_客戶清單, Set_案件清單 or the SQL_ routines.
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking the picker switches its CustomFormat to yyyy/MM/dd so the chosen date shows in that
    ''' pattern; every MouseDown handler below does the same for its own picker.
    ''' </summary>
    Private Sub 簽約日_dtp_MouseDown(sender As Object, e As EventArgs) Handles 簽約日_dtp.MouseDown
        簽約日_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 建照_dtp_MouseDown(sender As Object, e As EventArgs) Handles 建照_dtp.MouseDown
        建照_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 執照_dtp_MouseDown(sender As Object, e As EventArgs) Handles 執照_dtp.MouseDown
        執照_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub


    Private Sub 太陽開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 太陽開始_dtp.MouseDown
        太陽開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 太陽結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 太陽結束_dtp.MouseDown
        太陽結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 免租開始1_dtp_MouseDown(sender As Object, e As EventArgs) Handles 免租開始1_dtp.MouseDown
        免租開始1_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 免租結束1_dtp_MouseDown(sender As Object, e As EventArgs) Handles 免租結束1_dtp.MouseDown
        免租結束1_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 免租開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 免租開始_dtp.MouseDown
        免租開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 免租結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 免租結束_dtp.MouseDown
        免租結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租期開始1_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租期開始1_dtp.MouseDown
        租期開始1_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租期結束1_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租期結束1_dtp.MouseDown
        租期結束1_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租期開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租期開始_dtp.MouseDown
        租期開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租期結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租期結束_dtp.MouseDown
        租期結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub


    Private Sub 保證金返還日_dtp_MouseDown(sender As Object, e As EventArgs) Handles 保證金返還日_dtp.MouseDown
        保證金返還日_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 興建保證金返還日_dtp_MouseDown(sender As Object, e As EventArgs) Handles 興建保證金返還日_dtp.MouseDown
        興建保證金返還日_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細1開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細1開始_dtp.MouseDown
        租金明細1開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細2開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細2開始_dtp.MouseDown
        租金明細2開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細3開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細3開始_dtp.MouseDown
        租金明細3開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細4開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細4開始_dtp.MouseDown
        租金明細4開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細5開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細5開始_dtp.MouseDown
        租金明細5開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細1結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細1結束_dtp.MouseDown
        租金明細1結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細5結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細5結束_dtp.MouseDown
        租金明細5結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細2結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細2結束_dtp.MouseDown
        租金明細2結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細3結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細3結束_dtp.MouseDown
        租金明細3結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租金明細4結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租金明細4結束_dtp.MouseDown
        租金明細4結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 租期開始_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 租期開始_dtp.ValueChanged
        ' A picker whose Text is a single space counts as blank and forces the count to 0.
        ' Otherwise only the calendar years are subtracted, so 2020/12/31 to 2021/01/01 gives 1.
        ' Assigning a value outside the control's Minimum..Maximum throws, for example when the
        ' end date is before the start date.
        If 租期開始_dtp.Text = " " Or 租期結束_dtp.Text = " " Then
            土地租期_nud.Value = 0
        Else
            土地租期_nud.Value = DateAndTime.Year(租期結束_dtp.Value) - DateAndTime.Year(租期開始_dtp.Value)
        End If
    End Sub

    Private Sub 租期結束_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 租期結束_dtp.ValueChanged
        If 租期開始_dtp.Text = " " Or 租期結束_dtp.Text = " " Then
            土地租期_nud.Value = 0
        Else
            土地租期_nud.Value = DateAndTime.Year(租期結束_dtp.Value) - DateAndTime.Year(租期開始_dtp.Value)
        End If
    End Sub

    ''' <summary>
    ''' The end date is rebuilt from the start date. Start 2020/03/15 with end 2030/01/10 gives 10,
    ''' which moves the end to 2030/03/15. Setting the end re-enters 租期結束_dtp_ValueChanged, which
    ''' gets the same year count; since the value does not change, the loop stops. AddYears turns
    ''' Feb 29 into Feb 28 in non-leap years.
    ''' </summary>
    Private Sub 土地租期_nud_ValueChanged(sender As Object, e As EventArgs) Handles 土地租期_nud.ValueChanged
        租期結束_dtp.Value = 租期開始_dtp.Value.AddYears(Convert.ToInt32(土地租期_nud.Value))
    End Sub

    Private Sub 租期開始1_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 租期開始1_dtp.ValueChanged
        ' This is the same year-difference rule as the land lease, applied to the case lease pair
        ' and 案件租期_nup.
        If 租期開始1_dtp.Text = " " Or 租期結束1_dtp.Text = " " Then
            案件租期_nup.Value = 0
        Else
            案件租期_nup.Value = DateAndTime.Year(租期結束1_dtp.Value) - DateAndTime.Year(租期開始1_dtp.Value)
        End If
    End Sub

    Private Sub 租期結束1_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 租期結束1_dtp.ValueChanged
        If 租期開始1_dtp.Text = " " Or 租期結束1_dtp.Text = " " Then
            案件租期_nup.Value = 0
        Else
            案件租期_nup.Value = DateAndTime.Year(租期結束1_dtp.Value) - DateAndTime.Year(租期開始1_dtp.Value)
        End If
    End Sub

    ''' <summary>
    ''' The case lease end is moved from its start by whole years. The end handler then reproduces
    ''' the same count, which ends the round trip.
    ''' </summary>
    Private Sub 案件租期_nup_ValueChanged(sender As Object, e As EventArgs) Handles 案件租期_nup.ValueChanged
        租期結束1_dtp.Value = 租期開始1_dtp.Value.AddYears(Convert.ToInt32(案件租期_nup.Value))
    End Sub

    Private Sub 免租開始1_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 免租開始1_dtp.ValueChanged
        ' The count is inclusive of both ends: 2024/01/01 to 2024/01/10 is a DateDiff of 9 days,
        ' plus 1, giving 10.
        If 免租開始1_dtp.Text = " " Or 免租結束1_dtp.Text = " " Then
            免租1_nud.Value = 0
        Else
            免租1_nud.Value = DateAndTime.DateDiff(DateInterval.Day, 免租開始1_dtp.Value, 免租結束1_dtp.Value) + 1
        End If

    End Sub

    Private Sub 免租結束1_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 免租結束1_dtp.ValueChanged
        If 免租開始1_dtp.Text = " " Or 免租結束1_dtp.Text = " " Then
            免租1_nud.Value = 0
        Else
            免租1_nud.Value = DateAndTime.DateDiff(DateInterval.Day, 免租開始1_dtp.Value, 免租結束1_dtp.Value) + 1
        End If
    End Sub

    ''' <summary>
    ''' This reverses the inclusive count: 10 sets the end to start plus 9 days, and 0 sets it to
    ''' the day before the start. The end handler then recomputes the same number, so nothing
    ''' further changes.
    ''' </summary>
    Private Sub 免租1_nud_ValueChanged(sender As Object, e As EventArgs) Handles 免租1_nud.ValueChanged
        免租結束1_dtp.Value = 免租開始1_dtp.Value.AddDays(免租1_nud.Value - 1)
    End Sub

    Private Sub 免租開始_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 免租開始_dtp.ValueChanged
        ' 取得兩個日期
        Dim date1 As Date = 免租開始_dtp.Value
        ' Only the year and month are used and the days are ignored: 2024/01/31 to 2024/02/01
        ' gives (0*12)+2-1 = 1 month.
        Dim date2 As Date = 免租結束_dtp.Value

        ' 計算月份數
        Dim monthsApart As Integer = (date2.Year - date1.Year) * 12 + date2.Month - date1.Month

        ' 將月份數顯示在 NumericUpDown 控制項中
        免租_nud.Value = monthsApart
    End Sub

    Private Sub 免租結束_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 免租結束_dtp.ValueChanged
        ' 取得兩個日期
        Dim date1 As Date = 免租開始_dtp.Value
        ' This is the same month count as the start handler, so editing either date gives the same
        ' result.
        Dim date2 As Date = 免租結束_dtp.Value

        ' 計算月份數
        Dim monthsApart As Integer = (date2.Year - date1.Year) * 12 + date2.Month - date1.Month

        ' 將月份數顯示在 NumericUpDown 控制項中
        免租_nud.Value = monthsApart
    End Sub

    Private Sub 免租_nud_ValueChanged(sender As Object, e As EventArgs) Handles 免租_nud.ValueChanged
        ' 取得起始日期和要增加的月份數
        Dim startDate As Date = 免租開始_dtp.Value
        ' AddMonths caps the day at the month's last day: 2024/01/31 plus 1 gives 2024/02/29. The
        ' end handler still computes 1 month, so the value settles.
        Dim monthsToAdd As Integer = Convert.ToInt32(免租_nud.Value)

        ' 計算結果日期
        Dim resultDate As Date = startDate.AddMonths(monthsToAdd)

        ' 將結果日期顯示在 DateTimePicker 控制項中
        免租結束_dtp.Value = resultDate
    End Sub

    Private Sub 客戶資料表_bt_Click(sender As Object, e As EventArgs) Handles 客戶資料表_bt.Click
        ' An empty serial number means no case is selected. The panel is not opened.
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        ' The panel is centred using the form's outer Size. The customer list is loaded only when
        ' the panel first opens; clicking again while it is visible does nothing.
        If 視窗2_pl.Visible = False Then
            視窗2_pl.Location = New Point((Size.Width - 視窗2_pl.Size.Width) / 2, (Size.Height - 視窗2_pl.Size.Height) / 2)
            視窗2_pl.Visible = True
            視窗2_pl.BringToFront()
            Set_客戶清單()
        Else
        End If
    End Sub

    Private Sub 關鍵字1_tb_KeyDown(sender As Object, e As KeyEventArgs) Handles 關鍵字1_tb.KeyDown
        ' Only the Enter key triggers a reload, so the search does not rerun on every keystroke.
        If e.KeyCode = Keys.Enter Then
            Set_客戶清單()
        End If
    End Sub

    Private Sub 分類2_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 分類2_cb.SelectedIndexChanged
        Set_客戶清單()
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_客戶清單()
    End Sub

    ''' <summary>
    ''' This button reloads the case list, unlike 查詢_bt, which reloads the customer list.
    ''' </summary>
    Private Sub 查詢1_bt_Click(sender As Object, e As EventArgs) Handles 查詢1_bt.Click
        Set_案件清單()
    End Sub

    Private Sub 附件1_pb_Click(sender As Object, e As EventArgs) Handles 附件1_pb.Click
        If 附件1_pb.Image IsNot Nothing Then
            ' Unless PDF_lb reads "pdf" or "PDF", the picture box image is handed over through
            ' 圖片傳遞 and shown in the zoom dialog. Any other text skips the database entirely.
            If PDF_lb.Text <> "pdf" And PDF_lb.Text <> "PDF" Then
                圖片傳遞 = 附件1_pb.Image
                圖片放大視窗.ShowDialog()
                Exit Sub
            End If
            Dim file_path As String = Application.StartupPath
            ' The shared connection is closed before the image-database connection routine runs,
            ' and again after the fill.
            conn.Close()
            ' PA2 holds the attachment code. It also names the output file, <startup
            ' folder>\<code>.pdf.
            PA2 = 附件編碼1_lb.Text
            SQL_連線字串_圖片資料庫()
            Dim ds2 As DataSet = New DataSet
            ds2.Clear()
            ' The read routine runs before da.Fill, which then pulls its rows into ds2. Only the
            ' first row's 圖片 column is used.
            SQL_案件摘要附件讀取1()
            da.Fill(ds2)
            ' When there are no rows, nothing is written, yet PDF路徑 is still set and the preview
            ' still opens on whatever file sits at that path.
            If ds2.Tables(0).Rows.Count > 0 Then
                Dim b() As Byte
                Dim rdr = ds2.Tables(0).Rows(0)
                b = rdr("圖片")
                ' FileMode.Create overwrites any earlier file with the same name.
                Dim fs As New IO.FileStream(file_path & "\" & PA2 & ".pdf", IO.FileMode.Create)
                fs.Write(b, 0, b.Length)
                fs.Close()
            End If
            conn.Close()
            PDF路徑 = file_path & "\" & PA2 & ".pdf"
            PDF預覽.ShowDialog()
        End If
    End Sub

    Private Sub 附件_pb_Click(sender As Object, e As EventArgs) Handles 附件_pb.Click
        ' When there is no image, the click does nothing.
        If 附件_pb.Image IsNot Nothing Then
            圖片傳遞 = 附件_pb.Image
            圖片放大視窗.ShowDialog()
            Exit Sub
        End If
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        ' Deletion passes four gates in order: CC(12), a selected serial number, a Yes/No prompt,
        ' and the user typing YES exactly.
        If CC(12) = False Then
            MsgBox("沒有刪除資料的權限!!")
            Exit Sub
        End If
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("請確定是否要刪除選定的案件資料?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = System.Windows.Forms.DialogResult.Yes Then
            ' If the user cancels the InputBox, it returns an empty string, so nothing is deleted.
            PA11 = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!", "")
            If PA11 = "YES" Then
                ' The summary record is removed first, then its land, building-area, lease and
                ' solar records. The case list is reloaded afterwards so the deleted case
                ' disappears.
                SQL_案件摘要總表刪除()
                SQL_案件摘要_土地刪除()
                SQL_案件摘要_建坪刪除()
                SQL_案件摘要_承租刪除()
                SQL_案件摘要_太陽刪除()
                Set_案件清單()
                MsgBox("刪除完成!!")
            End If

        End If

    End Sub

    ''' <summary>
    ''' With every argument Missing, Excel inserts one new worksheet before the active sheet and
    ''' returns it.
    ''' </summary>
    Private Shared Function 新增工作表(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add(System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
    End Function
End Class
