''' <summary>
''' Builds and edits repair tickets: a grid lists tickets filtered by repair status, clicking a row
''' copies it into the edit fields, and buttons add, save, delete, mark as repaired and print the
''' selected ticket. Each database step calls a SQL_案件管理系統 method, then reads the shared da or dr
''' and closes conn, so that call always comes first. The address, house-number and tenant
''' drop-downs cascade through TextChanged handlers. 已開啟 holds those handlers back during Load, and
''' 不執行下拉刷新 stops them clearing values copied from the grid. A date picker whose CustomFormat is a
''' single space counts as a blank date wherever a ticket is loaded, saved or printed. Printing
''' fills an Excel sheet through Interop, formats it, exports a PDF to the desktop and opens it in a
''' browser when one is found.
''' </summary>
Public Class 報修單

    ''' <summary>
    ''' These are fields rather than locals so that the Finally block in 列印_bt_Click can close and
    ''' release them; each print creates them again and sets them back to Nothing at the end.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    ''' <summary>
    ''' Reloads the grid with tickets of the status picked by the two check boxes, and shows only
    ''' the first column of the result.
    ''' </summary>
    Private Sub Set_清單()

        ' A new DataSet on every call means the grid never keeps rows from an earlier status or an
        ' earlier load.
        Dim ds As New DataSet
        清單_dgv.DataSource = Nothing
        ds.Clear()
        清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單_dgv.ColumnHeadersHeight = 25
        清單_dgv.AllowUserToAddRows = False
        清單_dgv.RowTemplate.Height = 35

        ' Exactly one of the two boxes is checked, because their Click handlers set both, so
        ' testing only 未維修_ch decides the status.
        Dim 狀態 As String
        If 未維修_ch.Checked Then
            狀態 = "未維修"
        Else
            狀態 = "已維修"
        End If
        ' The order here is fixed: the query call, then da.Fill, then conn.Close.
        SQL_案件管理系統.SQL_報修單清單(狀態)
        da.Fill(ds)
        清單_dgv.DataSource = (ds.Tables(0))
        conn.Close()
        ' The loop starts at 1, so only column 0 stays visible; with 13 columns, columns 1 to 12
        ' are hidden. The hidden cells are still read by name in 清單_dgv_CellClick, so the query's
        ' column names must match those used there.
        For i = 1 To 清單_dgv.Columns.Count - 1
            清單_dgv.Columns(i).Visible = False
        Next
        清單_dgv.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)
    End Sub

    ''' <summary>
    ''' Each tenant item is written as "first field-second field", and 承租客_cb_TextChanged splits on
    ''' "-" to take the second field into 案場_tb. If the first field itself holds a hyphen, the wrong
    ''' part is taken.
    ''' </summary>
    Private Sub Set_下拉租客()

        ' The list is filtered by the current address and house-number texts, so it is rebuilt
        ' whenever either of them changes.
        SQL_案件管理系統.SQL_租客類別(鄰近地址_cb.Text, 門牌_cb.Text)
        承租客_cb.Items.Clear()
        承租客_cb.Items.Add("")
        While dr.Read
            承租客_cb.Items.Add(dr(0) & "-" & dr(1))
        End While
        conn.Close()

    End Sub
    ''' <summary>
    ''' Called only from Load; the address list depends on no other box, so it is not refilled
    ''' later.
    ''' </summary>
    Private Sub Set_下拉鄰近地址()

        SQL_案件管理系統.SQL_鄰近地址類別("S")
        鄰近地址_cb.Items.Clear()
        鄰近地址_cb.Items.Add("")
        While dr.Read
            鄰近地址_cb.Items.Add(dr(0))
        End While
        conn.Close()

    End Sub
    Private Sub Set_下拉門牌()

        ' House numbers are filtered by the address text, so this must run after the address has
        ' been set.
        SQL_案件管理系統.SQL_門牌類別(鄰近地址_cb.Text)
        門牌_cb.Items.Clear()
        門牌_cb.Items.Add("")
        While dr.Read
            門牌_cb.Items.Add(dr(0))
        End While
        conn.Close()
    End Sub

    ''' <summary>
    ''' Stays False until Load has filled the grid and the address list, so the TextChanged and
    ''' Click handlers do not run queries while Load is still setting control values.
    ''' </summary>
    Dim 已開啟 As Boolean = False
    ''' <summary>
    ''' True only while 清單_dgv_CellClick copies a row, so the address and house-number handlers
    ''' refill their lists without blanking the tenant and house number just copied.
    ''' </summary>
    Dim 不執行下拉刷新 As Boolean = False
    ''' <summary>
    ''' Resets every field to blank, disables the house-number and tenant boxes until an address is
    ''' entered, and shows the open-ticket list.
    ''' </summary>
    Private Sub 報修單_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        已開啟 = False
        未維修_ch.Checked = True
        已維修_ch.Checked = False
        申請日期_dtp.CustomFormat = "yyyy/MM/dd"
        申請日期_dtp.Value = Today

        報修人_tb.Text = ""
        連絡電話_tb.Text = ""
        接洽人員_tb.Text = ""
        報修單號_tb.Text = ""
        承租客_cb.Text = ""
        原因_tb.Text = ""
        鄰近地址_cb.Text = ""
        門牌_cb.Text = ""
        維修狀況_tb.Text = ""
        維修人員_tb.Text = ""
        門牌_cb.Enabled = False
        承租客_cb.Enabled = False
        報修日期_dtp.Format = DateTimePickerFormat.Custom
        報修日期_dtp.CustomFormat = " "
        維修日期_dtp.Format = DateTimePickerFormat.Custom
        維修日期_dtp.CustomFormat = " "
        ' Both loads run while 已開啟 is still False. Setting 鄰近地址_cb.Text above therefore only took
        ' the empty-address branch of its handler and ran no queries.
        Set_清單()
        Set_下拉鄰近地址()
        已開啟 = True
    End Sub

    ''' <summary>
    ''' Clears the form, gives the next ticket number, inserts a ticket holding only that number and
    ''' today's application date, then refreshes the list.
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click

        申請日期_dtp.CustomFormat = "yyyy/MM/dd"
        申請日期_dtp.Value = Today
        報修人_tb.Text = ""
        連絡電話_tb.Text = ""
        接洽人員_tb.Text = ""
        報修單號_tb.Text = ""
        承租客_cb.Text = ""
        原因_tb.Text = ""
        維修狀況_tb.Text = ""
        維修人員_tb.Text = ""
        鄰近地址_cb.Text = ""
        門牌_cb.Text = ""
        報修日期_dtp.Format = DateTimePickerFormat.Custom
        報修日期_dtp.CustomFormat = " "
        維修日期_dtp.Format = DateTimePickerFormat.Custom
        維修日期_dtp.CustomFormat = " "
        ' The number has the form "GN-" & yyyyMMdd & "-" & a three-digit sequence.
        Dim 最後報修單號 As String
        SQL_案件管理系統.SQL_查詢最後一筆報修單號()
        ' If no ticket exists yet, the fallback below ends in "-000", so the first ticket gets
        ' sequence 001.
        If dr.Read Then
            最後報修單號 = dr(0).ToString

        Else
            最後報修單號 = "GN-" & Today.Year.ToString.PadLeft(4, "0") & Today.Month.ToString.PadLeft(2, "0") & Today.Day.ToString.PadLeft(2, "0") & "-000"

        End If

        ' Only the last three characters are read, and Integer.Parse throws if they are not
        ' digits. If the last ticket is "GN-yyyyMMdd-007", 流水號 becomes 8 and today's number ends
        ' in "-008". This holds even when the last ticket's date is not today. PadLeft never
        ' shortens a string, so 999 leads to "-1000".
        Dim 流水號 As Integer = Integer.Parse(最後報修單號.Substring(最後報修單號.Length - 3))
        流水號 = 流水號 + 1
        報修單號_tb.Text = "GN-" & Today.Year.ToString.PadLeft(4, "0") & Today.Month.ToString.PadLeft(2, "0") & Today.Day.ToString.PadLeft(2, "0") & "-" & 流水號.ToString.PadLeft(3, "0")

        ' All other fields stay empty in the database until 存檔_bt_Click writes them.
        SQL_案件管理系統.SQL_報修單_新增(報修單號_tb.Text, 申請日期_dtp.Value)

        Set_清單()
        MsgBox("已新增報修單")

    End Sub

    ''' <summary>
    ''' This box and 已維修_ch_Click make the two check boxes act as a pair where only one is checked.
    ''' </summary>
    Private Sub 未維修_ch_Click(sender As Object, e As EventArgs) Handles 未維修_ch.Click
        未維修_ch.Checked = True
        已維修_ch.Checked = False
        ' The 已開啟 guard keeps the list from loading before Load has finished.
        If 已開啟 Then Set_清單()

    End Sub

    Private Sub 已維修_ch_Click(sender As Object, e As EventArgs) Handles 已維修_ch.Click
        未維修_ch.Checked = False
        已維修_ch.Checked = True
        If 已開啟 Then Set_清單()

    End Sub

    Private Sub 清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 清單_dgv.CellClick

        ' RowIndex -1 is the header row, which has no ticket to copy.
        If e.RowIndex = -1 Then Exit Sub
        不執行下拉刷新 = True

        報修單號_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("報修單號").Value.ToString

        報修人_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("報修人").Value.ToString

        連絡電話_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("連絡電話").Value.ToString

        接洽人員_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("接洽人員").Value.ToString
        承租客_cb.Text = 清單_dgv.Rows(e.RowIndex).Cells("承租客").Value.ToString

        案場_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("案場").Value.ToString

        鄰近地址_cb.Text = 清單_dgv.Rows(e.RowIndex).Cells("鄰近地址").Value.ToString

        原因_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("原因").Value.ToString

        維修狀況_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("維修狀況").Value.ToString

        維修人員_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("維修人員").Value.ToString

        門牌_cb.Text = 清單_dgv.Rows(e.RowIndex).Cells("門牌").Value.ToString

        ' A blank date arrives as "" (DBNull.ToString) or as " ", the value 存檔_bt_Click saves for
        ' a blank picker. Both keep the picker blank. Any other text is converted to a Date by
        ' implicit conversion when assigned to Value.
        If 清單_dgv.Rows(e.RowIndex).Cells("報修日期").Value.ToString = "" Then
            報修日期_dtp.CustomFormat = " "
        Else
            If 清單_dgv.Rows(e.RowIndex).Cells("報修日期").Value.ToString = " " Then
                報修日期_dtp.CustomFormat = " "
            Else
                報修日期_dtp.CustomFormat = "yyyy/MM/dd"
                報修日期_dtp.Value = 清單_dgv.Rows(e.RowIndex).Cells("報修日期").Value.ToString
            End If
        End If

        If 清單_dgv.Rows(e.RowIndex).Cells("維修日期").Value.ToString = "" Then
            維修日期_dtp.CustomFormat = " "
        Else
            If 清單_dgv.Rows(e.RowIndex).Cells("維修日期").Value.ToString = " " Then
                維修日期_dtp.CustomFormat = " "
            Else
                維修日期_dtp.CustomFormat = "yyyy/MM/dd"
                維修日期_dtp.Value = 清單_dgv.Rows(e.RowIndex).Cells("維修日期").Value.ToString
            End If
        End If

        ' The application date can be shown blank here. 列印_bt_Click still prints its Value, which
        ' then still holds whatever date it had before.
        If 清單_dgv.Rows(e.RowIndex).Cells("申請日期").Value.ToString = "" Then
            申請日期_dtp.CustomFormat = " "
        Else
            If 清單_dgv.Rows(e.RowIndex).Cells("申請日期").Value.ToString = " " Then
                申請日期_dtp.CustomFormat = " "
            Else
                申請日期_dtp.CustomFormat = "yyyy/MM/dd"
                申請日期_dtp.Value = 清單_dgv.Rows(e.RowIndex).Cells("申請日期").Value.ToString
            End If
        End If
        不執行下拉刷新 = False

    End Sub

    ''' <summary>
    ''' Fills 案場_tb with the part after the first hyphen, and blanks it for anything shorter or
    ''' without a hyphen. Example: "R12-North" gives "North", while "A-B" is only 3 characters long,
    ''' so 案場_tb is cleared.
    ''' </summary>
    Private Sub 承租客_cb_TextChanged(sender As Object, e As EventArgs) Handles 承租客_cb.TextChanged
        If 已開啟 And 承租客_cb.Text <> "" And 承租客_cb.Text.Contains("-") And 承租客_cb.Text.Length > 3 Then
            ' Split makes parts(1) exist whenever the text contains "-". For "ABC-", parts(1) is
            ' "".
            Dim parts As String() = 承租客_cb.Text.Split("-")
            案場_tb.Text = parts(1)
        Else
            案場_tb.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' An empty address disables and clears both child boxes, even while a grid row is being
    ''' copied. So a row with a blank address loses its copied tenant text, and its house number is
    ''' written again only afterwards.
    ''' </summary>
    Private Sub 鄰近地址_cb_TextChanged(sender As Object, e As EventArgs) Handles 鄰近地址_cb.TextChanged

        If 鄰近地址_cb.Text = "" Then
            門牌_cb.Enabled = False
            承租客_cb.Enabled = False
            承租客_cb.Text = ""
            門牌_cb.Text = ""

        Else
            門牌_cb.Enabled = True
            承租客_cb.Enabled = True

            ' During Load nothing is refilled; the address list is not loaded yet at that point.
            If 已開啟 Then
                ' Clearing 門牌_cb here also raises its own TextChanged, which rebuilds the tenant
                ' list once more.
                If Not (不執行下拉刷新) Then
                    承租客_cb.Text = ""
                    門牌_cb.Text = ""
                End If
                ' The house numbers load first, and the tenants are then filtered by the new
                ' address and the current house-number text.
                Set_下拉門牌()
                Set_下拉租客()
            End If

        End If

    End Sub

    ''' <summary>
    ''' A new house number narrows the tenant list, and outside a grid copy the old tenant choice is
    ''' cleared.
    ''' </summary>
    Private Sub 門牌_cb_TextChanged(sender As Object, e As EventArgs) Handles 門牌_cb.TextChanged

        If 已開啟 Then
            If Not (不執行下拉刷新) Then
                承租客_cb.Text = ""
            End If
            Set_下拉租客()
        End If

    End Sub

    ''' <summary>
    ''' Deleting needs the Yes answer and then the exact text "YES". Cancelling the input box
    ''' returns "", so nothing is deleted.
    ''' </summary>
    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click

        If 報修單號_tb.Text = "" Then
            MsgBox("請先選擇報修單資料，才能繼續後續的操作!!")
            Exit Sub
        End If

        ' 顯示確認訊息
        Dim answer As DialogResult = MessageBox.Show("請確定是否要刪除選定的報修單資料?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' 處理用戶的選擇
        If answer = DialogResult.Yes Then
            Dim userInput As String = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!")

            ' 檢查用戶輸入
            If userInput = "YES" Then
                ' Only the list reloads afterwards; the form still shows the deleted ticket's
                ' number and fields.
                SQL_案件管理系統.SQL_報修單刪除(報修單號_tb.Text)
                Set_清單()
                MsgBox("刪除完成!!")
            End If
        End If

    End Sub

    ''' <summary>
    ''' 申請日期 is not passed to the update, so it is written only by the insert in 新增_bt_Click. CStr
    ''' on a picker's Value formats the date with the current culture.
    ''' </summary>
    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click

        If 報修單號_tb.Text = "" Then
            MsgBox("請先選擇報修單資料，才能繼續後續的操作!!")
            Exit Sub
        End If

        ' Every field overwrites the stored ticket with the same number, blank fields included; a
        ' date picker shown blank saves the blank date " ", not the date its Value still holds.
        SQL_案件管理系統.SQL_報修單_修改(報修單號_tb.Text, 報修人_tb.Text, If(報修日期_dtp.CustomFormat = " ", " ", CStr(報修日期_dtp.Value)), 連絡電話_tb.Text, 接洽人員_tb.Text, 承租客_cb.Text, 案場_tb.Text, 鄰近地址_cb.Text, 原因_tb.Text, If(維修日期_dtp.CustomFormat = " ", " ", CStr(維修日期_dtp.Value)), 維修狀況_tb.Text, 維修人員_tb.Text, 門牌_cb.Text)
        MsgBox("存檔完畢!")
        Set_清單()

    End Sub

    ''' <summary>
    ''' Clicking a picker makes its date visible again, and then 存檔 saves its Value. Clicking alone,
    ''' without choosing a date, saves whatever Value held, such as today's date from Load or a date
    ''' from an earlier row.
    ''' </summary>
    Private Sub 報修日期_dtp_MouseDown(sender As Object, e As EventArgs) Handles 報修日期_dtp.MouseDown
        報修日期_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 維修日期_dtp_MouseDown(sender As Object, e As EventArgs) Handles 維修日期_dtp.MouseDown
        維修日期_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    ''' <summary>
    ''' The status change only runs after a Yes answer. The list reloads on either answer, so a
    ''' ticket marked as repaired drops out of the open-ticket list.
    ''' </summary>
    Private Sub 未維修變已維修_bt_Click(sender As Object, e As EventArgs) Handles 未維修變已維修_bt.Click

        If 報修單號_tb.Text = "" Then
            MsgBox("請先選擇報修單資料，才能繼續後續的操作!!")
            Exit Sub
        End If


        ' 顯示確認訊息
        Dim answer As DialogResult = MessageBox.Show("請確定該報修單是否已完成維修?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' 處理用戶的選擇
        If answer = DialogResult.Yes Then
            SQL_案件管理系統.SQL_報修單_修改狀態(報修單號_tb.Text)
            MsgBox("存檔完畢!")
        End If
        Set_清單()

    End Sub

    ''' <summary>
    ''' Worksheets.Add with no arguments inserts the new sheet before the active one. In a new
    ''' workbook it therefore becomes Sheets(1), and the default sheet moves to Sheets(2).
    ''' </summary>
    Private Shared Function 新增工作表(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        Return xlBook.Worksheets.Add
    End Function

    ''' <summary>
    ''' Writes the form's current field values, not the saved database row, to a new Excel sheet. It
    ''' then exports the sheet to "&lt;ticket number&gt;-報修單.pdf" on the desktop and tries to open
    ''' that file in a browser.
    ''' </summary>
    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click
        ' Excel is late-bound through CreateObject, so this line sits outside the Try and a
        ' missing Excel fails before any cleanup runs.
        xlApp = CreateObject("Excel.Application", "")
        Dim savedir As String
        Try
            xlBook = xlApp.Workbooks.Add
            ' With alerts on, merging a range that held more than one value would make Excel
            ' prompt. The cell layout keeps each value in the top-left cell of its merge, so none
            ' of the merges prompts.
            xlApp.DisplayAlerts = True

            xlBook.Activate()

            ' 格式設定 works through ActiveSheet and Selection, so this sheet must be activated before
            ' it is called.
            xlSheet = 新增工作表(xlBook)
            xlSheet.Activate()


            '設定值
            xlApp.Visible = True
            xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized

            ' This cell layout must match the merges made in 格式設定. Labels go in B and H, short values in
            ' C:G and I:M on rows 5 to 7, and long values in C:M on rows 8 to 11. I12:M12 is left
            ' empty for the reporter's signature. Moving a cell means changing the matching merge.
            xlSheet.Cells(2, 2) = "報修單"
            xlSheet.Cells(4, 9) = "申請日期 :"
            ' Unlike 報修日期 and 維修日期, the application date is printed even when its picker is shown
            ' blank.
            xlSheet.Cells(4, 11) = 申請日期_dtp.Value.ToString("yyyy/MM/dd")
            xlSheet.Cells(5, 2) = "報修人"
            xlSheet.Cells(5, 3) = 報修人_tb.Text
            xlSheet.Cells(5, 8) = "報修日期"
            ' A blank picker prints an empty cell, not the date its Value still holds.
            xlSheet.Cells(5, 9) = If(報修日期_dtp.CustomFormat = " ", "", 報修日期_dtp.Value.ToString("yyyy/MM/dd"))
            xlSheet.Cells(6, 2) = "連絡電話"
            xlSheet.Cells(6, 3) = 連絡電話_tb.Text
            xlSheet.Cells(6, 8) = "接洽人員"
            xlSheet.Cells(6, 9) = 接洽人員_tb.Text
            xlSheet.Cells(7, 2) = "承租客"
            xlSheet.Cells(7, 3) = 承租客_cb.Text
            xlSheet.Cells(7, 8) = "案場"
            xlSheet.Cells(7, 9) = 案場_tb.Text
            xlSheet.Cells(8, 2) = "門牌地址"
            ' Address and house number are joined with no separator.
            xlSheet.Cells(8, 3) = 鄰近地址_cb.Text & 門牌_cb.Text
            xlSheet.Cells(9, 2) = "原因"
            xlSheet.Cells(9, 3) = 原因_tb.Text
            xlSheet.Cells(10, 2) = "維修日期"
            xlSheet.Cells(10, 3) = If(維修日期_dtp.CustomFormat = " ", "", 維修日期_dtp.Value.ToString("yyyy/MM/dd"))
            xlSheet.Cells(11, 2) = "維修狀況"
            xlSheet.Cells(11, 3) = 維修狀況_tb.Text
            xlSheet.Cells(12, 2) = "維修人員"
            xlSheet.Cells(12, 3) = 維修人員_tb.Text
            xlSheet.Cells(12, 8) = "報修人確認"

            格式設定(xlApp, xlSheet)
            插入標誌(xlApp, xlSheet)
            ' This removes the workbook's default sheet, which Add pushed to index 2, so the form
            ' sheet is the one left at Sheets(1) for export.
            xlApp.Sheets(2).Delete

            ' An empty print area makes the export cover the whole used range.
            xlSheet.PageSetup.PrintArea = ""
            savedir = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' The fourth argument sets IncludeDocProperties; the file is opened by the browser
            ' step below. An existing file with the same name on the desktop is overwritten.
            xlBook.Sheets(1).ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, savedir & "\" & 報修單號_tb.Text & "-報修單.pdf", Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard, True)

            xlApp.Cells.Select()
            xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        Finally
            ' The workbook closes without saving, since only the PDF is kept. The COM objects are
            ' released and Excel quits, even if an earlier step threw.
            xlBook.Close(False)
            If System.Runtime.InteropServices.Marshal.IsComObject(xlSheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
            If System.Runtime.InteropServices.Marshal.IsComObject(xlBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
            xlApp.Quit()
            If System.Runtime.InteropServices.Marshal.IsComObject(xlApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
            xlSheet = Nothing
            xlBook = Nothing
            xlApp = Nothing
            ' Forcing a collection lets any remaining runtime wrappers for the Excel objects be
            ' finalized now.
            GC.Collect()
        End Try

        ' savedir is declared before the first Try so this block can reuse it. If the export
        ' threw, the exception leaves the method before this point.
        Try
            ' 構造檔案路徑
            Dim pdfFileName As String = savedir & "\" & 報修單號_tb.Text & "-報修單.pdf"

            Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe" ' 修改為實際的 Chrome 路徑

            ' The order is Chrome, then Edge under Program Files (x86), then Edge under Program
            ' Files. Only the browser files are checked, not the PDF. When no browser is found or
            ' Process.Start throws, only the desktop message is shown.
            If IO.File.Exists(chromePath) Then
                Process.Start(chromePath, """" & pdfFileName & """")
            Else
                ' 如果沒有安裝 Chrome，嘗試使用 Microsoft Edge
                Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"

                If IO.File.Exists(edgePath) Then
                    Process.Start(edgePath, """" & pdfFileName & """")
                Else
                    Dim edge2Path As String = "C:\Program Files\Microsoft\Edge\Application\msedge.exe"
                    If IO.File.Exists(edge2Path) Then
                        Process.Start(edge2Path, """" & pdfFileName & """")
                    Else
                        ' 顯示通知或記錄

                        MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & 報修單號_tb.Text & "-報修單.pdf")
                    End If
                End If
            End If
        Catch ex As Exception
            ' 顯示通知或記錄
            MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & 報修單號_tb.Text & "-報修單.pdf")
        End Try

    End Sub

    ''' <summary>
    ''' Places the logo image from the program folder over the top-left corner of B2. This must run
    ''' after 格式設定, because B2's position depends on the width of column A and the height of row 1
    ''' set there.
    ''' </summary>
    Private Sub 插入標誌(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        Dim imagePath As String = Application.StartupPath & "\YSLOGO2.png"

        ' 設置相對單元格參考 (B2)
        Dim rangeRef As Microsoft.Office.Interop.Excel.Range = xlSheet.Cells(2, 2)
        ' 獲取 B2 的位置
        Dim cellLeft As Single = rangeRef.Left
        ' Left and Top are in points, the same unit AddPicture uses for its position.
        Dim cellTop As Single = rangeRef.Top

        ' 設置圖片的寬度和高度 (適當調整以確保其在單元格內)
        Dim pictureWidth As Single = 110
        ' 110 by 52 points fits the picture inside the merged B2:M3 title block, whose two rows
        ' are 15 points each, on its left side.
        Dim pictureHeight As Single = 52

        ' 確認圖像文件存在
        If Not IO.File.Exists(imagePath) Then
            MessageBox.Show("圖片文件未找到: " & imagePath)
            ' A missing image only shows a message; printing goes on and the PDF has no logo.
            Exit Sub
        End If
        ' 插入圖片
        xlSheet.Shapes.AddPicture(
    imagePath,
    Microsoft.Office.Core.MsoTriState.msoFalse,
    Microsoft.Office.Core.MsoTriState.msoCTrue,
    cellLeft, cellTop, pictureWidth, pictureHeight)
    End Sub

    ''' <summary>
    ''' Formats the active sheet by selecting each range and then setting Selection. The xlSheet
    ''' parameter is not used, so the caller must have the target sheet active.
    ''' </summary>
    Private Sub 格式設定(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        ' Setting view attributes
        myExcel.Columns("B:M").Select
        ' Columns B to M get the base font and centred vertical alignment first; the later ranges
        ' then add their own alignment and merges on top of this.
        With myExcel.Selection
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
        End With
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 14
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Microsoft.Office.Interop.Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Microsoft.Office.Interop.Excel.XlThemeFont.xlThemeFontNone
        End With

        ' B2:M3 becomes one merged title block in 18-point type. The title text sits in B2, the
        ' top-left cell, so it survives the merge.
        myExcel.Range("B2:M3").Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 18
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Microsoft.Office.Interop.Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Microsoft.Office.Interop.Excel.XlThemeFont.xlThemeFontNone
        End With

        ' I4:J4 holds the right-aligned application-date label, and K4:M4 the left-aligned date,
        ' so the two meet in the middle.
        myExcel.Range("I4:J4").Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge

        myExcel.Range("K4:M4").Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge

        ' On rows 5 to 7, C:G and I:M each become one merged value cell, leaving B and H as the
        ' label columns.
        For i = 5 To 7
            myExcel.Range("C" & i & ":G" & i).Select
            With myExcel.Selection
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .WrapText = False
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge
            myExcel.Range("I" & i & ":M" & i).Select
            With myExcel.Selection
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .WrapText = False
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge
        Next

        ' Rows 8 to 11 hold the long texts, so one merged cell spans C:M and wraps.
        For i = 8 To 11
            myExcel.Range("C" & i & ":M" & i).Select
            With myExcel.Selection
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .WrapText = True
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge
        Next

        ' On row 12, C12:G12 holds the repair staff value. I12:M12 is merged with no value, for
        ' the reporter's signature.
        myExcel.Range("C12:G12").Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge
        myExcel.Range("I12:M12").Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge

        ' Thin borders on every outer and inner edge of B5:M12 draw the form grid. Inside a merged
        ' cell, inner lines only show at the merge's edges.
        myExcel.Range("B5:M12").Select
        myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        ' Column C keeps Excel's default width. B and H are wide for the labels, and the 9-point
        ' columns add up to the merged value cells.
        myExcel.Columns("B:B").ColumnWidth = 20
        myExcel.Columns("D:D").ColumnWidth = 9
        myExcel.Columns("E:E").ColumnWidth = 9
        myExcel.Columns("F:F").ColumnWidth = 9
        myExcel.Columns("G:G").ColumnWidth = 9
        myExcel.Columns("H:H").ColumnWidth = 20
        myExcel.Columns("I:I").ColumnWidth = 9
        myExcel.Columns("J:J").ColumnWidth = 9
        myExcel.Columns("K:k").ColumnWidth = 9
        myExcel.Columns("L:L").ColumnWidth = 9
        myExcel.Columns("M:M").ColumnWidth = 9
        myExcel.Rows("2:3").RowHeight = 15
        myExcel.Rows("4:12").RowHeight = 30
        ' Rows 9 and 11 (原因 and 維修狀況) are set after the 4:12 range; in the other order they would
        ' be put back to 30.
        myExcel.Rows("9:9").RowHeight = 75
        myExcel.Rows("11:11").RowHeight = 75


        ' A narrow column A and a short row 1 leave a small margin before B2, which is where 插入標誌
        ' places the logo.
        myExcel.Columns("A:A").ColumnWidth = 0.54
        myExcel.Rows("1:1").RowHeight = 3.75

        With myExcel.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
        End With
        ' With PrintCommunication off, Excel holds page-setup changes and applies them together
        ' once it is switched back on.
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
            .PaperSize = Microsoft.Office.Interop.Excel.XlPaperSize.xlPaperA4
        End With
        myExcel.Application.PrintCommunication = True
        ' An empty print area makes printing and export cover the whole used range rather than any
        ' set area.
        myExcel.ActiveSheet.PageSetup.PrintArea = ""
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .LeftHeader = ""
            .CenterHeader = ""
            .RightHeader = ""
            .LeftFooter = ""
            .CenterFooter = ""
            .RightFooter = ""
            .LeftMargin = myExcel.Application.InchesToPoints(0.25)
            .RightMargin = myExcel.Application.InchesToPoints(0.25)
            .TopMargin = myExcel.Application.InchesToPoints(0.75)
            .BottomMargin = myExcel.Application.InchesToPoints(0.75)
            .HeaderMargin = myExcel.Application.InchesToPoints(0.3)
            .FooterMargin = myExcel.Application.InchesToPoints(0.3)
            .PrintHeadings = False
            .PrintGridlines = False
            .CenterHorizontally = False
            .CenterVertically = False
            .Draft = False
            .FirstPageNumber = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
            .BlackAndWhite = False
            .Zoom = False
            ' Zoom False with one page wide and FitToPagesTall False scales the form to the A4
            ' page width and leaves the page count in height free.
            .FitToPagesWide = 1
            .FitToPagesTall = False
            .OddAndEvenPagesHeaderFooter = False
            .DifferentFirstPageHeaderFooter = False
            .ScaleWithDocHeaderFooter = True
            .AlignMarginsHeaderFooter = True
            .EvenPage.LeftHeader.Text = ""
            .EvenPage.CenterHeader.Text = ""
            .EvenPage.RightHeader.Text = ""
            .EvenPage.LeftFooter.Text = ""
            .EvenPage.CenterFooter.Text = ""
            .EvenPage.RightFooter.Text = ""
            .FirstPage.LeftHeader.Text = ""
            .FirstPage.CenterHeader.Text = ""
            .FirstPage.RightHeader.Text = ""
            .FirstPage.LeftFooter.Text = ""
            .FirstPage.CenterFooter.Text = ""
            .FirstPage.RightFooter.Text = ""
        End With
        myExcel.Application.PrintCommunication = True


    End Sub
End Class
