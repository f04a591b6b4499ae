' Builds a printable case summary for the selected record in a new Excel workbook, then exports it
' as a PDF to the desktop and opens it. The form's text boxes fill the header. Each land grid row,
' with its lease conditions read from the database, fills half of a 10-row band. Building grid
' rows fill 27-row bands of five columns, joined to tenant rows from the leasing grid. Each solar
' grid row fills an 8-row block. Each section starts where the one before it ends, and those start
' rows and band counts are passed on to the formatting step.
Imports microsoft.office.interop
Imports System.Runtime.InteropServices.Marshal
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click
        ' The serial-number box is the guard for "a summary is selected"; it also names the PDF,
        ' so an empty value would give a file named only "-摘要表.pdf".
        If 流水號_tb.Text = "" Then MsgBox("請先選擇一張摘要表!") : Exit Sub

        ' Each click starts its own Excel instance, which is quit and released at the end, also
        ' when a step of the filling or the export fails.
        xlApp = CreateObject("Excel.Application", "")
        ' The new workbook and the sheet made from it are held in the xlApp/xlBook/xlSheet fields
        ' rather than locals, and the Finally block below releases all three.
        xlBook = xlApp.Workbooks.Add
        ' Declared outside the Try so the browser-launch block after Finally can rebuild the same
        ' PDF path.
        Dim Desktop As String
        Try

            xlApp.DisplayAlerts = True '是否要出現提示訊息
            xlBook.Activate()
            ' Every cell write below goes to the sheet returned here, so it must be activated
            ' before anything is filled.
            xlSheet = 新增工作表(xlBook)
            xlSheet.Activate() '有多個工作表時用來指定啟用哪個工作表，沒有此行則複製內容直接貼入啟用的工作表
            ' Excel is shown and maximized while the sheet is still being filled, so the user
            ' watches the data arrive.
            xlApp.Visible = True
            '縮放Excel視窗
            '此為最大化
            xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

            ' Rows 2 to 8 hold the fixed header: title, serial number, then four label/value pairs
            ' per row, with labels in columns 2 and 12 and values in columns 7 and 17.
            xlSheet.Cells(2, 2) = 地址_tb.Text & " - 摘要表"
            xlSheet.Cells(3, 18) = 流水號_tb.Text
            xlSheet.Cells(4, 2) = "土地資訊"
            xlSheet.Cells(5, 2) = "地　　　號"
            xlSheet.Cells(5, 7) = 地址_tb.Text
            xlSheet.Cells(5, 12) = "使用分區"
            xlSheet.Cells(5, 17) = 使用分區_tb.Text
            xlSheet.Cells(6, 2) = "鄰近地址"
            xlSheet.Cells(6, 7) = 鄰近地址_tb.Text
            xlSheet.Cells(6, 12) = "建蔽、容積率"
            xlSheet.Cells(6, 17) = 建蔽容積率_tb.Text
            xlSheet.Cells(7, 2) = "所有權人"
            xlSheet.Cells(7, 7) = 所有權人_tb.Text
            xlSheet.Cells(7, 12) = "聯 絡 人"
            xlSheet.Cells(7, 17) = 聯絡人_tb.Text
            xlSheet.Cells(8, 2) = "承租公司名"
            xlSheet.Cells(8, 7) = 承租公司名_tb.Text
            xlSheet.Cells(8, 12) = "起造人"
            xlSheet.Cells(8, 17) = 起造人_tb.Text

            ' First sheet row of the land section, right under the header; the building section
            ' start below is computed from this same 9.
            Dim 土地格數 As Integer = 9
            ' Two land rows share one band, so 5 land rows give Ceiling(2.5) = 3 bands; the count
            ' is passed to 格式設定.
            Dim 土地區塊行數 As Integer = Math.Ceiling(土地_dgv.Rows.Count / 2)
            For z = 0 To 土地_dgv.Rows.Count - 1
                ' Band index for this grid row: z = 0 and 1 give k = 0 (rows 9 to 18), z = 2 and 3
                ' give k = 1 (rows 19 to 28), and so on.
                Dim k As Integer = Math.Ceiling((z + 1) / 2) - 1 '坐標起算點
                ' Even rows go in the left half (columns 2 to 9) and odd rows in the right half,
                ' which repeats the same layout shifted by 10 columns.
                If z Mod 2 = 0 Then

                    xlSheet.Cells(土地格數 + (10 * k), 2) = "土地區塊"
                    xlSheet.Cells(土地格數 + (10 * k), 7) = 土地_dgv.Rows(z).Cells("面積編號").Value.ToString & " - " & 土地_dgv.Rows(z).Cells("地主").Value.ToString
                    xlSheet.Cells(土地格數 + 1 + (10 * k), 2) = "土地租期"
                    xlSheet.Cells(土地格數 + 1 + (10 * k), 7) = 土地_dgv.Rows(z).Cells("土地租期").Value.ToString & " 年 ," & 土地_dgv.Rows(z).Cells("租期備註").Value.ToString
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 2) = "租賃條件"
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 3) = "租金(調幅3年4%)"
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 5) = "(未)稅"
                    ' A DBNull tax-free value leaves the tick cell empty; otherwise only the text
                    ' "True" writes the " V " mark.
                    If IsDBNull(土地_dgv.Rows(z).Cells("免稅").Value) Then
                    Else
                        If 土地_dgv.Rows(z).Cells("免稅").Value.ToString = "True" Then xlSheet.Cells(土地格數 + 2 + (10 * k), 6) = " V "
                    End If
                    ' The lease-condition query is keyed by this land row's document number and
                    ' serial, and dr is read right after it, so the call must leave dr on that
                    ' query's result. Only its first row is used.
                    SQL_案件土地_租賃條件清單(土地_dgv.Rows(z).Cells("單據編號").Value.ToString, 土地_dgv.Rows(z).Cells("流水號").Value.ToString)
                    ' If the query gives no row, the condition cells stay blank and the rest of
                    ' the block is still filled.
                    If dr.Read Then
                        Dim y1 = dr("租賃條件1時間").ToString, x1 = dr("租賃條件1金額").ToString
                        ' A condition is written only when its time text is non-empty and does not
                        ' start with "  -  ". The amount is parsed as Single, rounded into an
                        ' Integer and grouped, so "12000" with time "T" becomes "12,000:T".
                        ' Conditions 1 to 7 land in band rows +3 to +9 under the column-3 label.
                        If String.IsNullOrEmpty(y1) = True OrElse y1.Substring(0, 5) = "  -  " Then Else Dim xx1 As Integer = Single.Parse(x1) : xlSheet.Cells(土地格數 + 3 + (10 * k), 3) = xx1.ToString("#,##0") & ":" & y1

                        Dim y2 = dr("租賃條件2時間").ToString, x2 = dr("租賃條件2金額").ToString
                        If String.IsNullOrEmpty(y2) = True OrElse y2.Substring(0, 5) = "  -  " Then Else Dim xx2 As Integer = Single.Parse(x2) : xlSheet.Cells(土地格數 + 4 + (10 * k), 3) = xx2.ToString("#,##0") & ":" & y2

                        Dim y3 = dr("租賃條件3時間").ToString, x3 = dr("租賃條件3金額").ToString
                        If String.IsNullOrEmpty(y3) = True OrElse y3.Substring(0, 5) = "  -  " Then Else Dim xx3 As Integer = Single.Parse(x3) : xlSheet.Cells(土地格數 + 5 + (10 * k), 3) = xx3.ToString("#,##0") & ":" & y3

                        Dim y4 = dr("租賃條件4時間").ToString, x4 = dr("租賃條件4金額").ToString
                        If String.IsNullOrEmpty(y4) = True OrElse y4.Substring(0, 5) = "  -  " Then Else Dim xx4 As Integer = Single.Parse(x4) : xlSheet.Cells(土地格數 + 6 + (10 * k), 3) = xx4.ToString("#,##0") & ":" & y4

                        Dim y5 = dr("租賃條件5時間").ToString, x5 = dr("租賃條件5金額").ToString
                        If String.IsNullOrEmpty(y5) = True OrElse y5.Substring(0, 5) = "  -  " Then Else Dim xx5 As Integer = Single.Parse(x5) : xlSheet.Cells(土地格數 + 7 + (10 * k), 3) = xx5.ToString("#,##0") & ":" & y5

                        Dim y6 = dr("租賃條件6時間").ToString, x6 = dr("租賃條件6金額").ToString
                        If String.IsNullOrEmpty(y6) = True OrElse y6.Substring(0, 5) = "  -  " Then Else Dim xx6 As Integer = Single.Parse(x6) : xlSheet.Cells(土地格數 + 8 + (10 * k), 3) = xx6.ToString("#,##0") & ":" & y6

                        Dim y7 = dr("租賃條件7時間").ToString, x7 = dr("租賃條件7金額").ToString
                        If String.IsNullOrEmpty(y7) = True OrElse y7.Substring(0, 5) = "  -  " Then Else Dim xx7 As Integer = Single.Parse(x7) : xlSheet.Cells(土地格數 + 9 + (10 * k), 3) = xx7.ToString("#,##0") & ":" & y7
                    End If

                    ' Deposit, construction deposit and rent-free period share band rows +2 and +3
                    ' in columns 7, 8 and 9, next to the condition list in columns 3 to 6.
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 7) = "押金(保證金)"
                    xlSheet.Cells(土地格數 + 3 + (10 * k), 7) = 土地_dgv.Rows(z).Cells("押金/保證金").Value.ToString
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 8) = "興建保證金"
                    xlSheet.Cells(土地格數 + 3 + (10 * k), 8) = 土地_dgv.Rows(z).Cells("興建保證金").Value.ToString

                    xlSheet.Cells(土地格數 + 2 + (10 * k), 9) = "免租興建期"
                    xlSheet.Cells(土地格數 + 3 + (10 * k), 9) = 土地_dgv.Rows(z).Cells("免租興建期").Value.ToString & " 月 ," & 土地_dgv.Rows(z).Cells("建期備註").Value.ToString
                    xlSheet.Cells(土地格數 + 4 + (10 * k), 9) = "暫定租賃期間"
                    xlSheet.Cells(土地格數 + 5 + (10 * k), 9) = 土地_dgv.Rows(z).Cells("暫訂租賃月").Value.ToString & " 月 ," & 土地_dgv.Rows(z).Cells("暫訂租賃期間").Value.ToString

                    ' Row +6 carries fixed return-rule texts; row 98's vbCrLf puts a line break
                    ' inside one cell.
                    xlSheet.Cells(土地格數 + 6 + (10 * k), 7) = "屆期7日內返還"
                    xlSheet.Cells(土地格數 + 6 + (10 * k), 8) = "使照核發" & vbCrLf & "3日內交還"
                    xlSheet.Cells(土地格數 + 6 + (10 * k), 9) = "期限內依實際營業日為準"

                    ' The return dates and the actual lease period sit in band rows +8 and +9, the
                    ' last two rows of the 10-row band.
                    xlSheet.Cells(土地格數 + 8 + (10 * k), 7) = "返還日"
                    xlSheet.Cells(土地格數 + 9 + (10 * k), 7) = 土地_dgv.Rows(z).Cells("保證金返還日").Value.ToString
                    xlSheet.Cells(土地格數 + 8 + (10 * k), 8) = "返還日"
                    xlSheet.Cells(土地格數 + 9 + (10 * k), 8) = 土地_dgv.Rows(z).Cells("興建保證金返還日").Value.ToString

                    xlSheet.Cells(土地格數 + 8 + (10 * k), 9) = "實際租賃期間"
                    xlSheet.Cells(土地格數 + 9 + (10 * k), 9) = 土地_dgv.Rows(z).Cells("實際租賃月").Value.ToString & " 月 ," & 土地_dgv.Rows(z).Cells("實際租賃期間").Value.ToString

                Else
                    ' Mirror of the even-row block with each column raised by 10 (2→12, 3→13, 7→17
                    ' and so on), and the same band rows.
                    xlSheet.Cells(土地格數 + (10 * k), 12) = "土地區塊"
                    xlSheet.Cells(土地格數 + (10 * k), 17) = 土地_dgv.Rows(z).Cells("面積編號").Value.ToString & " - " & 土地_dgv.Rows(z).Cells("地主").Value.ToString
                    xlSheet.Cells(土地格數 + 1 + (10 * k), 12) = "土地租期"
                    xlSheet.Cells(土地格數 + 1 + (10 * k), 17) = 土地_dgv.Rows(z).Cells("土地租期").Value.ToString & " 年 ," & 土地_dgv.Rows(z).Cells("租期備註").Value.ToString
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 12) = "租賃條件"
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 13) = "租金(調幅3年4%)"
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 15) = "(未)稅"
                    If IsDBNull(土地_dgv.Rows(z).Cells("免稅").Value) Then
                    Else
                        If 土地_dgv.Rows(z).Cells("免稅").Value.ToString = "True" Then xlSheet.Cells(土地格數 + 2 + (10 * k), 16) = " V "
                    End If
                    ' Same query and parsing as the left half; the shared dr is re-pointed for
                    ' this row before it is read.
                    SQL_案件土地_租賃條件清單(土地_dgv.Rows(z).Cells("單據編號").Value.ToString, 土地_dgv.Rows(z).Cells("流水號").Value.ToString)
                    If dr.Read Then
                        Dim y1 = dr("租賃條件1時間").ToString, x1 = dr("租賃條件1金額").ToString
                        ' Same skip rule and "amount:time" format as the left half, in column 13
                        ' instead of 3.
                        If String.IsNullOrEmpty(y1) = True OrElse y1.Substring(0, 5) = "  -  " Then Else Dim xx1 As Integer = Single.Parse(x1) : xlSheet.Cells(土地格數 + 3 + (10 * k), 13) = xx1.ToString("#,##0") & ":" & y1

                        Dim y2 = dr("租賃條件2時間").ToString, x2 = dr("租賃條件2金額").ToString
                        If String.IsNullOrEmpty(y2) = True OrElse y2.Substring(0, 5) = "  -  " Then Else Dim xx2 As Integer = Single.Parse(x2) : xlSheet.Cells(土地格數 + 4 + (10 * k), 13) = xx2.ToString("#,##0") & ":" & y2

                        Dim y3 = dr("租賃條件3時間").ToString, x3 = dr("租賃條件3金額").ToString
                        If String.IsNullOrEmpty(y3) = True OrElse y3.Substring(0, 5) = "  -  " Then Else Dim xx3 As Integer = Single.Parse(x3) : xlSheet.Cells(土地格數 + 5 + (10 * k), 13) = xx3.ToString("#,##0") & ":" & y3

                        Dim y4 = dr("租賃條件4時間").ToString, x4 = dr("租賃條件4金額").ToString
                        If String.IsNullOrEmpty(y4) = True OrElse y4.Substring(0, 5) = "  -  " Then Else Dim xx4 As Integer = Single.Parse(x4) : xlSheet.Cells(土地格數 + 6 + (10 * k), 13) = xx4.ToString("#,##0") & ":" & y4

                        Dim y5 = dr("租賃條件5時間").ToString, x5 = dr("租賃條件5金額").ToString
                        If String.IsNullOrEmpty(y5) = True OrElse y5.Substring(0, 5) = "  -  " Then Else Dim xx5 As Integer = Single.Parse(x5) : xlSheet.Cells(土地格數 + 7 + (10 * k), 13) = xx5.ToString("#,##0") & ":" & y5

                        Dim y6 = dr("租賃條件6時間").ToString, x6 = dr("租賃條件6金額").ToString
                        If String.IsNullOrEmpty(y6) = True OrElse y6.Substring(0, 5) = "  -  " Then Else Dim xx6 As Integer = Single.Parse(x6) : xlSheet.Cells(土地格數 + 8 + (10 * k), 13) = xx6.ToString("#,##0") & ":" & y6

                        Dim y7 = dr("租賃條件7時間").ToString, x7 = dr("租賃條件7金額").ToString
                        If String.IsNullOrEmpty(y7) = True OrElse y7.Substring(0, 5) = "  -  " Then Else Dim xx7 As Integer = Single.Parse(x7) : xlSheet.Cells(土地格數 + 9 + (10 * k), 13) = xx7.ToString("#,##0") & ":" & y7
                    End If

                    ' Same deposit, period and return-date fields as the left half, in columns 17
                    ' to 19.
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 17) = "押金(保證金)"
                    xlSheet.Cells(土地格數 + 3 + (10 * k), 17) = 土地_dgv.Rows(z).Cells("押金/保證金").Value.ToString
                    xlSheet.Cells(土地格數 + 2 + (10 * k), 18) = "興建保證金"
                    xlSheet.Cells(土地格數 + 3 + (10 * k), 18) = 土地_dgv.Rows(z).Cells("興建保證金").Value.ToString

                    xlSheet.Cells(土地格數 + 2 + (10 * k), 19) = "免租興建期"
                    xlSheet.Cells(土地格數 + 3 + (10 * k), 19) = 土地_dgv.Rows(z).Cells("免租興建期").Value.ToString & " 月 ," & 土地_dgv.Rows(z).Cells("建期備註").Value.ToString
                    xlSheet.Cells(土地格數 + 4 + (10 * k), 19) = "暫定租賃期間"
                    xlSheet.Cells(土地格數 + 5 + (10 * k), 19) = 土地_dgv.Rows(z).Cells("暫訂租賃月").Value.ToString & " 月 ," & 土地_dgv.Rows(z).Cells("暫訂租賃期間").Value.ToString

                    xlSheet.Cells(土地格數 + 6 + (10 * k), 17) = "屆期7日內返還"
                    xlSheet.Cells(土地格數 + 6 + (10 * k), 18) = "使照核發" & vbCrLf & "3日內交還"
                    xlSheet.Cells(土地格數 + 6 + (10 * k), 19) = "期限內依實際營業日為準"

                    xlSheet.Cells(土地格數 + 8 + (10 * k), 17) = "返還日"
                    xlSheet.Cells(土地格數 + 9 + (10 * k), 17) = 土地_dgv.Rows(z).Cells("保證金返還日").Value.ToString
                    xlSheet.Cells(土地格數 + 8 + (10 * k), 18) = "返還日"
                    xlSheet.Cells(土地格數 + 9 + (10 * k), 18) = 土地_dgv.Rows(z).Cells("興建保證金返還日").Value.ToString

                    xlSheet.Cells(土地格數 + 8 + (10 * k), 19) = "實際租賃期間"
                    xlSheet.Cells(土地格數 + 9 + (10 * k), 19) = 土地_dgv.Rows(z).Cells("實際租賃月").Value.ToString & " 月 ," & 土地_dgv.Rows(z).Cells("實際租賃期間").Value.ToString

                End If
            Next
            ' The building section starts right after the last land band: 3 land rows give
            ' Ceiling(1.5)*10 + 9 = 29.
            Dim 建物格數 As Double = Math.Ceiling(土地_dgv.Rows.Count / 2) * 10 + 9
            ' Five building rows per 27-row band, so 7 rows give 2 bands; zero rows give 0 and
            ' skip both loops.
            Dim 建物區塊行數 As Integer = Math.Ceiling(區塊_dgv.Rows.Count / 5)
            For h = 0 To 建物區塊行數 - 1
                ' Pass one writes only the left-column labels of each band, at offsets 0 to 26
                ' from the band's first row.
                xlSheet.Cells(建物格數 + (27 * h), 2) = "建物資訊"
                xlSheet.Cells(建物格數 + 1 + (27 * h), 2) = "編(戶)號"
                xlSheet.Cells(建物格數 + 2 + (27 * h), 2) = "項     目"
                xlSheet.Cells(建物格數 + 3 + (27 * h), 2) = "客  戶  名  稱"
                xlSheet.Cells(建物格數 + 4 + (27 * h), 2) = "聯    絡    人"
                xlSheet.Cells(建物格數 + 5 + (27 * h), 2) = "電　　　　　話"
                xlSheet.Cells(建物格數 + 6 + (27 * h), 2) = "租賃條件"
                xlSheet.Cells(建物格數 + 6 + (27 * h), 3) = "簽　約　日"
                xlSheet.Cells(建物格數 + 7 + (27 * h), 3) = "免租興建期"
                xlSheet.Cells(建物格數 + 8 + (27 * h), 3) = "押金(保證金)"
                xlSheet.Cells(建物格數 + 9 + (27 * h), 3) = "租　金　明　細"
                xlSheet.Cells(建物格數 + 14 + (27 * h), 3) = "其他約定事項"
                xlSheet.Cells(建物格數 + 15 + (27 * h), 2) = "建 物 規 劃"
                xlSheet.Cells(建物格數 + 15 + (27 * h), 3) = "面積"
                xlSheet.Cells(建物格數 + 15 + (27 * h), 5) = "土地"
                xlSheet.Cells(建物格數 + 16 + (27 * h), 5) = "建物"
                xlSheet.Cells(建物格數 + 17 + (27 * h), 3) = "面　　　　寬"
                xlSheet.Cells(建物格數 + 18 + (27 * h), 3) = "深　　　　度"
                xlSheet.Cells(建物格數 + 19 + (27 * h), 3) = "高　　　　度"
                xlSheet.Cells(建物格數 + 20 + (27 * h), 3) = "滴　水　高　度"
                xlSheet.Cells(建物格數 + 21 + (27 * h), 3) = "屋　面　方　向"
                xlSheet.Cells(建物格數 + 22 + (27 * h), 2) = "使　用　用　途"
                xlSheet.Cells(建物格數 + 23 + (27 * h), 2) = "建　照　號　碼"
                xlSheet.Cells(建物格數 + 24 + (27 * h), 2) = "使用執照號碼"
                xlSheet.Cells(建物格數 + 25 + (27 * h), 2) = "門　　　　牌"
                xlSheet.Cells(建物格數 + 26 + (27 * h), 2) = "建        號"
            Next

            ' Pass two fills the five value columns of each band with building rows 5y to 5y+4.
            For y = 0 To 建物區塊行數 - 1
                ' Value columns for the five building rows of a band, between and to the right of
                ' the label columns 2 and 3.
                Dim X() As Integer = {7, 9, 12, 16, 19}
                For j = 0 To 4
                    ' Offsets +1 and +6 and +14 to +26 take data straight from the building row;
                    ' offsets +3 to +5, +7, +8 and +9 to +13 are filled from the tenant match
                    ' below.
                    xlSheet.Cells(建物格數 + 1 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("建坪編號").Value.ToString
                    xlSheet.Cells(建物格數 + 6 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("簽約日").Value.ToString
                    xlSheet.Cells(建物格數 + 14 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("其他約定事項").Value.ToString
                    xlSheet.Cells(建物格數 + 15 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("面積土地").Value.ToString
                    xlSheet.Cells(建物格數 + 16 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("面積建物").Value.ToString
                    xlSheet.Cells(建物格數 + 17 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("面寬(米)").Value.ToString
                    xlSheet.Cells(建物格數 + 18 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("深度(米)").Value.ToString
                    xlSheet.Cells(建物格數 + 19 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("高度").Value.ToString
                    xlSheet.Cells(建物格數 + 20 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("滴水高度").Value.ToString
                    xlSheet.Cells(建物格數 + 21 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("屋面方向").Value.ToString
                    xlSheet.Cells(建物格數 + 22 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("使用用途").Value.ToString
                    xlSheet.Cells(建物格數 + 23 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("建照號碼").Value.ToString
                    xlSheet.Cells(建物格數 + 24 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("使用執照號碼").Value.ToString
                    xlSheet.Cells(建物格數 + 25 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("門牌").Value.ToString
                    xlSheet.Cells(建物格數 + 26 + (27 * y), X(j Mod 5)) = 區塊_dgv.Rows(j + (5 * y)).Cells("建號").Value.ToString

                    ' Every leasing row is scanned for each building row. A match needs status "S"
                    ' and a 建坪號 equal to this building row's 流水號; if several rows match, the last
                    ' one's values stay in the cells.
                    For z = 0 To 承租_dgv.Rows.Count - 1
                        If 承租_dgv.Rows(z).Cells("承租狀態").Value.ToString = "S" And 承租_dgv.Rows(z).Cells("建坪號").Value.ToString = 區塊_dgv.Rows(j + (5 * y)).Cells("流水號").Value.ToString Then
                            xlSheet.Cells(建物格數 + 3 + (27 * y), X(j Mod 5)) = 承租_dgv.Rows(z).Cells("客戶名稱").Value.ToString
                            xlSheet.Cells(建物格數 + 4 + (27 * y), X(j Mod 5)) = 承租_dgv.Rows(z).Cells("聯絡人1").Value.ToString
                            xlSheet.Cells(建物格數 + 5 + (27 * y), X(j Mod 5)) = 承租_dgv.Rows(z).Cells("電話1").Value.ToString
                            xlSheet.Cells(建物格數 + 7 + (27 * y), X(j Mod 5)) = 承租_dgv.Rows(z).Cells("免租期").Value.ToString
                            xlSheet.Cells(建物格數 + 8 + (27 * y), X(j Mod 5)) = 承租_dgv.Rows(z).Cells("押金/保證金").Value.ToString

                            ' The same serial value is passed as both the second and third
                            ' argument, and dr is again read right after the call.
                            SQL_案件承租明細查詢(承租_dgv.Rows(z).Cells("單據編號").Value.ToString, 承租_dgv.Rows(z).Cells("流水號").Value.ToString, 承租_dgv.Rows(z).Cells("流水號").Value.ToString)
                            If dr.Read Then
                                Dim y1 = dr("租金明細1時間").ToString, x1 = dr("租金明細1金額").ToString
                                ' Rent details 1 to 5 use the lease-condition rule: skip empty or
                                ' "  -  " time text, otherwise write "amount:time" with the amount
                                ' rounded and grouped, in band rows +9 to +13.
                                If String.IsNullOrEmpty(y1) = True OrElse y1.Substring(0, 5) = "  -  " Then Else Dim xx1 As Integer = Single.Parse(x1) : xlSheet.Cells(建物格數 + 9 + (27 * y), X(j Mod 5)) = xx1.ToString("#,##0") & ":" & y1

                                Dim y2 = dr("租金明細2時間").ToString, x2 = dr("租金明細2金額").ToString
                                If String.IsNullOrEmpty(y2) = True OrElse y2.Substring(0, 5) = "  -  " Then Else Dim xx2 As Integer = Single.Parse(x2) : xlSheet.Cells(建物格數 + 10 + (27 * y), X(j Mod 5)) = xx2.ToString("#,##0") & ":" & y2

                                Dim y3 = dr("租金明細3時間").ToString, x3 = dr("租金明細3金額").ToString
                                If String.IsNullOrEmpty(y3) = True OrElse y3.Substring(0, 5) = "  -  " Then Else Dim xx3 As Integer = Single.Parse(x3) : xlSheet.Cells(建物格數 + 11 + (27 * y), X(j Mod 5)) = xx3.ToString("#,##0") & ":" & y3

                                Dim y4 = dr("租金明細4時間").ToString, x4 = dr("租金明細4金額").ToString
                                If String.IsNullOrEmpty(y4) = True OrElse y4.Substring(0, 5) = "  -  " Then Else Dim xx4 As Integer = Single.Parse(x4) : xlSheet.Cells(建物格數 + 12 + (27 * y), X(j Mod 5)) = xx4.ToString("#,##0") & ":" & y4

                                Dim y5 = dr("租金明細5時間").ToString, x5 = dr("租金明細5金額").ToString
                                If String.IsNullOrEmpty(y5) = True OrElse y5.Substring(0, 5) = "  -  " Then Else Dim xx5 As Integer = Single.Parse(x5) : xlSheet.Cells(建物格數 + 13 + (27 * y), X(j Mod 5)) = xx5.ToString("#,##0") & ":" & y5
                            End If
                        End If
                    Next

                    ' Ends the inner loop at the last building row, so a partly filled band reads
                    ' no row past the grid's end. With 7 rows, y = 1 stops after j = 1, since 1 +
                    ' 5 = 6 = 7 − 1.
                    If j + (5 * y) >= 區塊_dgv.Rows.Count - 1 Then
                        Exit For
                    End If
                Next
            Next
            '-------摘要
            Dim 太陽能格數 As Integer = 建物格數 + Math.Ceiling(區塊_dgv.Rows.Count / 5) * 27
            For z = 0 To 太陽_dgv.Rows.Count - 1
                ' Labels sit in column 2, values mostly in column 5, and the two contact names in
                ' column 12 beside labels in column 11.
                xlSheet.Cells(太陽能格數 + (8 * z), 2) = "太陽能資訊"
                xlSheet.Cells(太陽能格數 + 1 + (8 * z), 2) = "饋 線 狀 態"
                xlSheet.Cells(太陽能格數 + 1 + (8 * z), 5) = 太陽_dgv.Rows(z).Cells("太陽_饋線狀態").Value.ToString
                xlSheet.Cells(太陽能格數 + 2 + (8 * z), 2) = "出  租  方"
                xlSheet.Cells(太陽能格數 + 2 + (8 * z), 5) = 太陽_dgv.Rows(z).Cells("太陽_出租方").Value.ToString
                xlSheet.Cells(太陽能格數 + 2 + (8 * z), 11) = "聯 絡 人"
                xlSheet.Cells(太陽能格數 + 2 + (8 * z), 12) = 太陽_dgv.Rows(z).Cells("太陽_出租人").Value.ToString
                xlSheet.Cells(太陽能格數 + 3 + (8 * z), 2) = "承  租  方"
                xlSheet.Cells(太陽能格數 + 3 + (8 * z), 5) = 太陽_dgv.Rows(z).Cells("太陽_承租方").Value.ToString
                xlSheet.Cells(太陽能格數 + 3 + (8 * z), 11) = "聯 絡 人"
                xlSheet.Cells(太陽能格數 + 3 + (8 * z), 12) = 太陽_dgv.Rows(z).Cells("太陽_承租人").Value.ToString
                xlSheet.Cells(太陽能格數 + 4 + (8 * z), 2) = "KW數"
                xlSheet.Cells(太陽能格數 + 4 + (8 * z), 5) = 太陽_dgv.Rows(z).Cells("太陽_KW數").Value.ToString
                xlSheet.Cells(太陽能格數 + 5 + (8 * z), 2) = "租      期"
                xlSheet.Cells(太陽能格數 + 5 + (8 * z), 5) = 太陽_dgv.Rows(z).Cells("太陽_租期").Value.ToString
                xlSheet.Cells(太陽能格數 + 6 + (8 * z), 2) = "租金條件(%)"
                xlSheet.Cells(太陽能格數 + 6 + (8 * z), 5) = 太陽_dgv.Rows(z).Cells("太陽_租金%").Value.ToString
                xlSheet.Cells(太陽能格數 + 7 + (8 * z), 2) = "並 聯 起 租"
                xlSheet.Cells(太陽能格數 + 7 + (8 * z), 5) = 太陽_dgv.Rows(z).Cells("太陽_並聯起租").Value.ToString
            Next

            ' The solar band count is just the row count, since each solar row is one band.
            Dim 太陽能行數 As Integer = 太陽_dgv.Rows.Count
            ' 格式設定 receives the same start rows and band counts that were used above to place the data.
            格式設定(xlApp, xlSheet, 土地格數, 建物格數, 建物區塊行數, 太陽能格數, 土地區塊行數, 太陽能行數)
            插入標誌(xlApp, xlSheet)
            '--------------------------------
            xlApp.Sheets(2).Delete()
            xlSheet.PageSetup.PrintArea = ""

            Desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' The PDF goes to the user's desktop as "<serial>-摘要表.pdf"; the launch block below
            ' rebuilds this exact path, so both must change together.
            xlBook.Sheets(1).ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, Desktop & "\" & 流水號_tb.Text & "-摘要表.pdf", Excel.XlFixedFormatQuality.xlQualityStandard, True)

            ' Once the export is done, all cells are selected and the window is minimized; the
            ' workbook is then closed in Finally.
            xlApp.Cells.Select()
            xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        Finally
            ' Closes without saving, so the workbook itself is discarded and only the exported PDF
            ' remains.
            xlBook.Close(False)

            ' Each COM wrapper is released child-first (sheet, then book), Excel is told to quit,
            ' and then the application wrapper is released.
            If IsComObject(xlSheet) Then ReleaseComObject(xlSheet)
            If IsComObject(xlBook) Then ReleaseComObject(xlBook)
            xlApp.Quit()
            If IsComObject(xlApp) Then ReleaseComObject(xlApp)
            ' The fields are cleared and the collector is run and drained so no leftover wrapper
            ' keeps the Excel process alive after this click.
            xlSheet = Nothing
            xlBook = Nothing
            xlApp = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try
        '-----------
        Try
            ' Reached only when the export block finished without an exception; a failure above
            ' leaves the method after the Finally cleanup.
            Dim pdfPath As String = Desktop & "\" & 流水號_tb.Text & "-摘要表.pdf"
            Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
            ' Browser fallback order: Chrome, then Edge under Program Files (x86), then Edge under
            ' Program Files. The quoted path argument keeps spaces in the file name intact.
            If System.IO.File.Exists(chromePath) Then
                System.Diagnostics.Process.Start(chromePath, """" & pdfPath & """")
            Else
                ' 如果 Chrome 不存在，嘗試使用 Edge
                Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
                If System.IO.File.Exists(edgePath) Then
                    System.Diagnostics.Process.Start(edgePath, """" & pdfPath & """")
                Else
                    Dim defaultPath As String = "C:\Program Files\Microsoft\Edge\Application\msedge.exe"
                    If System.IO.File.Exists(defaultPath) Then
                        System.Diagnostics.Process.Start(defaultPath, """" & pdfPath & """")
                    Else
                        ' When no known browser exists, the user is only told the file name on the
                        ' desktop.
                        MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & 流水號_tb.Text & "-摘要表.pdf")
                    End If
                End If
            End If

        Catch ex As Exception
            ' A launch failure gets the same "saved to desktop" message, since the PDF was already
            ' written.
            MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & 流水號_tb.Text & "-摘要表.pdf")
        End Try

    End Sub

End Class
