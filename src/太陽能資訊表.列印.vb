' Exports solar-lease information to Excel, either as one record taken from the form's fields or
' as every row of the 太陽_dgv grid. 真列印 picks the mode from 太陽能列印選項. Single mode fills a workbook,
' hands it to 格式設定 for layout and leaves Excel open for the user. Full mode stacks nine-row
' blocks, adds the logo through 插入標誌, saves sheet 1 as a dated PDF on the desktop, closes and
' releases Excel, then tries to open the PDF in a browser. The shared xlApp, xlBook and xlSheet
' fields carry the Excel objects between these steps.
Imports Microsoft.Office.Interop

Partial Public Class 太陽能資訊表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any value of 太陽能列印選項 other than the two mode strings only shows a warning and creates no
    ''' Excel instance.
    ''' </summary>
    Private Sub 真列印()
        If 太陽能列印選項 = "單印" Then
            xlApp = CreateObject("Excel.Application")
            xlBook = xlApp.Workbooks.Add

            xlApp.DisplayAlerts = True
            xlBook.Activate()
            xlSheet = 新增工作表(xlBook)
            xlSheet.Activate()
            xlApp.Visible = True
            xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

            ' The fixed cells here, B2 to L11, are the block that 格式設定 later merges and borders,
            ' so moving a row means changing that range too.
            xlSheet.Cells(2, 2) = "太陽能資訊"
            xlSheet.Cells(3, 2) = "饋線狀態"
            xlSheet.Cells(3, 5) = 饋線狀態_tb.Text
            xlSheet.Cells(4, 2) = "出  租  方"
            xlSheet.Cells(4, 5) = 太_出租_tb.Text
            xlSheet.Cells(4, 11) = "聯 絡 人"
            xlSheet.Cells(4, 12) = 太_出租_聯_tb.Text
            xlSheet.Cells(5, 2) = "承  租  方"
            xlSheet.Cells(5, 5) = 太_承租_tb.Text
            xlSheet.Cells(5, 11) = "聯 絡 人"
            xlSheet.Cells(5, 12) = 太_承租_聯_tb.Text
            xlSheet.Cells(6, 2) = "KW數"
            xlSheet.Cells(6, 5) = KW數_tb.Text
            xlSheet.Cells(7, 2) = "租      期"
            ' The lease period is written as one text cell, start and end joined by " - ", using
            ' the pickers' displayed text.
            xlSheet.Cells(7, 5) = 太陽開始_dtp.Text & " - " & 太陽結束_dtp.Text
            xlSheet.Cells(8, 2) = "租金條件(%)"
            xlSheet.Cells(8, 5) = 太_租金比_tb.Text
            xlSheet.Cells(9, 2) = "並 聯 起 租"
            xlSheet.Cells(9, 5) = 並聯起組_tb.Text
            xlSheet.Cells(10, 2) = "地主"
            xlSheet.Cells(10, 5) = 地主_tb.Text
            xlSheet.Cells(11, 2) = "地址"
            xlSheet.Cells(11, 5) = 地址_tb.Text
            格式設定(xlApp, xlSheet)
        ElseIf 太陽能列印選項 = "全印" Then
            ' fk and cs are declared outside the Try blocks because the second Try rebuilds the
            ' PDF path from them after Excel has been released.
            Dim i As Integer
            Dim fk, cs As String

            xlApp = CreateObject("Excel.Application")
            Try
                xlBook = xlApp.Workbooks.Add

                xlApp.DisplayAlerts = True
                xlBook.Activate()
                xlSheet = 新增工作表(xlBook)
                xlSheet.Activate()
                xlApp.Visible = True
                xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

                xlSheet.Cells(2, 2) = "太陽能資訊"
                ' Each grid row takes nine sheet rows, 3+9i through 11+9i below the single title
                ' in row 2, so row i=2 fills rows 21 to 29.
                For i = 0 To 太陽_dgv.Rows.Count - 1
                    xlSheet.Cells(3 + 9 * i, 2) = "饋線狀態"
                    xlSheet.Cells(3 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_饋線狀態").Value.ToString
                    xlSheet.Cells(4 + 9 * i, 2) = "出  租  方"
                    xlSheet.Cells(4 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_出租方").Value.ToString
                    xlSheet.Cells(4 + 9 * i, 11) = "聯 絡 人"
                    xlSheet.Cells(4 + 9 * i, 12) = 太陽_dgv.Rows(i).Cells("太陽_出租人").Value.ToString
                    xlSheet.Cells(5 + 9 * i, 2) = "承  租  方"
                    xlSheet.Cells(5 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_承租方").Value.ToString
                    xlSheet.Cells(5 + 9 * i, 11) = "聯 絡 人"
                    xlSheet.Cells(5 + 9 * i, 12) = 太陽_dgv.Rows(i).Cells("太陽_承租人").Value.ToString
                    xlSheet.Cells(6 + 9 * i, 2) = "KW數"
                    xlSheet.Cells(6 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_KW數").Value.ToString
                    xlSheet.Cells(7 + 9 * i, 2) = "租      期"
                    xlSheet.Cells(7 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_租期").Value.ToString
                    xlSheet.Cells(8 + 9 * i, 2) = "租金條件(%)"
                    xlSheet.Cells(8 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_租金%").Value.ToString
                    xlSheet.Cells(9 + 9 * i, 2) = "並 聯 起 租"
                    xlSheet.Cells(9 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_並聯起租").Value.ToString
                    ' A document number starting with "獨" selects the 地主/地址 rows; any other number
                    ' prints the number and a land number looked up from it.
                    If Not 太陽_dgv.Rows(i).Cells("單據編號").Value.ToString.StartsWith("獨") Then
                        xlSheet.Cells(10 + 9 * i, 2) = "單據編號"
                        xlSheet.Cells(10 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("單據編號").Value.ToString
                        xlSheet.Cells(11 + 9 * i, 2) = "地號"
                        SQL_取得地號(太陽_dgv.Rows(i).Cells("單據編號").Value.ToString)
                        ' If the lookup returns no row, the value cell for 地號 stays empty.
                        If dr.Read Then
                            xlSheet.Cells(11 + 9 * i, 5) = dr(0).ToString
                        End If
                    Else
                        xlSheet.Cells(10 + 9 * i, 2) = "地主"
                        xlSheet.Cells(10 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_地主").Value.ToString
                        xlSheet.Cells(11 + 9 * i, 2) = "地址"
                        xlSheet.Cells(11 + 9 * i, 5) = 太陽_dgv.Rows(i).Cells("太陽_地址").Value.ToString
                    End If
                Next
                插入標誌(xlApp, xlSheet)
                xlApp.Sheets(2).Delete()
                ' Clearing the print area lets the export use the sheet's used range, which covers
                ' every stacked block.
                xlSheet.PageSetup.PrintArea = ""

                '儲存文件至 PDF檔
                fk = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                ' Pads the date parts to four, two and two digits so the file name sorts by date,
                ' for example month 3 becomes "03". Saving twice on one day writes to the same
                ' name.
                cs = Today.Year.ToString.PadLeft(4, "0") + Today.Month.ToString.PadLeft(2, "0") + Today.Day.ToString.PadLeft(2, "0")
                ' Only sheet 1 is exported. The fourth argument is the include-document-properties
                ' flag.
                xlBook.Sheets(1).ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, fk & "\太陽能資料表-" & cs & ".pdf", Excel.XlFixedFormatQuality.xlQualityStandard, True)
                xlApp.Cells.Select()
                xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
            Finally
                ' The workbook is closed without saving, because the PDF is the only output kept.
                xlBook.Close(False)

                ' The COM objects are released sheet first, then book, then the application after
                ' Quit, and the fields are set to Nothing. The two GC calls then let the Excel
                ' process end.
                If System.Runtime.InteropServices.Marshal.IsComObject(xlSheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
                If System.Runtime.InteropServices.Marshal.IsComObject(xlBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
                xlApp.Quit()

                If System.Runtime.InteropServices.Marshal.IsComObject(xlApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
                xlSheet = Nothing
                xlBook = Nothing
                xlApp = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End Try
            ' The PDF is opened with the first browser found at a fixed path: Chrome, then Edge
            ' under Program Files (x86), then Edge under Program Files.
            Try

                Dim filePath As String = fk & "\太陽能資料表-" & cs & ".pdf"
                Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
                If System.IO.File.Exists(chromePath) Then
                    ' 使用 Chrome 開啟 PDF 檔案
                    System.Diagnostics.Process.Start(chromePath, """" & filePath & """")
                Else
                    Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
                    ' 使用 Edge 開啟 PDF 檔案
                    If System.IO.File.Exists(edgePath) Then
                        System.Diagnostics.Process.Start(edgePath, """" & filePath & """")
                    Else
                        Dim chromiumPath As String = "C:\Program Files\Microsoft\Edge\Application\msedge.exe"
                        ' 使用 Chromium Edge 開啟 PDF 檔案
                        If System.IO.File.Exists(chromiumPath) Then
                            System.Diagnostics.Process.Start(chromiumPath, """" & filePath & """")
                        Else
                            MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：太陽能資料表-" + cs + ".pdf")
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Any failure while starting the browser falls back to the same saved-to-desktop
                ' message used when no browser is found.
                MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：太陽能資料表-" + cs + ".pdf")
            End Try
        Else
            MsgBox("沒有選擇列印模式!")
        End If
    End Sub

    ''' <summary>
    ''' 單印的格式：一筆資料的區塊 B2:L11，全表字型，標題 B2:L2 合併置中，區塊加框線。
    ''' </summary>
    Private Sub 格式設定(myExcel As Excel.Application, xlSheet As Excel.Worksheet)

        ' Selecting every cell applies the vertical centring and the font to the whole sheet
        ' before the title overrides size and weight.
        xlSheet.Cells.Select()
        With myExcel.Selection
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "微軟正黑體"
            .Font.Size = 12
        End With
        ' The narrow column A acts as a left margin for the block that starts in column B.
        xlSheet.Columns("A:A").ColumnWidth = 2

        '標題
        xlSheet.Range("B2:L2").Merge()
        With xlSheet.Range("B2:L2")
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Size = 18
            .Font.Bold = True
        End With

        With xlSheet.Range("B2:L11")
            ' Only the outer edges and inner horizontal lines are drawn, so each row of the block
            ' is boxed with no vertical dividers between the label and value columns.
            For Each 邊 In {Excel.XlBordersIndex.xlEdgeLeft, Excel.XlBordersIndex.xlEdgeTop, Excel.XlBordersIndex.xlEdgeBottom,
                           Excel.XlBordersIndex.xlEdgeRight, Excel.XlBordersIndex.xlInsideHorizontal}
                .Borders(邊).LineStyle = Excel.XlLineStyle.xlContinuous
                .Borders(邊).Weight = Excel.XlBorderWeight.xlThin
            Next
        End With

    End Sub

    ''' <summary>
    ''' 把程式旁的 YSLOGO2.png 放在標題格 B2 上；檔案不在時告知使用者，資料表照樣產生。
    ''' </summary>
    Private Sub 插入標誌(myExcel As Excel.Application, xlSheet As Excel.Worksheet)

        Dim imagePath As String = Application.StartupPath & "\YSLOGO2.png"

        ' The picture is anchored at B2's left and top offsets in points, so it sits over the
        ' title cell.
        Dim rangeRef As Excel.Range = xlSheet.Cells(2, 2)
        Dim cellLeft As Single = rangeRef.Left
        Dim cellTop As Single = rangeRef.Top

        If Not IO.File.Exists(imagePath) Then
            MessageBox.Show("圖片文件未找到: " & imagePath)
            Exit Sub
        End If
        ' The picture is embedded rather than linked and sized 110 by 52 points regardless of the
        ' file's own proportions.
        xlSheet.Shapes.AddPicture(imagePath, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoCTrue, cellLeft, cellTop, 110, 52)
    End Sub

End Class
