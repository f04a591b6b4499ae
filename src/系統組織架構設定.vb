''' <summary>
''' Maintains a job-title table and a four-level organization tree of 部門, 處別, 課別 and 組別 codes, each
''' in its own grid. All database work goes through shared module state: a SQL_ call in SQL資料庫系統管理,
''' the adapter da, the connection conn, the reader dr and the PA, PA1–PA6 and PA20 globals.
''' Clicking a row in an upper organization grid stores its code in a text box and refills the next
''' grid down, with PA20 set to a code prefix of one, two or three characters. Add, rename and
''' delete buttons each prepare a SQL_ call and run it with CmdSet_For_dr, and renames run one
''' update per related table. With 組織指定_ch ticked, clicks in the organization grids write codes into
''' the selected title row, and 批量存檔 saves every title row back.
''' </summary>
Public Class 系統組織架構設定
    ''' <summary>
    ''' Rebinds the title grid to a new DataSet and lays out six columns. Columns 0–3 receive the
    ''' organization codes that 組織指定 writes in, column 4 is the title and column 5 the level. Only
    ''' column 5 stays editable, and its editor opens as soon as the cell is entered. Row height
    ''' follows the spacing boxes: 75 for large, 45 for medium, otherwise 25.
    ''' </summary>
    Private Sub Set_職稱清單()
        Dim ds = New DataSet
        職稱_dgv.DataSource = Nothing
        ds.Clear()
        職稱_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        職稱_dgv.ColumnHeadersHeight = 25
        職稱_dgv.AllowUserToAddRows = False
        職稱_dgv.RowTemplate.Height = If(大間距1_ch.Checked, 75, If(中間距1_ch.Checked, 45, 25))
        SQL資料庫系統管理.SQL_職稱清單()
        ' da fills the DataSet after SQL_職稱清單 runs, and conn is closed straight after, since the
        ' grid binds to the in-memory table.
        da.Fill(ds)
        職稱_dgv.DataSource = ds.Tables(0)
        conn.Close()
        職稱_dgv.Columns(0).FillWeight = 100
        職稱_dgv.Columns(1).FillWeight = 120
        職稱_dgv.Columns(2).FillWeight = 110
        職稱_dgv.Columns(3).FillWeight = 70
        職稱_dgv.Columns(4).FillWeight = 200
        職稱_dgv.Columns(5).FillWeight = 30

        職稱_dgv.Columns(0).ReadOnly = True
        職稱_dgv.Columns(1).ReadOnly = True
        職稱_dgv.Columns(2).ReadOnly = True
        職稱_dgv.Columns(3).ReadOnly = True
        職稱_dgv.Columns(4).ReadOnly = True
        職稱_dgv.EditMode = DataGridViewEditMode.EditOnEnter


        ' Restores the remembered row from DGV位置4 after the reload, clamped to the last row: with
        ' 5 rows and a saved 7 it becomes 4. A saved 0 leaves the current cell where binding put
        ' it.
        If DGV位置4.Value >= 職稱_dgv.Rows.Count Then
            DGV位置4.Value = 職稱_dgv.Rows.Count - 1
        End If
        If DGV位置4.Value > 0 Then
            職稱_dgv.CurrentCell = 職稱_dgv.Rows(DGV位置4.Value).Cells(0)
        End If
    End Sub
    ''' <summary>
    ''' Same reload pattern for the department grid, with one read-only column and DGV位置1 as the
    ''' remembered row. Unlike the three lower lists, it does not set PA20 before its query.
    ''' </summary>
    Private Sub Set_部門清單()
        Dim ds = New DataSet
        部門_dgv.DataSource = Nothing
        ds.Clear()
        部門_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        部門_dgv.ColumnHeadersHeight = 25
        部門_dgv.AllowUserToAddRows = False
        SQL資料庫系統管理.SQL_部門清單()
        da.Fill(ds)
        部門_dgv.DataSource = ds.Tables(0)
        conn.Close()
        部門_dgv.Columns(0).FillWeight = 100
        部門_dgv.Columns(0).ReadOnly = True
        If DGV位置1.Value >= 部門_dgv.Rows.Count Then
            DGV位置1.Value = 部門_dgv.Rows.Count - 1
        End If
        If DGV位置1.Value > 0 Then
            部門_dgv.CurrentCell = 部門_dgv.Rows(DGV位置1.Value).Cells(0)
        End If
    End Sub
    Private Sub Set_處別清單()
        Dim ds = New DataSet
        處別_dgv.DataSource = Nothing
        ds.Clear()
        處別_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        處別_dgv.ColumnHeadersHeight = 25
        處別_dgv.AllowUserToAddRows = False
        ' PA20 is set just before SQL_處別清單 runs, to the first character of the selected
        ' department, so 'A01' gives 'A'. Strings.Left gives an empty string for an empty box.
        PA20 = Strings.Left(部門_tb.Text, 1)
        SQL資料庫系統管理.SQL_處別清單()
        da.Fill(ds)
        處別_dgv.DataSource = ds.Tables(0)
        conn.Close()

        處別_dgv.Columns(0).FillWeight = 100
        處別_dgv.Columns(0).ReadOnly = True
        If DGV位置2.Value >= 處別_dgv.Rows.Count Then
            DGV位置2.Value = 處別_dgv.Rows.Count - 1
        End If
        If DGV位置2.Value > 0 Then
            處別_dgv.CurrentCell = 處別_dgv.Rows(DGV位置2.Value).Cells(0)
        End If

    End Sub
    Private Sub Set_課別清單()
        Dim ds = New DataSet
        課別_dgv.DataSource = Nothing
        ds.Clear()
        課別_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        課別_dgv.ColumnHeadersHeight = 25
        課別_dgv.AllowUserToAddRows = False
        ' Takes two characters of the selected 處別, so 'A1x' gives 'A1'. Each level down uses one
        ' character more than the level above it.
        PA20 = Strings.Left(處別_tb.Text, 2)
        SQL資料庫系統管理.SQL_課別清單()
        da.Fill(ds)
        課別_dgv.DataSource = ds.Tables(0)
        conn.Close()
        課別_dgv.Columns(0).FillWeight = 100
        課別_dgv.Columns(0).ReadOnly = True
        If DGV位置3.Value >= 課別_dgv.Rows.Count Then
            DGV位置3.Value = 課別_dgv.Rows.Count - 1
        End If
        If DGV位置3.Value > 0 Then
            課別_dgv.CurrentCell = 課別_dgv.Rows(DGV位置3.Value).Cells(0)
        End If
    End Sub

    Private Sub Set_組別清單()
        Dim ds = New DataSet
        組別_dgv.DataSource = Nothing
        ds.Clear()
        組別_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        組別_dgv.ColumnHeadersHeight = 25
        組別_dgv.AllowUserToAddRows = False
        ' Three characters of the selected 課別, so 'A12x' gives 'A12'.
        PA20 = Strings.Left(課別_tb.Text, 3)
        SQL資料庫系統管理.SQL_組別清單()
        da.Fill(ds)
        組別_dgv.DataSource = ds.Tables(0)
        conn.Close()
        組別_dgv.Columns(0).FillWeight = 100
        組別_dgv.Columns(0).ReadOnly = True
        If DGV位置5.Value >= 組別_dgv.Rows.Count Then
            DGV位置5.Value = 組別_dgv.Rows.Count - 1
        End If
        If DGV位置5.Value > 0 Then
            組別_dgv.CurrentCell = 組別_dgv.Rows(DGV位置5.Value).Cells(0)
        End If
    End Sub
    ''' <summary>
    ''' Docks the form in the NORSALIX MDI parent, maximizes it and selects small spacing before the
    ''' title grid first reads the spacing boxes. It then fills all five grids. The lower lists load
    ''' from whatever their parent text boxes hold at this point.
    ''' </summary>
    Private Sub 系統組織架構設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.NORSALIX
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        小間距1_ch.Checked = True
        中間距1_ch.Checked = False
        大間距1_ch.Checked = False
        Set_職稱清單()
        Set_部門清單()
        Set_課別清單()
        Set_組別清單()
        Set_處別清單()
        職稱_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6)
        部門_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6)
        處別_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6)
        課別_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6)
    End Sub
    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        MyModule1.虛擬桌面開啟()
    End Sub
    ''' <summary>
    ''' Any mouse movement resets the shared idle counter timeNow and restarts NORSALIX.Timer1.
    ''' Turning Enabled off and back on starts its interval again from zero. Key presses do the same
    ''' below.
    ''' </summary>
    Private Sub 登入閒置控制_MouseMove(sender As Object, e As EventArgs) Handles MyBase.MouseMove
        timeNow = 0
        My.Forms.NORSALIX.Timer1.Enabled = False
        My.Forms.NORSALIX.Timer1.Enabled = True
    End Sub

    Private Sub 登入閒置控制_KeyPress(sender As Object, e As EventArgs) Handles MyBase.KeyPress
        timeNow = 0
        My.Forms.NORSALIX.Timer1.Enabled = False
        My.Forms.NORSALIX.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs after each row is painted, and the last row is skipped. When column 1 holds '02', a
    ''' 2-pixel blue line is drawn along the row's bottom edge. It runs from the end of the row
    ''' headers across the visible column width minus the horizontal scroll offset, so it follows
    ''' scrolling. For any other row, every row is recolored by its 級別 value: 01 yellow, 02 green,
    ''' 03 pink, 04 and 05 blue. Other values keep their earlier color.
    ''' </summary>
    Private Sub 職稱_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 職稱_dgv.RowPostPaint
        Using pen As Pen = New Pen(Color.Blue, 2)
            If e.RowIndex = 職稱_dgv.Rows.Count - 1 Then
                Exit Sub
            End If
            If 職稱_dgv(1, e.RowIndex).Value.ToString = "02" Then
                Dim x1 As Integer = IIf(職稱_dgv.RowHeadersVisible, 職稱_dgv.RowHeadersWidth, 0)
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim x2 As Integer = x1 + 職稱_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 職稱_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(pen, x1, y, x2, y)
            Else
                For x = 0 To 職稱_dgv.Rows.Count - 1
                    If 職稱_dgv.Rows(x).Cells("級別").Value.ToString = "01" Then
                        職稱_dgv.Rows(x).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    ElseIf 職稱_dgv.Rows(x).Cells("級別").Value.ToString = "02" Then
                        職稱_dgv.Rows(x).DefaultCellStyle.BackColor = Color.LightGreen
                    ElseIf 職稱_dgv.Rows(x).Cells("級別").Value.ToString = "03" Then
                        職稱_dgv.Rows(x).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 職稱_dgv.Rows(x).Cells("級別").Value.ToString = "04" Then
                        職稱_dgv.Rows(x).DefaultCellStyle.BackColor = Color.LightBlue
                    ElseIf 職稱_dgv.Rows(x).Cells("級別").Value.ToString = "05" Then
                        職稱_dgv.Rows(x).DefaultCellStyle.BackColor = Color.LightBlue
                    End If
                Next
            End If
        End Using
    End Sub
    ''' <summary>
    ''' With 組織指定_ch ticked, double-clicking one of columns 0–3 copies the matching organization box
    ''' into the row numbered in 選擇項次_tb. The CellClick that precedes the double click has already
    ''' set 選擇項次_tb to this row. An empty box leaves the cell as it is, and Val turns an empty
    ''' 選擇項次_tb into row 0.
    ''' </summary>
    Private Sub 職稱_dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles 職稱_dgv.CellDoubleClick
        If e.RowIndex = -1 Then Exit Sub
        DGV位置4.Value = e.RowIndex
        If 組織指定_ch.Checked = True Then
            If e.ColumnIndex = 0 Then
                If 部門_tb.Text <> "" Then 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(0).Value = 部門_tb.Text
            End If
            If e.ColumnIndex = 1 Then
                If 處別_tb.Text <> "" Then 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(1).Value = 處別_tb.Text
            End If
            If e.ColumnIndex = 2 Then
                If 課別_tb.Text <> "" Then 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(2).Value = 課別_tb.Text
            End If
            If e.ColumnIndex = 3 Then
                If 組別_tb.Text <> "" Then 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(3).Value = 組別_tb.Text
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads the row's title and level into the edit fields. It also stores the row index as text
    ''' in 選擇項次_tb, which the 組織指定 handlers read back with Val.
    ''' </summary>
    Private Sub 職稱_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 職稱_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        DGV位置4.Value = e.RowIndex
        職稱_tb.Text = 職稱_dgv.Item(4, e.RowIndex).Value.ToString
        級別_cb.Text = 職稱_dgv.Item(5, e.RowIndex).Value.ToString
        選擇項次_tb.Text = e.RowIndex
    End Sub
    ''' <summary>
    ''' Selects the department and refills the 處別 grid from it. With 組織指定_ch ticked, it also writes
    ''' the department code into column 0 of the selected title row. The 處別, 課別 and 組別 grids below
    ''' fill columns 1, 2 and 3 the same way.
    ''' </summary>
    Private Sub 部門_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 部門_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        DGV位置1.Value = e.RowIndex
        部門_tb.Text = 部門_dgv.Item(0, e.RowIndex).Value.ToString
        Set_處別清單()
        If 組織指定_ch.Checked = True Then
            職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(0).Value = 部門_dgv.Item(0, e.RowIndex).Value.ToString
        End If
    End Sub
    ''' <summary>
    ''' Refilling 課別 here also means the 組別 grid is only refreshed once a 課別 row is clicked.
    ''' </summary>
    Private Sub 處別_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 處別_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        DGV位置2.Value = e.RowIndex
        處別_tb.Text = 處別_dgv.Item(0, e.RowIndex).Value.ToString
        Set_課別清單()
        If 組織指定_ch.Checked = True Then
            職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(1).Value = 處別_dgv.Item(0, e.RowIndex).Value.ToString
        End If
    End Sub
    Private Sub 課別_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 課別_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        DGV位置3.Value = e.RowIndex
        課別_tb.Text = 課別_dgv.Item(0, e.RowIndex).Value.ToString
        Set_組別清單()
        If 組織指定_ch.Checked = True Then
            職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(2).Value = 課別_dgv.Item(0, e.RowIndex).Value.ToString
        End If
    End Sub
    Private Sub 組別_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 組別_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        DGV位置5.Value = e.RowIndex
        組別_tb.Text = 組別_dgv.Item(0, e.RowIndex).Value.ToString
        If 組織指定_ch.Checked = True Then
            職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(3).Value = 組別_dgv.Item(0, e.RowIndex).Value.ToString
        End If
    End Sub
    ''' <summary>
    ''' Executes the prepared insert, reports success, then closes both the connection and the
    ''' reader left by CmdSet_For_dr.
    ''' </summary>
    Private Sub SET_新增按鈕程式共用2()
        CmdSet_For_dr()
        MsgBox("新增完成!!")
        conn.Close()
        dr.Close()
    End Sub
    ''' <summary>
    ''' Executes the prepared update and closes the connection. Callers show a single message after
    ''' the last of several updates.
    ''' </summary>
    Private Sub SET_修改按鈕程式共用1()
        CmdSet_For_dr()
        conn.Close()
    End Sub
    Private Sub SET_刪除按鈕程式共用1()
        Dim mgbr As DialogResult

        mgbr = MessageBox.Show("確定要刪除該筆資料??", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mgbr = vbYes Then
            ConnOpen()
            參數("@PA1", PA1)
            CmdSet_For_dr()
            MsgBox("刪除完成!!")
        End If
        conn.Close()
        式共用1()
    End Sub
    ''' <summary>
    ''' Reloads the four organization grids but not the title grid, and clears PA and PA1 so the
    ''' next button starts with no leftover values.
    ''' </summary>
    Private Sub 式共用1()
        Set_部門清單()
        Set_課別清單()
        Set_組別清單()
        Set_處別清單()
        PA = ""
        PA1 = ""
    End Sub

    ''' <summary>
    ''' Closes the connection and reader left by a duplicate check or an insert, then opens a new
    ''' connection. The next command therefore starts with no reader still open.
    ''' </summary>
    Private Sub 式共用2()
        conn.Close()
        dr.Close()
        ConnOpen()
    End Sub
    Private Sub 式共用3()
        ConnOpen()
    End Sub
    ''' <summary>
    ''' Adds a title only when the duplicate query returns no row; dr.Read being true means a match
    ''' exists. Otherwise two inserts run, each on a fresh connection from 式共用2: first the title
    ''' list, then the system permission default table.
    ''' </summary>
    Private Sub 職稱新增_bt_Click(sender As Object, e As EventArgs) Handles 職稱新增_bt.Click
        If 職稱_tb.Text = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            式共用3()
            SQL資料庫系統管理.SQL_職稱重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then
                MsgBox("資料重複，請從新輸入或檢查!!")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL資料庫系統管理.SQL_公司職稱清單_新增()
                CmdSet_For_dr()
                式共用2()
                SQL資料庫系統管理.SQL_系統權限預設表_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub

    ''' <summary>
    ''' Prompts for the new title, prefilled with the current one. InputBox returns an empty string
    ''' both for an empty entry and for Cancel, so either one aborts. PA holds the entry while four
    ''' updates run, each on its own connection: title list, permission default table,
    ''' cross-department permission table and user permission table.
    ''' </summary>
    Private Sub 職稱修改_bt_Click(sender As Object, e As EventArgs) Handles 職稱修改_bt.Click
        If 職稱_tb.Text = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            PA = InputBox("請輸入要修改的內容!!", "資料修改", 職稱_tb.Text)
            If PA = "" Then
                MsgBox("沒有輸入修改內容!!")
            Else
                式共用3()
                SQL資料庫系統管理.SQL_公司職稱清單_修改()
                CmdSet_For_dr()
                conn.Close()
                式共用3()
                SQL資料庫系統管理.SQL_系統權限預設表_修改()
                CmdSet_For_dr()
                conn.Close()
                式共用3()
                SQL資料庫系統管理.SQL_系統跨部門權限表_修改()
                CmdSet_For_dr()
                conn.Close()
                式共用3()
                SQL資料庫系統管理.SQL_使用者權限管理表_修改()
                SET_修改按鈕程式共用1()
                MsgBox("修改完成!!")
            End If
        End If
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    ''' <summary>
    ''' Updates the level in the title list and then in the user permission table, with no prompt.
    ''' The grid is reloaded whether or not anything ran.
    ''' </summary>
    Private Sub 級別修改_bt_Click(sender As Object, e As EventArgs) Handles 級別修改_bt.Click
        If 職稱_tb.Text = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            式共用3()
            SQL資料庫系統管理.SQL_公司職稱清單_修改級別()
            CmdSet_For_dr()
            conn.Close()
            式共用3()
            SQL資料庫系統管理.SQL_使用者權限管理表_修改級別()
            SET_修改按鈕程式共用1()
            MsgBox("修改完成!!")
        End If
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    ''' <summary>
    ''' After confirmation, runs three deletes in order: title list, permission default table, then
    ''' user permission table, closing conn after each one. Both the organization and title grids
    ''' are reloaded either way.
    ''' </summary>
    Private Sub 職稱刪除_bt_Click(sender As Object, e As EventArgs) Handles 職稱刪除_bt.Click
        Dim mgbr As DialogResult

        mgbr = MessageBox.Show("確定要刪除該筆資料??", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mgbr = vbYes Then
            SQL資料庫系統管理.SQL_公司職稱清單_刪除()
            conn.Close()
            SQL資料庫系統管理.SQL_系統權限預設表_刪除()
            conn.Close()
            SQL資料庫系統管理.SQL_使用者權限管理表_刪除()
            conn.Close()
            MsgBox("刪除完成!!")
        End If
        conn.Close()
        式共用1()
        Set_職稱清單()
    End Sub
    ''' <summary>
    ''' Saves every title row, but only while 組織指定_ch is ticked. Each row's six cells go into
    ''' PA1–PA6, and SQL_公司職稱清單_存檔 runs once per row, so 3 rows mean 3 calls. 資料數 is set to the row
    ''' count and MyMod.進度條 is called for each row. Afterwards the progress bar and 最終數 reset and
    ''' the box is cleared, so further clicks stop writing codes into the title grid.
    ''' </summary>
    Private Sub 批量存檔_bt_Click(sender As Object, e As EventArgs) Handles 批量存檔_bt.Click
        If 組織指定_ch.Checked = True Then
            For x = 0 To 職稱_dgv.Rows.Count - 1

                資料數 = 職稱_dgv.Rows.Count
                MyMod.進度條()

                PA1 = 職稱_dgv.Rows(x).Cells(0).Value.ToString
                PA2 = 職稱_dgv.Rows(x).Cells(1).Value.ToString
                PA3 = 職稱_dgv.Rows(x).Cells(2).Value.ToString
                PA4 = 職稱_dgv.Rows(x).Cells(3).Value.ToString
                PA5 = 職稱_dgv.Rows(x).Cells(4).Value.ToString
                PA6 = 職稱_dgv.Rows(x).Cells(5).Value.ToString

                SQL資料庫系統管理.SQL_公司職稱清單_存檔()
                conn.Close()
            Next
            My.Forms.NORSALIX.ToolStripProgressBar1.Value = 0
            最終數 = 0
            組織指定_ch.Checked = False
            MsgBox("修改完成!!")
        Else
            MsgBox("組織指定必須打勾，才能使用批量存檔!!")
        End If

    End Sub
    ''' <summary>
    ''' Same duplicate-check-then-insert flow as titles, for the department code in PA1, with a
    ''' single insert. 課別, 組別 and 處別 repeat it with their own boxes and queries.
    ''' </summary>
    Private Sub 部門新增_bt_Click(sender As Object, e As EventArgs) Handles 部門新增_bt.Click
        PA1 = 部門_tb.Text
        If PA1 = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            式共用3()
            SQL資料庫系統管理.SQL_部門重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then

                MsgBox("資料重複，請從新輸入或檢查!!")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL資料庫系統管理.SQL_公司部門清單_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
        PA1 = ""
    End Sub

    ''' <summary>
    ''' Renames a department: PA1 holds the current text and PA the replacement. Three updates then
    ''' run, each on a newly opened connection: department list, title list and user permission
    ''' table. Both the organization and title grids are reloaded afterwards.
    ''' </summary>
    Private Sub 部門修改_bt_Click(sender As Object, e As EventArgs) Handles 部門修改_bt.Click
        PA1 = 部門_tb.Text
        If PA1 = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            PA = InputBox("請輸入要修改的內容!!", "資料修改", 部門_tb.Text)
            If PA = "" Then
                MsgBox("沒有輸入修改內容!!")
            Else
                式共用3()
                SQL資料庫系統管理.SQL_公司部門清單_修改部門()
                SET_修改按鈕程式共用1()

                式共用3()
                SQL資料庫系統管理.SQL_公司職稱清單_修改部門()
                SET_修改按鈕程式共用1()

                式共用3()
                SQL資料庫系統管理.SQL_使用者權限管理表_修改部門()
                SET_修改按鈕程式共用1()

                MsgBox("修改完成!!")
            End If
        End If
        式共用1()
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    ''' <summary>
    ''' The delete statement is prepared here, but it executes only if the user confirms in
    ''' SET_刪除按鈕程式共用1.
    ''' </summary>
    Private Sub 部門刪除_bt_Click(sender As Object, e As EventArgs) Handles 部門刪除_bt.Click

        PA1 = 部門_tb.Text
        SQL資料庫系統管理.SQL_公司部門清單_刪除()
        SET_刪除按鈕程式共用1()
        PA1 = ""
    End Sub

    Private Sub 課別新增_bt_Click(sender As Object, e As EventArgs) Handles 課別新增_bt.Click
        PA1 = 課別_tb.Text
        If PA1 = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            式共用3()
            SQL資料庫系統管理.SQL_課別重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then
                MsgBox("資料重複，請從新輸入或檢查!!")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL資料庫系統管理.SQL_公司課別清單_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
        PA1 = ""
    End Sub

    ''' <summary>
    ''' Same three-table rename for the 課別 code, covering the 課別 list, the title list and the user
    ''' permission table.
    ''' </summary>
    Private Sub 課別修改_bt_Click(sender As Object, e As EventArgs) Handles 課別修改_bt.Click
        PA1 = 課別_tb.Text
        If PA1 = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            PA = InputBox("請輸入要修改的內容!!", "資料修改", 課別_tb.Text)
            If PA = "" Then
                MsgBox("沒有輸入修改內容!!")
            Else
                式共用3()
                SQL資料庫系統管理.SQL_公司課別清單_修改課別()
                SET_修改按鈕程式共用1()


                式共用3()
                SQL資料庫系統管理.SQL_公司職稱清單_修改課別()
                SET_修改按鈕程式共用1()

                式共用3()
                SQL資料庫系統管理.SQL_使用者權限管理表_修改課別()
                SET_修改按鈕程式共用1()

                MsgBox("修改完成!!")
            End If
        End If
        式共用1()
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    Private Sub 課別刪除_bt_Click(sender As Object, e As EventArgs) Handles 課別刪除_bt.Click
        PA1 = 課別_tb.Text
        SQL資料庫系統管理.SQL_公司課別清單_刪除()
        SET_刪除按鈕程式共用1()
        PA1 = ""
    End Sub

    Private Sub 組別新增_bt_Click(sender As Object, e As EventArgs) Handles 組別新增_bt.Click
        PA1 = 組別_tb.Text
        If PA1 = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            式共用3()
            SQL資料庫系統管理.SQL_組別重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then
                MsgBox("資料重複，請從新輸入或檢查!!")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL資料庫系統管理.SQL_公司組別清單_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
        PA1 = ""
    End Sub
    ''' <summary>
    ''' Same rename for 組別. The empty check reads 組別_tb directly, which holds the same value as PA1.
    ''' </summary>
    Private Sub 組別修改_bt_Click(sender As Object, e As EventArgs) Handles 組別修改_bt.Click
        PA1 = 組別_tb.Text
        If 組別_tb.Text = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            PA = InputBox("請輸入要修改的內容!!", "資料修改", 組別_tb.Text)
            If PA = "" Then
                MsgBox("沒有輸入修改內容!!")
            Else
                式共用3()
                SQL資料庫系統管理.SQL_公司組別清單_修改組別()
                SET_修改按鈕程式共用1()

                式共用3()
                SQL資料庫系統管理.SQL_公司職稱清單_修改組別()
                SET_修改按鈕程式共用1()


                式共用3()
                SQL資料庫系統管理.SQL_使用者權限管理表_修改組別()
                SET_修改按鈕程式共用1()

                MsgBox("修改完成!!")
            End If
        End If
        式共用1()
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    Private Sub 組別刪除_bt_Click(sender As Object, e As EventArgs) Handles 組別刪除_bt.Click
        PA1 = 組別_tb.Text
        SQL資料庫系統管理.SQL_公司組別清單_刪除()
        SET_刪除按鈕程式共用1()
        PA1 = ""
    End Sub


    Private Sub 處別新增_bt_Click(sender As Object, e As EventArgs) Handles 處別新增_bt.Click
        PA1 = 處別_tb.Text
        If PA1 = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            式共用3()
            SQL資料庫系統管理.SQL_處級重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then
                MsgBox("資料重複，請從新輸入或檢查!!")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL資料庫系統管理.SQL_公司處級清單_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
        PA1 = ""
    End Sub

    ''' <summary>
    ''' Same rename for 處別, whose SQL_ calls use the 處級 names.
    ''' </summary>
    Private Sub 處別修改_bt_Click(sender As Object, e As EventArgs) Handles 處別修改_bt.Click
        PA1 = 處別_tb.Text
        If PA1 = "" Then
            MsgBox("輸入資料有誤!!")
        Else
            PA = InputBox("請輸入要修改的內容!!", "資料修改", 處別_tb.Text)
            If PA = "" Then
                MsgBox("沒有輸入修改內容!!")
            Else
                式共用3()
                SQL資料庫系統管理.SQL_公司處級清單_修改處級()
                SET_修改按鈕程式共用1()

                式共用3()
                SQL資料庫系統管理.SQL_公司職稱清單_修改處級()
                SET_修改按鈕程式共用1()

                式共用3()
                SQL資料庫系統管理.SQL_使用者權限管理表_修改處級()
                SET_修改按鈕程式共用1()

                MsgBox("修改完成!!")
            End If
        End If
        式共用1()
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    Private Sub 處別刪除_bt_Click(sender As Object, e As EventArgs) Handles 處別刪除_bt.Click
        PA1 = 處別_tb.Text
        SQL資料庫系統管理.SQL_公司處級清單_刪除()
        SET_刪除按鈕程式共用1()
        PA1 = ""
    End Sub
    ''' <summary>
    ''' The three spacing boxes act as one exclusive choice. The title grid is rebuilt because
    ''' RowTemplate.Height only affects rows created after it is set.
    ''' </summary>
    Private Sub 小間距1_ch_Click(sender As Object, e As EventArgs) Handles 小間距1_ch.Click
        小間距1_ch.Checked = True
        中間距1_ch.Checked = False
        大間距1_ch.Checked = False
        Set_職稱清單()
    End Sub
    Private Sub 中間距1_ch_Click(sender As Object, e As EventArgs) Handles 中間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = True
        大間距1_ch.Checked = False
        Set_職稱清單()
    End Sub
    Private Sub 大間距1_ch_Click(sender As Object, e As EventArgs) Handles 大間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = False
        大間距1_ch.Checked = True
        Set_職稱清單()
    End Sub
End Class
