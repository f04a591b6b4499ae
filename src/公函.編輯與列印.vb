' A form for drafting, listing and printing official letters. It keeps them in a control table
' reached through the SQL_公函 helpers and the shared fields PA, PA1 and PA56. Ticking one of four
' list buttons refills 控制表_dgv through Set_清單1, and clicking a row copies that letter into the
' editor. 新增, 儲存 and 刪除 each pass values through those shared fields, close the shared conn after
' the helper's result is read, and reload the ticked list. 列印 locks the letter, writes it onto an
' Excel sheet laid out by 格式設定, exports the sheet as a PDF to the desktop and tries to open it in
' a browser.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class 公函
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Company name, address, phone, fax and short name come from the first row the helper returns.
    ''' Address, phone and fax go into the printed header, and the short name into the issue number.
    ''' PA56 is emptied before the first listing so no keyword filter carries over.
    ''' </summary>
    Private Sub 公函_Load(sender As Object, e As EventArgs) Handles Me.Load
        SQL_讀取公司資料()
        If dr.Read Then
            公司名稱.Text = dr("公司名稱").ToString
            地址.Text = dr("地址").ToString
            電話.Text = dr("電話").ToString
            傳真.Text = dr("傳真").ToString
            簡稱.Text = dr("簡稱").ToString
        End If
        conn.Close()
        PA56 = ""
        ' Ticking the saved list fills 控制表_dgv through Set_清單1 (清單_rb_CheckedChanged).
        已儲存的公函_rb.Checked = True
    End Sub

    Private Sub 公函_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        MyModule1.虛擬桌面開啟()
    End Sub

    ''' <summary>
    ''' Lists the ticked list's letters (PA56 filters by keyword) and shows that list's mode panel:
    ''' saved letters are submitted, letters under review approved or returned, approved ones voided.
    ''' </summary>
    Private Sub Set_清單1()
        控制表_dgv.DataSource = Nothing
        ' The voided list has its own helper and DataSet ds1. The other three lists share ds and
        ' differ only in the three arguments passed to SQL_公函_控制表清單.
        If 已作廢的公函_rb.Checked Then
            ds1.Clear()
            SQL_公函_控制表清單1()
            da.Fill(ds1)
            控制表_dgv.DataSource = ds1.Tables(0)
        Else
            ' Each DataSet is cleared before Fill; otherwise the previous list's rows would stay
            ' next to the new ones.
            ds.Clear()
            If 審核中的公函_rb.Checked Then
                SQL_公函_控制表清單("0", "1", "0")
            ElseIf 已過審_rb.Checked Then
                SQL_公函_控制表清單("0", "1", "1")
            Else
                SQL_公函_控制表清單("0", "0", "0")
            End If
            da.Fill(ds)
            控制表_dgv.DataSource = ds.Tables(0)
        End If
        ' At most one panel shows, and none while the voided list is ticked.
        conn.Close()
        公函申請_pl.Visible = 已儲存的公函_rb.Checked
        公函審核_pl.Visible = 審核中的公函_rb.Checked
        公函核准_pl.Visible = 已過審_rb.Checked
    End Sub

    Private Sub 清單_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 已儲存的公函_rb.CheckedChanged, 審核中的公函_rb.CheckedChanged, 已過審_rb.CheckedChanged, 已作廢的公函_rb.CheckedChanged
        ' The button that loses its tick raises this too; only the newly ticked one reloads.
        If CType(sender, RadioButton).Checked Then Set_清單1()
    End Sub

    Private Sub 查詢_tb_Click(sender As Object, e As EventArgs) Handles 查詢_tb.Click
        ' An empty keyword lists the whole ticked list again.
        PA56 = InputBox("請輸入查詢關鍵字 (受文者、主旨、說明、正本、副本)")
        Set_清單1()
    End Sub

    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick
        ' RowIndex -1 is the header row, which has no letter behind it.
        If e.RowIndex = -1 Then Exit Sub
        Dim 列 As DataGridViewRow = 控制表_dgv.Rows(e.RowIndex)
        單號_tb.Text = 列.Cells("發文字號").Value.ToString
        選擇日期_dtp.Value = 列.Cells("發文日期").Value
        承辦人_tb.Text = 列.Cells("承辦人").Value.ToString
        受文者_tb.Text = 列.Cells("受文者").Value.ToString
        速別_tb.Text = 列.Cells("速別").Value.ToString
        密等_tb.Text = 列.Cells("密等及解密條件").Value.ToString
        附件_tb.Text = 列.Cells("附件").Value.ToString
        主旨_tb.Text = 列.Cells("主旨").Value.ToString
        說明_rtb.Text = 列.Cells("說明").Value.ToString
        正本_tb.Text = 列.Cells("正本").Value.ToString
        副本_tb.Text = 列.Cells("副本").Value.ToString
        手機_tb.Text = 列.Cells("手機").Value.ToString
        ' The voided list (SQL_公函_控制表清單1) has no 標題 column.
        標題_tb.Text = If(控制表_dgv.Columns.Contains("標題"), 列.Cells("標題").Value.ToString, "")
        ' As the print and the void leave them: below level 00 a printed letter can no longer be
        ' saved or deleted, a voided one not voided again.
        If 登入人級別 <> "00" Then
            儲存_bt.Enabled = Not CBool(列.Cells("已儲存").Value) AndAlso Not CBool(列.Cells("已作廢").Value)
            刪除_bt.Enabled = 儲存_bt.Enabled
            作廢_bt.Enabled = Not CBool(列.Cells("已作廢").Value)
        End If
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        ' The number is today's ROC date and a two-digit serial, the first one still free: 113100102
        ' is the second letter of 2024/10/01.
        Dim 序號 As Integer = 1
        ' Each pass looks up the candidate in PA, and a returned row means that number is taken,
        ' so the next serial is tried. From 100 on, the serial prints with three digits, e.g.
        ' 113100100.
        Do
            PA = (Today.Year - 1911) & Today.ToString("MMdd") & 序號.ToString("00")
            SQL_公函_查詢第一筆單號()
            If Not dr.Read Then Exit Do
            序號 += 1
        Loop
        conn.Close()
        ' PA and PA1 carry the number and today's date (yyyy/MM/dd) to the insert helper.
        PA1 = Today.ToString("yyyy/MM/dd")
        SQL_公函_新增一筆公函控制表()
        conn.Close()
        單號_tb.Text = PA
        選擇日期_dtp.Value = Today
        ' Clearing the editor leaves only the new number and date filled in before the first save.
        For Each 欄位 As Control In {標題_tb, 受文者_tb, 速別_tb, 密等_tb, 附件_tb, 主旨_tb, 說明_rtb, 正本_tb, 副本_tb, 承辦人_tb, 手機_tb}
            欄位.Text = ""
        Next
        刪除_bt.Enabled = True
        儲存_bt.Enabled = True
        作廢_bt.Enabled = True
        Set_清單1()
        MsgBox("已新增公函：" & PA)
    End Sub

    Private Sub 儲存_bt_Click(sender As Object, e As EventArgs) Handles 儲存_bt.Click
        ' The picked date goes through PA1 in the same yyyy/MM/dd form that 新增 writes.
        PA1 = 選擇日期_dtp.Value.ToString("yyyy/MM/dd")
        SQL_公函_控制表修改()
        conn.Close()
        Set_清單1()
        MsgBox("儲存成功!!")
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        Dim mResult As DialogResult = MessageBox.Show("請確定是否要刪除該公函?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mResult = DialogResult.Yes Then
            ' Emptying 單號_tb afterwards makes 列印_bt refuse to print until another row is picked.
            SQL_公函_控制表刪除()
            conn.Close()
            單號_tb.Text = ""
            Set_清單1()
            MsgBox("刪除成功!!")
        End If
    End Sub

    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        ' The print wraps 說明 at 450 pixels in this font.
        說明_rtb.Font = New Font(說明_rtb.Font.FontFamily, 字體_NUD.Value)
    End Sub

    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click
        If Me.單號_tb.Text = "" Then
            MsgBox("請先選擇要列印的公函")
        Else
            ' The lock comes before Excel starts, so it stays even if building the sheet fails.
            ' Below level 00, the buttons then match what 控制表_dgv_CellClick enables for a printed
            ' row.
            SQL_公函_控制表鎖定()
            conn.Close()


            If 登入人級別 <> "00" Then
                Me.刪除_bt.Enabled = False
                Me.儲存_bt.Enabled = False
                Me.作廢_bt.Enabled = True
                Me.列印_bt.Enabled = True
                Me.新增_bt.Enabled = True

            End If

            Set_清單1()

            ' If Excel cannot be created, the error leaves before the Try, so the Finally cleanup
            ' covers only what follows.
            xlApp = CreateObject("Excel.Application")
            ' Declared outside the Try so the browser step below can rebuild the PDF path.
            Dim Desktop As String
            Try
                xlApp.Visible = True
                xlApp.DisplayAlerts = True
                xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized

                xlBook = xlApp.Workbooks.Add

                xlSheet = 新增工作表(xlBook)


                xlBook.Activate()
                xlSheet.Activate()

                ' Columns A to J hold the visible letter. Column K gets a plain copy of several
                ' fields and is hidden by 格式設定.
                xlSheet.Cells(1, 1) = Me.標題_tb.Text & "   函"

                xlSheet.Cells(2, 7) = "機關地址："
                xlSheet.Cells(2, 8) = Me.地址.Text
                xlSheet.Cells(3, 7) = "電    話："
                xlSheet.Cells(3, 8) = Me.電話.Text
                xlSheet.Cells(3, 9) = "傳    真："
                xlSheet.Cells(3, 10) = Me.傳真.Text

                xlSheet.Cells(4, 7) = "承 辦 人："
                xlSheet.Cells(4, 8) = Me.承辦人_tb.Text
                If Me.手機_tb.Text <> "" Then
                    xlSheet.Cells(4, 9) = "手    機："
                    ' The apostrophe makes Excel keep the number as text, so a leading 0 stays.
                    xlSheet.Cells(4, 10) = "'" & Me.手機_tb.Text
                End If
                xlSheet.Cells(5, 1) = "受文者："
                xlSheet.Cells(5, 5) = Me.受文者_tb.Text
                xlSheet.Cells(5, 11) = Me.受文者_tb.Text
                Dim 日期 As Date = 選擇日期_dtp.Value
                ' ROC year: a date of 2024/10/01 prints as 中華民國113年10月1日.
                Dim 年 As Integer = (日期.Year - 1911)
                xlSheet.Cells(6, 1) = "發文日期："
                xlSheet.Cells(6, 4) = "中華民國" & 年 & "年" & 日期.Month & "月" & 日期.Day & "日"
                xlSheet.Cells(7, 1) = "發文字號："
                xlSheet.Cells(7, 4) = Me.簡稱.Text & "字第 " & Me.單號_tb.Text & " 號"
                xlSheet.Cells(8, 1) = "速別："
                xlSheet.Cells(8, 2) = Me.速別_tb.Text
                xlSheet.Cells(8, 11) = Me.速別_tb.Text
                xlSheet.Cells(9, 1) = "密等及解密條件："
                xlSheet.Cells(9, 6) = Me.密等_tb.Text
                xlSheet.Cells(9, 11) = Me.密等_tb.Text
                xlSheet.Cells(10, 1) = "附件："
                xlSheet.Cells(10, 2) = Me.附件_tb.Text
                xlSheet.Cells(10, 11) = Me.附件_tb.Text
                xlSheet.Cells(11, 1) = "主旨："
                xlSheet.Cells(11, 3) = Me.主旨_tb.Text
                xlSheet.Cells(11, 11) = Me.主旨_tb.Text
                If Me.說明_rtb.Text <> "" Then
                    Dim 內容 As List(Of String) = New List(Of String)
                    內容.Clear()
                    ' Lines break at each line feed and wherever the running width in 說明_rtb's
                    ' font reaches 450 pixels; the character that crosses the limit ends that
                    ' line. Empty lines between line feeds are kept, so non-empty 說明 always yields
                    ' at least one entry.
                    Using g As Graphics = Me.CreateGraphics()
                        Dim currentLine As String = ""
                        For Each c As Char In 說明_rtb.Text
                            If c = vbLf Then
                                內容.Add(currentLine)
                                currentLine = ""
                            Else
                                currentLine &= c
                                Dim size As Integer = TextRenderer.MeasureText(currentLine, 說明_rtb.Font).Width
                                If size >= 450 Then
                                    內容.Add(currentLine)
                                    currentLine = ""
                                End If
                            End If
                        Next
                        If currentLine <> "" Then
                            內容.Add(currentLine)
                        End If
                    End Using

                    ' 字串處理 hands back its result through the field 已處理字串, so the field is read
                    ' straight after each call.
                    For n = 0 To 內容.Count - 1
                        字串處理(內容.Item(n))
                        內容.Item(n) = 已處理字串
                    Next

                    xlSheet.Cells(12, 1) = "說明："
                    ' Line W goes to row 12+W, and N2 ends as the last 說明 row. For example, three
                    ' lines fill rows 12 to 14, N2 becomes 14, and 正本 and 副本 land on rows 15 and
                    ' 16. 格式設定 reads N2 again.
                    For W = 0 To 內容.Count - 1
                        xlSheet.Cells(12 + W, 3) = 內容.Item(W)
                        xlSheet.Cells(12 + W, 11) = 內容.Item(W)
                        N2 = W + 12
                    Next
                    xlSheet.Cells(N2 + 1, 1) = "正本："
                    xlSheet.Cells(N2 + 1, 2) = Me.正本_tb.Text
                    xlSheet.Cells(N2 + 1, 11) = Me.正本_tb.Text
                    xlSheet.Cells(N2 + 2, 1) = "副本："
                    xlSheet.Cells(N2 + 2, 2) = Me.副本_tb.Text
                    xlSheet.Cells(N2 + 2, 11) = Me.副本_tb.Text
                Else
                    ' Without 說明, 正本 and 副本 take rows 12 and 13 directly.
                    xlSheet.Cells(12, 1) = "正本："
                    xlSheet.Cells(12, 2) = Me.正本_tb.Text
                    xlSheet.Cells(12, 11) = Me.正本_tb.Text
                    xlSheet.Cells(13, 1) = "副本："
                    xlSheet.Cells(13, 2) = Me.副本_tb.Text
                    xlSheet.Cells(13, 11) = Me.副本_tb.Text
                End If




                ' Runs after every cell is written, since it merges A1:J1 and sizes the 說明 range
                ' from N2.
                Call 格式設定(xlApp, xlSheet)

                xlApp.Sheets(2).Delete()
                ' An empty print area lets the export take the whole used range.
                xlSheet.PageSetup.PrintArea = ""

                Desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

                ' The PDF lands on the desktop as <number>-公函.pdf, and the fourth argument
                ' includes the document properties.
                xlBook.Sheets(1).ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, Desktop & "\" & Me.單號_tb.Text & "-公函.pdf", Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard, True)

                xlApp.Cells.Select()

                xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
            Finally
                ' The workbook closes without saving or prompting, also when the print stopped before the PDF.
                xlBook.Close(False)
                ' Sheet and book are released before Quit, and the application last. The
                ' collection and finalizer wait free the remaining references so the Excel process
                ' can end.
                If Marshal.IsComObject(xlSheet) Then Marshal.ReleaseComObject(xlSheet)
                If Marshal.IsComObject(xlBook) Then Marshal.ReleaseComObject(xlBook)
                xlApp.Quit()

                If Marshal.IsComObject(xlApp) Then Marshal.ReleaseComObject(xlApp)
                xlSheet = Nothing
                xlBook = Nothing
                xlApp = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End Try


            ' Reached only when the export finished without an exception. The PDF opens in Chrome,
            ' else in either Edge install path; if none exists or starting fails, the user is told
            ' the file name on the desktop.
            Try
                Dim 檔案路徑 As String = Desktop & "\" & Me.單號_tb.Text & "-公函.pdf"
                Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
                If File.Exists(chromePath) Then
                    Process.Start(chromePath, """" & 檔案路徑 & """")
                Else
                    Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
                    If File.Exists(edgePath) Then
                        Process.Start(edgePath, """" & 檔案路徑 & """")
                    Else
                        Dim edge_2_Path As String = "C:\Program Files\Microsoft\Edge\Application\msedge.exe"
                        If File.Exists(edge_2_Path) Then
                            Process.Start(edge_2_Path, """" & 檔案路徑 & """")
                        Else
                            MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & Me.單號_tb.Text & "-公函.pdf")
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & Me.單號_tb.Text & "-公函.pdf")
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Holds the output of the last 字串處理 call; 列印_bt_Click copies it back into each line of 內容.
    ''' </summary>
    Private 已處理字串 As String

    ''' <summary>
    ''' One wrapped 說明 line for the sheet: without a carriage return, and with the leading
    ''' apostrophe (as for 手機) so Excel keeps a line such as "1." or "=…" as text.
    ''' </summary>
    Private Sub 字串處理(行 As String)
        已處理字串 = "'" & 行.Replace(vbCr, "")
    End Sub

    ''' <summary>
    ''' The letter sheet's format: 標楷體 12, the title centred across A:J, 說明 (rows 12 to N2) in the
    ''' size it was wrapped at, column K (a copy of each field) hidden, one A4 page wide.
    ''' </summary>
    Private Sub 格式設定(xlApp As Excel.Application, xlSheet As Excel.Worksheet)
        ' The active window is the letter's, since 列印_bt_Click activated its book and sheet.
        xlApp.ActiveWindow.DisplayGridlines = False
        xlSheet.Cells.Font.Name = "標楷體"
        xlSheet.Cells.Font.Size = 12
        xlSheet.Columns("A:J").ColumnWidth = 8.5
        xlSheet.Range("A1:J1").Merge()
        xlSheet.Range("A1:J1").HorizontalAlignment = Excel.Constants.xlCenter
        xlSheet.Range("A1").Font.Size = 20
        xlSheet.Range("A1").Font.Bold = True
        ' Same test as the caller's, so N2 is only used when this print has set it. For example,
        ' N2 = 14 gives C12:J14.
        If 說明_rtb.Text <> "" Then
            位置1 = "C12:J" & N2
            xlSheet.Range(位置1).Font.Size = 字體_NUD.Value
        End If
        xlSheet.Columns("K:K").Hidden = True
        ' Zoom must be False for the FitToPages settings to apply. FitToPagesTall False lets the
        ' letter run to as many pages as it needs.
        With xlSheet.PageSetup
            .PaperSize = Excel.XlPaperSize.xlPaperA4
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = False
        End With
    End Sub
End Class
