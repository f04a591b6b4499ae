Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 摘要表的格式：全表字型與欄寬、標題，以及土地 (每段 10 列)、建物 (每段 27 列)、太陽能 (每段 8 列) 三區的框線與區名。
    ''' 起始列與段數和 列印_bt_Click 填值時用的相同。
    ''' </summary>
    Private Sub 格式設定(myExcel As Excel.Application, xlSheet As Excel.Worksheet, 土地格數 As Integer, 建物格數 As Integer, 建物區塊行數 As Integer, 太陽能格數 As Integer, 土地區塊行數 As Integer, 太陽能行數 As Integer)

        ' Formatting through the selection of every cell sets the base font and vertical centering
        ' for the whole sheet. The title and section steps below then override size and weight
        ' where they need to.
        xlSheet.Cells.Select()
        With myExcel.Selection
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Name = "微軟正黑體"
            .Font.Size = 10
        End With
        xlSheet.Columns("A:A").ColumnWidth = 2
        xlSheet.Columns("B:S").ColumnWidth = 10

        '標題
        xlSheet.Range("B2:S2").Merge()
        With xlSheet.Range("B2:S2")
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Size = 18
            .Font.Bold = True
        End With
        xlSheet.Range("R3").HorizontalAlignment = Excel.Constants.xlRight

        '各區：區名粗體，範圍加框線
        Dim 區() As Integer = {4, 土地格數, 建物格數, 太陽能格數}
        ' Index 0 is a fixed five-row block starting at row 4. The other three sections start at
        ' the row passed in. For example, 土地格數 = 10 with 土地區塊行數 = 2 spans rows 10 to 29.
        Dim 列數() As Integer = {5, 10 * 土地區塊行數, 27 * 建物區塊行數, 8 * 太陽能行數}
        Dim 段高() As Integer = {5, 10, 27, 8}
        For i = 0 To 3
            ' A section with zero rows gets no bold and no borders.
            If 列數(i) > 0 Then
                ' Stepping by the block height reaches only the first row of each block. With
                ' start 10, 20 rows and height 10, rows 10 and 20 are bolded in columns B and L.
                For r = 區(i) To 區(i) + 列數(i) - 1 Step 段高(i)
                    xlSheet.Range("B" & r).Font.Bold = True
                    xlSheet.Range("L" & r).Font.Bold = True
                Next
                With xlSheet.Range("B" & 區(i) & ":S" & (區(i) + 列數(i) - 1))
                    ' No inside vertical border is set, so the columns within a section stay
                    ' unruled.
                    For Each 邊 In {Excel.XlBordersIndex.xlEdgeLeft, Excel.XlBordersIndex.xlEdgeTop, Excel.XlBordersIndex.xlEdgeBottom,
                                   Excel.XlBordersIndex.xlEdgeRight, Excel.XlBordersIndex.xlInsideHorizontal}
                        .Borders(邊).LineStyle = Excel.XlLineStyle.xlContinuous
                        .Borders(邊).Weight = Excel.XlBorderWeight.xlThin
                    Next
                    .WrapText = True
                End With
            End If
        Next

    End Sub

    ''' <summary>
    ''' 把程式旁的 YSLOGO2.png 放在標題格 B2 上；檔案不在時告知使用者，摘要表照樣產生。
    ''' </summary>
    Private Sub 插入標誌(myExcel As Excel.Application, xlSheet As Excel.Worksheet)

        Dim imagePath As String = Application.StartupPath & "\YSLOGO2.png"

        ' The logo is placed at the top-left corner of B2, the merged title cell.
        Dim rangeRef As Excel.Range = xlSheet.Cells(2, 2)
        Dim cellLeft As Single = rangeRef.Left
        Dim cellTop As Single = rangeRef.Top

        If Not IO.File.Exists(imagePath) Then
            MessageBox.Show("圖片文件未找到: " & imagePath)
            Exit Sub
        End If
        ' Linking off and saving on embed the picture, so the saved workbook no longer needs the
        ' PNG.
        xlSheet.Shapes.AddPicture(imagePath, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoCTrue, cellLeft, cellTop, 110, 52)
    End Sub

End Class
