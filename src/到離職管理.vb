''' <summary>
''' Lists staff in one grid, shows the chosen person's attendance for a month in a second grid,
''' saves a reason for a picked day, and flags a person as leaving (1) or returning (0). Data
''' reaches the queries through shared fields: 全域變數.PA holds the employee number or that flag, and
''' PA1 and PA2 hold the year and month text, so each must be set before its SQL routine runs. The
''' expected order is to pick a person, then a day in the month grid, then save. Users without the
''' CC(16) right get only their own month.
''' </summary>
Public Class 到離職管理
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet

    Private Sub 讀取人員資料表()

        人員_dgv.DataSource = Nothing '清空SOURCE
        ds.Clear() '清空資料
        人員_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '允許更改高
        人員_dgv.ColumnHeadersHeight = 25 '更改高
        人員_dgv.AllowUserToAddRows = False '刪除最後一行空白行

        ' Login level 00 gets an empty filter. Every other level gets the CC63 = 0 condition,
        ' placed in the shared SQL2 field before the query runs.
        If 全域變數.登入人級別 = "00" Then
            SQL_Module.SQL2 = ""

        Else
            SQL_Module.SQL2 = "AND CC63 = 0"
        End If

        SQL_人事系統管理.SQL_考勤明細表_人員()
        SQL_Module.da.Fill(ds)
        人員_dgv.DataSource = ds.Tables(0)
        ' The connection is shared with the other SQL routines, so it is closed right after the
        ' fill.
        SQL_Module.conn.Close()

        人員_dgv.Columns(0).FillWeight = 70 '改變col大小
        人員_dgv.Columns(1).FillWeight = 80 '改變col大小
        人員_dgv.Columns(2).FillWeight = 100 '改變col大小
        人員_dgv.Columns(3).FillWeight = 70 '改變col大小

        人員_dgv.Columns(4).Visible = False '隱藏COL
        人員_dgv.Columns(5).Visible = False '隱藏COL
        人員_dgv.Columns(6).Visible = False '隱藏COL
        人員_dgv.Columns(7).Visible = False '隱藏COL
        人員_dgv.Columns(8).Visible = False '隱藏COL
        人員_dgv.Columns(9).Visible = False '隱藏COL
        人員_dgv.Columns.Item("到職日").Visible = False  '隱藏COL
        人員_dgv.Columns.Item("CC18").Visible = False  '隱藏COL
        人員_dgv.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)

        'No INDEX
        For i As Integer = 0 To 人員_dgv.Rows.Count - 1
            人員_dgv.Rows(i).Cells("No.").Value = i + 1
        Next

    End Sub


    ''' <summary>
    ''' Fills the year dropdown from the reader that SQL_年份 leaves open, then closes the shared
    ''' connection.
    ''' </summary>
    Private Sub 年份_下拉表單資料載入()

        '執行SQL指令(讀取)
        SQL_案件管理系統.SQL_年份()

        年份_cb.Items.Clear() '清空所有資料
        Do While SQL_Module.dr.Read  'SQL讀寫一行(有資料就繼續執行)
            年份_cb.Items.Add(SQL_Module.dr.Item("年份")) 'SQL讀寫一行中的列
        Loop
        SQL_Module.conn.Close() '關閉SQL連接(必需)
    End Sub
    ''' <summary>
    ''' Copies employee number, year and month into PA, PA1 and PA2 before the query. Clicking a
    ''' person, saving or changing the month must all come through here to refresh the grid.
    ''' </summary>
    Private Sub Set_考勤明細()

        月清單_DGV.DataSource = Nothing '清空SOURCE
        ds1.Clear() '清空資料
        月清單_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '允許更改高
        月清單_DGV.ColumnHeadersHeight = 40 '更改高
        月清單_DGV.AllowUserToAddRows = False '刪除最後一行空白行

        全域變數.PA = 員工編號_tb.Text
        全域變數.PA1 = 年份_cb.Text
        全域變數.PA2 = 月份_cb.Text

        SQL_人事系統管理.SQL_國定假日設定_月份考勤()
        SQL_Module.da.Fill(ds1)
        月清單_DGV.DataSource = ds1.Tables(0)
        SQL_Module.conn.Close()

        月清單_DGV.Columns(0).FillWeight = 100 '改變col大小
        月清單_DGV.Columns(1).FillWeight = 80 '改變col大小
        月清單_DGV.Columns(2).FillWeight = 90 '改變col大小
        月清單_DGV.Columns(3).FillWeight = 90 '改變col大小

        月清單_DGV.Columns.Item("圖片資料庫").Visible = False '隱藏COL
        月清單_DGV.Columns.Item("圖片編號").Visible = False '隱藏COL
        月清單_DGV.Columns.Item("申請時數").Visible = False '隱藏COL
        月清單_DGV.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)

        '行背景顏色
        For i As Integer = 0 To 月清單_DGV.Rows.Count - 1
            ' Saturdays, Sundays and 國定假日 rows turn pink, and any other non-empty leave type turns
            ' yellow. The first match wins, so a weekend with leave stays pink.
            If 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "國定假日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString <> "" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets the year to the current year and the month index to Month − 1, so March selects index
    ''' 2. If that changes the index, the month handler also runs and reloads both grids.
    ''' </summary>
    Private Sub 到離職管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.MdiParent = My.Forms.NORSALIX '主視窗子視窗顯示 
        Me.WindowState = FormWindowState.Maximized '視窗顯示最大(只能在視窗load或載入前指定)
        Me.AutoScroll = True '視窗捲軸

        Call 年份_下拉表單資料載入()

        年份_cb.Text = Year(Today)
        月份_cb.SelectedIndex = Month(Today) - 1
        請假類別_cb.SelectedIndex = 0

        全域變數.PA1 = 年份_cb.Text
        全域變數.PA2 = 月份_cb.Text

        讀取人員資料表()

        ' Without this right the staff grid is locked. The user's own 帳號 is looked up and loaded,
        ' so only their own days are shown.
        If 全域變數.CC(16) = False Then
            人員_dgv.Enabled = False
            申請人_tb.Text = 全域變數.gUserName

            SQL_人事系統管理.SQL_考勤明細表_讀取編號()
            If SQL_Module.dr.Read Then
                員工編號_tb.Text = SQL_Module.dr.Item("帳號")
            End If

            Call Set_考勤明細()

        End If


    End Sub

    ''' <summary>
    ''' Any mouse move or key press resets the idle count. Turning Timer1 off and on restarts its
    ''' interval from zero.
    ''' </summary>
    Private Sub 登入閒置控制_MouseMove(sender As Object, e As EventArgs) Handles Me.MouseMove
        全域變數.timeNow = 0 'RESET
        My.Forms.NORSALIX.Timer1.Enabled = False
        My.Forms.NORSALIX.Timer1.Enabled = True
    End Sub
    Private Sub 登入閒置控制_KeyPress(sender As Object, e As EventArgs) Handles Me.KeyPress
        全域變數.timeNow = 0 'RESET
        My.Forms.NORSALIX.Timer1.Enabled = False
        My.Forms.NORSALIX.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs the main window's 虛擬桌面開啟 when this form closes.
    ''' </summary>
    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Call SQL_Module.MyModule1.虛擬桌面開啟()
    End Sub
    Private Sub 人員_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員_dgv.CellClick
        ' RowIndex −1 is the header row, which has no data.
        If e.RowIndex = -1 Then Exit Sub

        員工編號_tb.Text = 人員_dgv.Item("帳號", e.RowIndex).Value.ToString
        申請人_tb.Text = 人員_dgv.Item("姓名", e.RowIndex).Value.ToString
        ' The previous person's day and reason are cleared, so a save needs a day of this person.
        特假日期_tb.Text = ""
        事由_tb.Text = ""
        Call Set_考勤明細()


    End Sub

    ''' <summary>
    ''' Loads the clicked day's date, reason and approval status into the fields that 申請_bt_Click
    ''' checks and saves.
    ''' </summary>
    Private Sub 月清單_DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 月清單_DGV.CellClick
        If e.RowIndex = -1 Then Exit Sub

        特假日期_tb.Text = 月清單_DGV.Item("日期", e.RowIndex).Value.ToString
        事由_tb.Text = 月清單_DGV.Item("事由", e.RowIndex).Value.ToString
        生效 = 月清單_DGV.Item("是否生效", e.RowIndex).Value.ToString

    End Sub

    ''' <summary>
    ''' Needs a picked day, and refuses days whose status is 已核准 or 未核准. It runs the delete routine
    ''' before the insert routine, then reloads the month grid so the saved entry shows.
    ''' </summary>
    Private Sub 申請_bt_Click(sender As Object, e As EventArgs) Handles 申請_bt.Click

        If 特假日期_tb.Text = "" Then
            MsgBox("日期不能為空白")
            Exit Sub

        End If

        If 生效 = "已核准" Or 生效 = "未核准" Then
            MsgBox("已簽核的資料不能再做修改")
            Exit Sub

        End If

        SQL_人事系統管理.SQL_申請刪除1()
        SQL_人事系統管理.SQL_申請新增1()
        Call Set_考勤明細()

        MsgBox("儲存完成")

    End Sub

    Private Sub 月份_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份_cb.SelectedIndexChanged
        全域變數.PA1 = 年份_cb.Text
        全域變數.PA2 = 月份_cb.Text

        讀取人員資料表()
        Call Set_考勤明細()

    End Sub

    ''' <summary>
    ''' Sets PA to "1" in place of the employee number, runs 離職復職 and reloads the staff list. Any
    ''' refilter from the level check then applies at once.
    ''' </summary>
    Private Sub 人員離職_bt_Click(sender As Object, e As EventArgs) Handles 人員離職_bt.Click
        If 員工編號_tb.Text = "" Then
            MsgBox("沒有選擇人員!!")
            Exit Sub
        End If

        全域變數.PA = "1"
        SQL_人事系統管理.SQL_離職復職()
        讀取人員資料表()

        MsgBox("儲存完成")

    End Sub

    ''' <summary>
    ''' Same as 人員離職_bt_Click, but with PA set to "0".
    ''' </summary>
    Private Sub 人員復職_bt_Click(sender As Object, e As EventArgs) Handles 人員復職_bt.Click
        If 員工編號_tb.Text = "" Then
            MsgBox("沒有選擇人員!!")
            Exit Sub
        End If

        全域變數.PA = "0"
        SQL_人事系統管理.SQL_離職復職()
        讀取人員資料表()

        MsgBox("儲存完成")

    End Sub

    ''' <summary>
    ''' Repaints all row colours with the same rules as Set_考勤明細 after every row paint, so the
    ''' colours come back after sorting or redrawing.
    ''' </summary>
    Private Sub 月清單_DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月清單_DGV.RowPostPaint
        '行背景顏色
        For i As Integer = 0 To 月清單_DGV.Rows.Count - 1
            If 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期六" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("星期").Value.ToString = "星期日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString = "國定假日" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 月清單_DGV.Rows(i).Cells("請假類別").Value.ToString <> "" Then
                月清單_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next
    End Sub

    ''' <summary>
    ''' Holds the 是否生效 text of the last clicked month row. It stays Nothing until a row is clicked,
    ''' which passes the approval check in 申請_bt_Click.
    ''' </summary>
    Private 生效 As String

End Class
