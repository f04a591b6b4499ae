' Drives a form for browsing leave records: a staff grid, a month list of leave entries for the
' chosen staff member, year and month, a statistics grid, an attached-picture viewer, a delete
' button and an Excel export. Each query step assigns shared values such as PA, PA1, PA2 or SQL2
' just before calling its SQL_ routine, then reads the shared da or dr and closes conn, so those
' assignments must stay directly ahead of their call. Picking a staff row or changing year or
' month refills the month list through Set_考勤明細, which in turn refreshes the statistics. Picking a
' month row fills the detail fields and loads its picture. The export copies the month list into a
' new workbook and then styles it through 格式設定, which reads the last data row from 位置1.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel

Public Class 休假歷史紀錄
    ''' <summary>
    ''' ds backs the staff grid and ds1 the month list. Both are reused and emptied with Clear
    ''' before each Fill, because Fill adds rows to a table that already exists and would otherwise
    ''' repeat them.
    ''' </summary>
    Private ReadOnly ds As New DataSet
    Private ReadOnly ds1 As New DataSet
    ''' <summary>
    ''' True only while Load runs, so the year and month SelectedIndexChanged handlers skip
    ''' reloading while Load sets their defaults.
    ''' </summary>
    Private 剛開啟 As Boolean
    Private 位置1 As Integer
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlSheet As Excel.Worksheet

    Private Sub 讀取人員資料表()

        人員_dgv.DataSource = Nothing
        ds.Clear()

        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員_dgv.ColumnHeadersHeight = 25
        人員_dgv.AllowUserToAddRows = False

        ' Level "00" adds no extra condition. Any other level puts the "AND CC63 = 0" fragment
        ' into SQL2 before SQL_考勤明細表_人員 runs.
        If 登入人級別 = "00" Then
            SQL2 = ""
        Else
            SQL2 = "AND CC63 = 0"
        End If

        SQL_考勤明細表_人員()

        ' Fill leaves the result in ds.Tables(0). The lines after it address columns by position,
        ' so which columns are hidden (3 to 9) depends on the query's column order. The loop after
        ' that writes 1, 2, 3 and so on into the No. column.
        da.Fill(ds)
        人員_dgv.DataSource = ds.Tables(0)
        conn.Close()

        人員_dgv.Columns(0).FillWeight = 70
        人員_dgv.Columns(1).FillWeight = 80
        人員_dgv.Columns(2).FillWeight = 100
        人員_dgv.Columns(3).Visible = False
        人員_dgv.Columns(4).Visible = False
        人員_dgv.Columns(5).Visible = False
        人員_dgv.Columns(6).Visible = False
        人員_dgv.Columns(7).Visible = False
        人員_dgv.Columns(8).Visible = False
        人員_dgv.Columns(9).Visible = False
        人員_dgv.Columns("到職日").Visible = False

        人員_dgv.Columns("CC18").Visible = False

        'No.遞增
        For i As Integer = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Rows(i).Cells("No.").Value = i + 1
        Next

    End Sub

    Private Sub 年份_下拉表單資料載入()

        SQL_年份()

        年份_cb.Items.Clear()
        ' Adds one item per row read, in the order the query returns them. The Clear above makes
        ' the list a replacement rather than a merge.
        While dr.Read()
            年份_cb.Items.Add(dr("年份"))
        End While
        conn.Close()

    End Sub

    Private Sub Set_考勤明細()

        月清單_DGV.DataSource = Nothing
        ds1.Clear()

        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月清單_DGV.ColumnHeadersHeight = 40
        月清單_DGV.AllowUserToAddRows = False

        ' Staff number, year and month are read from the controls on every call, so the list
        ' follows whatever the controls hold at that moment.
        PA = 員工編號_tb.Text
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        SQL_休假清單()

        da.Fill(ds1)
        月清單_DGV.DataSource = ds1.Tables(0)
        conn.Close()

        月清單_DGV.Columns(0).FillWeight = 80
        月清單_DGV.Columns(1).FillWeight = 40
        月清單_DGV.Columns(2).FillWeight = 90
        月清單_DGV.Columns(3).FillWeight = 65
        月清單_DGV.Columns(4).FillWeight = 55
        月清單_DGV.Columns(5).FillWeight = 150
        月清單_DGV.Columns(6).FillWeight = 60
        月清單_DGV.Columns(7).FillWeight = 80
        月清單_DGV.Columns(8).FillWeight = 80

        月清單_DGV.Columns("圖片資料庫").Visible = False
        月清單_DGV.Columns("圖片編號").Visible = False

        月清單_DGV.Columns("申請時數").FillWeight = 50
        月清單_DGV.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)

        ' With rows, the statistics use the first row's date; 人員_dgv_CellClick then overwrites
        ' that date with year/month right after this returns. With no rows the statistics grid is
        ' only cleared.
        If 月清單_DGV.Rows.Count > 0 Then
            請假日期_tb.text = 月清單_DGV.Item("日期", 0).Value.ToString
            Set_假期統計()
        Else
            假期統計_dgv.DataSource = Nothing
        End If


    End Sub

    Private Sub Set_假期統計()

        ' A new DataSet is made on each call, so nothing from an earlier call carries over.
        Dim ds2 As New DataSet

        假期統計_dgv.DataSource = Nothing
        ds2.Clear()

        假期統計_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        假期統計_dgv.ColumnHeadersHeight = 25
        假期統計_dgv.AllowUserToAddRows = False

        ' PA1 takes whatever 請假日期_tb holds: either one day's date from the month list or a
        ' year/month string set by a staff click.
        PA = 員工編號_tb.Text
        PA1 = 請假日期_tb.Text

        SQL_休假統計()

        da.Fill(ds2)
        假期統計_dgv.DataSource = ds2.Tables(0)
        conn.Close()

    End Sub

    Private Sub 休假歷史紀錄_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        MdiParent = NORSALIX
        WindowState = FormWindowState.Maximized
        AutoScroll = True

        剛開啟 = True
        年份_下拉表單資料載入()
        年份_cb.Text = Year(Today)
        月份_cb.SelectedIndex = Month(Today) - 1
        請假類別_cb.SelectedIndex = 0

        ' The defaults above were set while 剛開啟 was True, so their change events did not reload.
        ' For March, SelectedIndex is 3 - 1 = 2. The staff grid is filled before the month list,
        ' and Set_考勤明細 assigns PA1 and PA2 again from the same controls.
        PA1 = 年份_cb.Text
        PA2 = 月份_cb.Text

        讀取人員資料表()
        Set_考勤明細()
        剛開啟 = False

        ' The delete button is shown only when gUserName is exactly "*系統管理者".
        If gUserName = "*系統管理者" Then
            刪除_tb.Visible = True
        Else
            刪除_tb.Visible = False
        End If

    End Sub

    Private Sub 登入閒置控制_MouseMove(sender As Object, e As EventArgs) Handles Me.MouseMove
        timeNow = 0 '初始化閒置時間
        NORSALIX.Timer1.Enabled = False '先關計時器
        NORSALIX.Timer1.Enabled = True '開啟計時器
    End Sub
    Private Sub 登入閒置控制_KeyPress(sender As Object, e As EventArgs) Handles Me.KeyPress
        timeNow = 0 '初始化閒置時間
        NORSALIX.Timer1.Enabled = False '先關計時器
        NORSALIX.Timer1.Enabled = True '開啟計時器
    End Sub

    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        MyModule1.虛擬桌面開啟()
    End Sub

    Private Sub 人員_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員_dgv.CellClick

        ' RowIndex is -1 for a header click, which has no data row to read.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        員工編號_tb.Text = 人員_dgv.Item("帳號", e.RowIndex).Value.ToString
        申請人_tb.Text = 人員_dgv.Item("姓名", e.RowIndex).Value.ToString

        ' The month list is reloaded for the clicked person first, and then the statistics are
        ' pointed at the whole month. For example, year text 2024 and month text 03 give "2024/03"
        ' in the date box before Set_假期統計 reads it.
        Set_考勤明細()

        請假日期_tb.Text = 年份_cb.Text & "/" & 月份_cb.Text

        Set_假期統計()

    End Sub


    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick

        If e.RowIndex = -1 Then
            Exit Sub
        End If

        ' Or evaluates all three cells. A Saturday, Sunday or 國定假日 row is refused: the date and 事由
        ' boxes are emptied, but the staff fields and picture from the earlier pick stay as they
        ' were.
        If 月清單_DGV.Rows(e.RowIndex).Cells("星期").Value.ToString = "星期六" Or _
           月清單_DGV.Rows(e.RowIndex).Cells("星期").Value.ToString = "星期日" Or _
           月清單_DGV.Rows(e.RowIndex).Cells("請假類別").Value.ToString = "國定假日" Then

            MsgBox("星期六/星期日或國定假日不可以申請特休!!")
            請假日期_tb.Text = ""
            事由_tb.Text = ""

            Exit Sub
        End If


        員工編號_tb.Text = 月清單_DGV.Item("編號", e.RowIndex).Value.ToString
        申請人_tb.Text = 月清單_DGV.Item("姓名", e.RowIndex).Value.ToString

        請假日期_tb.Text = 月清單_DGV.Item("日期", e.RowIndex).Value.ToString
        事由_tb.Text = 月清單_DGV.Item("事由", e.RowIndex).Value.ToString
        請假類別_cb.Text = 月清單_DGV.Item("請假類別", e.RowIndex).Value.ToString

        資料指定圖庫_tb.Text = 月清單_DGV.Item("圖片資料庫", e.RowIndex).Value.ToString
        圖片流水號_tb.Text = 月清單_DGV.Item("圖片編號", e.RowIndex).Value.ToString

        ' The picture is looked up only when both 資料指定圖庫_tb and 圖片流水號_tb are filled. If either is
        ' blank, the picture is cleared.
        If 資料指定圖庫_tb.Text <> "" And 圖片流水號_tb.Text <> "" Then

            圖片庫 = 資料指定圖庫_tb.Text

            ' 圖片庫 must be set before the connection routine, and PA2 before SQL_請假圖. PA2 now holds
            ' the picture number instead of the month until Set_考勤明細 assigns it again.
            SQL_連線字串_圖片資料庫()

            Dim data() As Byte = {}
            Dim ms As MemoryStream

            PA2 = 圖片流水號_tb.Text
            SQL_請假圖()

            PictureBox2.Image = Nothing

            ' Each row's 圖片 bytes replace the image, so with several rows the last one is shown.
            ' The MemoryStream is left open because an Image made by FromStream needs its stream
            ' for as long as the image lives.
            While dr.Read()
                data = dr("圖片")
                ms = New MemoryStream(data)
                PictureBox2.Image = Image.FromStream(ms)
            End While

            conn.Close()

            PictureBox2.SizeMode = PictureBoxSizeMode.Zoom

        Else

            PictureBox2.Image = Nothing

        End If

    End Sub

    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint

        '設定要劃的線的顏色和寬度
        Using cPen As New Pen(Color.Blue, 2)

            ' The last row has no next row to compare with, so no line is drawn under it. The
            ' Using block still disposes the pen on this exit.
            If e.RowIndex = 月清單_DGV.Rows.Count - 1 Then Exit Sub

            ' Compares the first seven characters of adjacent dates. For "2024/03/31" followed by
            ' "2024/04/01", this is "2024/03" against "2024/04", so a line is drawn under the
            ' first of the two rows.
            If Strings.Left(月清單_DGV.Item("日期", e.RowIndex).Value.ToString, 7) <> _
               Strings.Left(月清單_DGV.Item("日期", e.RowIndex + 1).Value.ToString, 7) Then

                ' The line runs along the row's bottom pixel, from the end of the row header (0 if
                ' the header is hidden) to the right edge of the visible columns, moved left by
                ' the horizontal scroll offset.
                Dim Rowhead As Integer = IIf(月清單_DGV.RowHeadersVisible, 月清單_DGV.RowHeadersWidth, 0)
                '計算線的上下位置，以此列的最底下為基準再往上一個像素
                Dim y1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                '取得本列的寬度
                Dim x As Integer = Rowhead + 月清單_DGV.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月清單_DGV.HorizontalScrollingOffset
                '畫線
                e.Graphics.DrawLine(cPen, Rowhead, y1, x, y1)
            Else

            End If
        End Using

    End Sub

    Private Sub 月份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份_cb.SelectedIndexChanged
        ' Skipped while Load sets the defaults. After that, each month change reloads the list.
        If 剛開啟 = False Then
            Set_考勤明細()
        End If
    End Sub

    Private Sub 年份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 年份_cb.SelectedIndexChanged
        If 剛開啟 = False Then
            Set_考勤明細()
        End If
    End Sub

    Private Sub 刪除_tb_Click(sender As Object, e As EventArgs) Handles 刪除_tb.Click

        ' The guard stops only when both boxes are empty. If either one is filled, the delete
        ' routine runs.
        If 請假日期_tb.text = "" And 員工編號_tb.text = "" Then
            MsgBox("沒有選擇資料!!!")
            Exit Sub
        End If

        ' After the delete, the month list is reloaded, which also refreshes the statistics when
        ' rows remain.
        SQL_休假申請明細_刪除()

        Set_考勤明細()

        MsgBox("刪除完成!!!")

    End Sub

    ''' <summary>
    ''' Hands the shown image over through the shared 圖片傳遞 and opens 圖片放大視窗 modally, so this handler
    ''' waits until that window closes.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

        圖片傳遞 = PictureBox2.Image

        圖片放大視窗.ShowDialog()

    End Sub

    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click

        ' Excel is started late-bound and made visible at once, so the user sees the sheet being
        ' filled.
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        xlApp.DisplayAlerts = True
        xlApp.Visible = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

        ' *** 設定工作表 ***
        xlSheet = 新增工作表(xlBook)
        ' Worksheets.Add inserts the new sheet before the active one, which in a fresh workbook is
        ' the first sheet. So Sheets(1) here is xlSheet, and the rename applies to it.
        xlApp.Sheets(1).Select()
        xlApp.Sheets(1).Name = "請休假申請資料"
        xlBook.Activate()
        ' 格式設定 formats through Select and Selection, which only work on the active sheet, so this
        ' activation must come first.
        xlSheet.Activate()

        xlSheet.Cells(1, 1) = "示範醫療院所請休假資料"
        ' The year text is reduced by 1911 before 年: 2024 gives 113, so month 3 reads "113年3月 -
        ' 全月". CInt throws if the year text is not a number.
        xlSheet.Cells(2, 1) = (CInt(年份_cb.Text) - 1911) & "年" & 月份_cb.Text & "月 - 全月"
        xlSheet.Cells(3, 1) = "項"
        xlSheet.Cells(3, 2) = "姓名"
        xlSheet.Cells(3, 3) = "日期"
        xlSheet.Cells(3, 4) = "星期"
        xlSheet.Cells(3, 5) = "假別"
        xlSheet.Cells(3, 6) = "事由"
        xlSheet.Cells(3, 7) = "時數"

        ' Grid row i goes to sheet row 4 + i, with i + 1 in column A, below the headers on row 3.
        ' Every value is written as text from ToString.
        For i As Integer = 0 To 月清單_DGV.Rows.Count - 1
            xlSheet.Cells(4 + i, 1) = i + 1
            xlSheet.Cells(4 + i, 2) = 月清單_DGV.Item("姓名", i).Value.ToString
            xlSheet.Cells(4 + i, 3) = 月清單_DGV.Item("日期", i).Value.ToString
            xlSheet.Cells(4 + i, 4) = 月清單_DGV.Item("星期", i).Value.ToString
            xlSheet.Cells(4 + i, 5) = 月清單_DGV.Item("請假類別", i).Value.ToString
            xlSheet.Cells(4 + i, 6) = 月清單_DGV.Item("事由", i).Value.ToString
            xlSheet.Cells(4 + i, 7) = 月清單_DGV.Item("申請時數", i).Value.ToString
        Next

        位置1 = 4 + 月清單_DGV.Rows.Count - 1

        ' 位置1 is the last data row, because data starts at row 4. Ten rows give 13, and an empty
        ' list gives 3. It must be set before 格式設定, which uses it for the column F and border
        ' ranges.
        格式設定(xlApp, xlSheet)

        ' With PrintArea empty, no fixed print area is kept. The selection ends on B1, and Excel
        ' is minimized before the message appears.
        xlSheet.PageSetup.PrintArea = ""
        xlApp.Cells.Select()
        xlSheet.Range("B1").Select()
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized

        MsgBox("列印完成")

    End Sub

    Private Shared Function 新增工作表(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add
    End Function

    Private Sub 格式設定(myExcel As Excel.Application, xlSheet As Excel.Worksheet)

        ' Each block below selects a range and then styles myExcel.Selection, so each Select must
        ' stay ahead of the settings that follow it. The whole sheet first gets 12-point 微軟正黑體.
        xlSheet.Cells.Select()

        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 12
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With

        ' 水平置中
        xlSheet.Columns("A:A").Select
        myExcel.Selection.ColumnWidth = 4

        ' Columns A to G are centred here. The F range below then overrides this for the data rows
        ' of 事由.
        xlSheet.Columns("A:G").Select
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter     ' 水平對齊
            .VerticalAlignment = Excel.Constants.xlCenter       ' 上下對齊
            .WrapText = False                             ' 自動換行
            .Orientation = 0                              ' 控制方向
            .AddIndent = False                            ' 自動縮排
            .IndentLevel = 0                              ' 縮排
            .ShrinkToFit = False                          ' Shrink to Fit
            .ReadingOrder = Excel.Constants.xlContext           ' Reading Order
            .MergeCells = False                           ' Merge Cells
        End With

        ' 特定欄左對齊
        xlSheet.Range("F4" & ":" & "F" & 位置1).Select
        ' With ten rows, 位置1 is 13, so F4:F13 is left-aligned. With an empty list the range is
        ' F4:F3, which Excel treats as F3:F4, so it also reaches the header cell.
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft       ' 水平對齊
            .VerticalAlignment = Excel.Constants.xlCenter       ' 上下對齊
            .WrapText = False                             ' 自動換行
            .Orientation = 0                              ' 控制方向
            .AddIndent = False                            ' 自動縮排
            .IndentLevel = 0                              ' 縮排
            .ShrinkToFit = False                          ' Shrink to Fit
            .ReadingOrder = Excel.Constants.xlContext           ' Reading Order
            .MergeCells = False                           ' Merge Cells
        End With


        '自動調整欄寬
        xlSheet.Columns("B:G").Select
        ' Only B to F are auto-fitted, on the columns themselves rather than on the selection. G
        ' keeps its width, and A was set to 4 above.
        myExcel.Columns("B:F").EntireColumn.AutoFit

        ' *** 凍結窗格
        xlSheet.Rows("4:4").Select()
        ' Freezing with row 4 selected keeps rows 1 to 3, the titles and headers, in view while
        ' scrolling.
        myExcel.ActiveWindow.FreezePanes = True

        '加入篩選
        xlSheet.Range("B3:G3").Select()
        ' AutoFilter on B3:G3 puts filter buttons on the headers of B to G. Column A gets none.
        myExcel.Selection.AutoFilter

        ' 設定列高
        xlSheet.Rows("3:3").Select
        myExcel.Selection.RowHeight = 35

        With myExcel.Selection
            .VerticalAlignment = Excel.Constants.xlTop          ' 上下對齊
            .WrapText = False                             ' 自動換行
            .Orientation = 0                              ' 控制方向
            .AddIndent = False                            ' 自動縮排
            .IndentLevel = 0                              ' 縮排
            .ShrinkToFit = False                          ' Shrink to Fit
            .ReadingOrder = Excel.Constants.xlContext           ' Reading Order
            .MergeCells = False                           ' Merge Cells
        End With


        ' 設定2  清除原格式設定

        xlSheet.Range("A3:G" & 位置1).Select
        ' Borders for A3:G位置1 are set in two passes. This first pass draws thin lines on every
        ' edge and inside.
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone

        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With


        ' Second pass on the same selection: the outer edges are redrawn medium and the inner
        ' verticals thin. Inner horizontals keep the thin lines from the first pass.
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone

        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With

        '大標題
        xlSheet.Range("A2:G2").Select  ' 水平置中
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter     ' 水平對齊
            .VerticalAlignment = Excel.Constants.xlCenter       ' 上下對齊
            .WrapText = False                             ' 自動換行
            .Orientation = 0                              ' 控制方向
            .AddIndent = False                            ' 自動縮排
            .IndentLevel = 0                              ' 縮排
            .ShrinkToFit = False                          ' 縮小以對齊
            .ReadingOrder = Excel.Constants.xlContext           ' 文字方向
            .MergeCells = False                           ' 合併儲存格
        End With
        ' Merge runs after the alignment is set, so the text in A2 ends up centred across A to G.
        myExcel.Selection.Merge()

        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 12
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With

        myExcel.Selection.Font.Bold = True

        xlSheet.Range("A1:G1").Select  ' 水平置中
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter     ' 水平對齊
            .VerticalAlignment = Excel.Constants.xlCenter       ' 上下對齊
            .WrapText = False                             ' 自動換行
            .Orientation = 0                              ' 控制方向
            .AddIndent = False                            ' 自動縮排
            .IndentLevel = 0                              ' 縮排
            .ShrinkToFit = False                          ' 縮小以對齊
            .ReadingOrder = Excel.Constants.xlContext           ' 文字方向
            .MergeCells = False                           ' 合併儲存格
        End With
        ' Row 1 is merged the same way but gets a 16-point bold font, larger than row 2's 12.
        myExcel.Selection.Merge()

        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 16
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With

        myExcel.Selection.Font.Bold = True

        xlSheet.Range("A3:G3").Select
        ' The header row A3:G3 gets a light Accent1 theme fill.
        With myExcel.Selection.Interior
            .Pattern = Excel.Constants.xlBoth
            .PatternColorIndex = Excel.Constants.xlAutomatic
            .ThemeColor = Excel.XlThemeColor.xlThemeColorAccent1
            .TintAndShade = 0.799981688894314
            .PatternTintAndShade = 0
        End With

        '取消格線
        xlSheet.Range("F4").Select
        ' DisplayGridlines belongs to the active window, so it hides gridlines on xlSheet, the
        ' sheet being shown.
        myExcel.ActiveWindow.DisplayGridlines = False

    End Sub

End Class
