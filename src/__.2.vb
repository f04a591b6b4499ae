Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class 公函
    Inherits System.Windows.Forms.Form


    Private Sub 列印_bt_Click(sender As Object, e As EventArgs)
        ' The reference number is used in the letter and in the PDF file name, so printing needs
        ' one first.
        If Me.單號_tb.Text = "" Then
            MsgBox("請先選擇要列印的公函")
        Else
            SQL_公函_控制表鎖定()
            conn.Close()


            ' Users other than level 00 lose delete and save once a letter is printed. Level 00
            ' keeps its current button state.
            If 登入人級別 <> "00" Then
                Me.刪除_bt.Enabled = False
                Me.儲存_bt.Enabled = False
                Me.作廢_bt.Enabled = True
                Me.列印_bt.Enabled = True
                Me.新增_bt.Enabled = True

            End If

            Set_清單1()

            xlApp = CreateObject("Excel.Application")
            xlApp.Visible = True
            xlApp.DisplayAlerts = True
            xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized

            xlBook = xlApp.Workbooks.Add

            xlSheet = NewMethod(xlBook)


            xlBook.Activate()
            xlSheet.Activate()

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
                ' The leading apostrophe makes Excel store the number as text, so a leading zero
                ' such as 09… is kept.
                xlSheet.Cells(4, 10) = "'" & Me.手機_tb.Text
            End If
            xlSheet.Cells(5, 1) = "受文者："
            xlSheet.Cells(5, 5) = Me.受文者_tb.Text
            xlSheet.Cells(5, 11) = Me.受文者_tb.Text
            Dim 日期 As Date = 選擇日期_dtp.Value
            ' Convert to the Republic of China year, which is the Gregorian year minus 1911: a
            ' date in 2024 prints as 中華民國113年.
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
                Dim content As String = 說明_rtb.Text
                內容.Clear()
                Using g As Graphics = Me.CreateGraphics()
                    Dim currentLine As String = ""
                    Dim source As String = content
                    For Each c As Char In source
                        If c = vbLf Then
                            內容.Add(currentLine)
                            currentLine = ""
                        Else
                            currentLine &= c
                            Dim size As Integer = TextRenderer.MeasureText(currentLine, 說明_rtb.Font).Width
                            ' Lines wrap at 450 pixels in the rich text box's font. The character
                            ' that reaches the limit stays on the line that ends there. A line
                            ' feed always starts a new line.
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

                ' Each wrapped line goes through 字串處理, and the result is read from 已處理字串 straight
                ' after the call, so those two steps must stay together.
                For n = 0 To 內容.Count - 1
                    字串處理(內容.Item(n))
                    內容.Item(n) = 已處理字串
                Next

                xlSheet.Cells(12, 1) = "說明："
                ' Body text starts at row 12, and N2 ends on the last row written. With three
                ' lines, the body fills rows 12–14, 正本 goes on row 15 and 副本 on row 16. Non-empty
                ' text always gives at least one line, so N2 is always set here.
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
                xlSheet.Cells(12, 1) = "正本："
                xlSheet.Cells(12, 2) = Me.正本_tb.Text
                xlSheet.Cells(12, 11) = Me.正本_tb.Text
                xlSheet.Cells(13, 1) = "副本："
                xlSheet.Cells(13, 2) = Me.副本_tb.Text
                xlSheet.Cells(13, 11) = Me.副本_tb.Text
            End If




            Call BB(xlApp, xlSheet)

            xlApp.Sheets(2).Delete()
            ' An empty print area makes the export cover the whole used range of the sheet.
            xlSheet.PageSetup.PrintArea = ""

            Dim Desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            xlBook.Sheets(1).ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, Desktop & "\" & Me.單號_tb.Text & "-公函.pdf", Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard, True)

            xlApp.Cells.Select()

            xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized


            ' The PDF is already written, so the workbook closes without saving or prompting.
            xlBook.Close(False)
            ' Release every COM reference and force finalizers to run. Otherwise the Excel process
            ' can stay alive after Quit.
            If Marshal.IsComObject(xlSheet) Then Marshal.ReleaseComObject(xlSheet)
            If Marshal.IsComObject(xlBook) Then Marshal.ReleaseComObject(xlBook)
            xlApp.Quit()

            If Marshal.IsComObject(xlApp) Then Marshal.ReleaseComObject(xlApp)
            xlSheet = Nothing
            xlBook = Nothing
            xlApp = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()


            Try
                ' This must match the path used in the export above.
                Dim 檔案路徑 As String = Desktop & "\" & Me.單號_tb.Text & "-公函.pdf"
                Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
                ' Try Chrome first, then Edge. The path is quoted because the desktop path may
                ' contain spaces.
                If File.Exists(chromePath) Then
                    Process.Start(chromePath, """" & 檔案路徑 & """")
                Else
                    Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
                    If File.Exists(edgePath) Then
                        Process.Start(edgePath, """" & 檔案路徑 & """")
                    Else
                        Dim edge_2_Path As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
                        If File.Exists(edge_2_Path) Then
                            Process.Start(edge_2_Path, """" & 檔案路徑 & """")
                        Else
                            MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & Me.單號_tb.Text & "-公函.pdf")
                        End If
                    End If
                End If
            Catch ex As Exception
                ' If the browser cannot start, the PDF is still on the desktop, so only report
                ' where it is.
                MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & Me.單號_tb.Text & "-公函.pdf")
            End Try


        End If
    End Sub
End Class
