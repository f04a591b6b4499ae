' Drives a case-summary screen. Clicking a row in 清單1_dgv copies that case into the editors,
' clears the per-item fields, reloads the land, block, lease and solar grids for the case's serial
' number, and shows the first row of each. The loaders share the data objects da, dr and conn:
' each one reads da or dr right after its SQL_ call has run and then closes conn, so these queries
' must run one after another, never overlapping. Clicking a land row first saves pending edits to
' the matching land record by clicking 確認新增_bt, and only then loads the new row. Mouse and key
' activity on the form restarts the parent's idle timer, and closing the form with an empty
' address runs SQL_案件摘要刪除.
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the lease grid for the case in 流水號_tb. The fill relies on the preceding SQL_案件承租讀取
    ''' call having set up da for that serial number. The table must have at least 25 columns,
    ''' because indexes 23 and 24 are addressed directly.
    ''' </summary>
    Private Sub Set_承租清單()
        Dim ds10 As New DataSet

        '清除舊資料列
        承租_dgv.DataSource = Nothing
        ds10.Clear()

        '清除欄位設定
        承租_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        承租_dgv.ColumnHeadersHeight = 25

        ''不要新增最後一行空白列
        承租_dgv.AllowUserToAddRows = False

        '顯示欄位高度
        承租_dgv.RowTemplate.Height = 35

        ''SQL查詢

        SQL_案件管理系統.SQL_案件承租讀取(流水號_tb.Text)

        '填入資料
        da.Fill(ds10)
        承租_dgv.DataSource = (ds10.Tables(0))
        ' The table is already bound at this point, so the connection is closed before the column
        ' and row loops, which touch only the grid.
        conn.Close()

        '設定欄位顯示
        For i As Integer = 0 To 22
            承租_dgv.Columns(i).Visible = False
        Next

        承租_dgv.Columns(23).ReadOnly = True
        承租_dgv.Columns(24).Visible = False
        承租_dgv.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)

        ' This runs after binding, so every edit goes into the bound DataTable. A NULL 免稅 becomes
        ' False so that the cell holds a real Boolean. 承租 is rebuilt on each load as 建坪編號 & "-" &
        ' 客戶名稱, so 建坪編號 "B2" with 客戶名稱 "X" becomes "B2-X".
        For i As Integer = 0 To 承租_dgv.Rows.Count - 1

            '免稅資料庫存NULL 修改為預設值 False
            If IsDBNull(承租_dgv.Rows(i).Cells("免稅").Value) Then
                承租_dgv.Rows(i).Cells("免稅").Value = False
            End If

            承租_dgv.Rows(i).Cells("承租").Value =
                承租_dgv.Rows(i).Cells("建坪編號").Value.ToString + "-" + 承租_dgv.Rows(i).Cells("客戶名稱").Value.ToString

        Next


    End Sub

    ''' <summary>
    ''' Reloads the solar grid through da, which SQL_案件太陽讀取 is relied on to prepare. Column 1 is the
    ''' only column left visible, so the table needs at least two columns.
    ''' </summary>
    Private Sub Set_太陽清單()
        Dim ds11 As New DataSet

        '清除舊資料列
        太陽_dgv.DataSource = Nothing
        ds11.Clear()

        '清除欄位設定
        太陽_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        太陽_dgv.ColumnHeadersHeight = 25

        ''不要新增最後一行空白列
        太陽_dgv.AllowUserToAddRows = False

        '顯示欄位高度
        太陽_dgv.RowTemplate.Height = 25

        ''SQL查詢

        SQL_案件管理系統.SQL_案件太陽讀取(流水號_tb.Text)

        '填入資料
        da.Fill(ds11)
        太陽_dgv.DataSource = (ds11.Tables(0))
        ' The connection is closed as soon as the fill is done. The column and row loops below
        ' work only on the grid.
        conn.Close()

        '設定欄位顯示
        For i As Integer = 0 To 太陽_dgv.Columns.Count - 1
            太陽_dgv.Columns(i).Visible = False
        Next

        '指定顯示欄位
        太陽_dgv.Columns(1).Visible = True
        太陽_dgv.Columns(1).ReadOnly = True
        太陽_dgv.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)


        ' Column 1 is overwritten with a label built from the row's position. Row 0 shows "檔案-1"
        ' and row 4 shows "檔案-5", so the label shows the order of the rows, not any value from the
        ' database.
        For i As Integer = 0 To 太陽_dgv.Rows.Count - 1
            太陽_dgv.Rows(i).Cells(1).Value = "檔案-" & i + 1
        Next


    End Sub

    ''' <summary>
    ''' Each MouseEnter handler in this group sets the tooltip again every time the pointer enters
    ''' its button. A repeated call only replaces the same text.
    ''' </summary>
    Private Sub 新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增_bt.MouseEnter
        '建立案件摘要表
        ToolTip1.SetToolTip(新增_bt, "新建案件摘要表")

    End Sub

    Private Sub 確認新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 確認新增_bt.MouseEnter
        '案件摘要表存檔
        ToolTip1.SetToolTip(確認新增_bt, "案件摘要表資料存檔")

    End Sub

    Private Sub 列印_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印_bt.MouseEnter
        '列印案件摘要表
        ToolTip1.SetToolTip(列印_bt, "列印案件摘要表")

    End Sub

    Private Sub 刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除_bt.MouseEnter
        '刪除案件摘要表
        ToolTip1.SetToolTip(刪除_bt, "刪除案件摘要表")

    End Sub

    Private Sub 土地新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 土地新增_bt.MouseEnter
        '新增土地
        ToolTip1.SetToolTip(土地新增_bt, "新增土地資料")

    End Sub

    Private Sub 土地刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 土地刪除_bt.MouseEnter
        '刪除土地
        ToolTip1.SetToolTip(土地刪除_bt, "刪除土地資料")

    End Sub
    Private Sub 區塊新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 區塊新增_bt.MouseEnter
        '新增區塊
        ToolTip1.SetToolTip(區塊新增_bt, "新增區塊資料")

    End Sub

    Private Sub 區塊刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 區塊刪除_bt.MouseEnter
        '刪除區塊
        ToolTip1.SetToolTip(區塊刪除_bt, "刪除區塊資料")

    End Sub

    Private Sub 讀取資料夾路徑1_bt_MouseEnter(sender As Object, e As EventArgs) Handles 讀取資料夾路徑1_bt.MouseEnter
        '插入圖片 案件
        ToolTip1.SetToolTip(讀取資料夾路徑1_bt, "圖片附件導入系統")

    End Sub

    Private Sub 刪除附件1_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除附件1_bt.MouseEnter
        '刪除附件 案件
        ToolTip1.SetToolTip(刪除附件1_bt, "刪除附件")

    End Sub

    Private Sub 讀取資料夾路徑_bt_MouseEnter(sender As Object, e As EventArgs) Handles 讀取資料夾路徑_bt.MouseEnter
        '插入圖片 建坪
        ToolTip1.SetToolTip(讀取資料夾路徑_bt, "圖片附件導入系統")

    End Sub

    Private Sub 刪除附件_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除附件_bt.MouseEnter
        '刪除附件 建坪
        ToolTip1.SetToolTip(刪除附件_bt, "刪除附件")

    End Sub

    Private Sub 承租新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 承租新增_bt.MouseEnter
        '新增承租人
        ToolTip1.SetToolTip(承租新增_bt, "新增承租人資料")

    End Sub

    Private Sub 承租存檔_bt_MouseEnter(sender As Object, e As EventArgs) Handles 承租存檔_bt.MouseEnter
        '承租人資料存檔
        ToolTip1.SetToolTip(承租存檔_bt, "修改後存檔")

    End Sub

    Private Sub 客戶資料表_bt_MouseEnter(sender As Object, e As EventArgs) Handles 客戶資料表_bt.MouseEnter
        '客戶資料表
        ToolTip1.SetToolTip(客戶資料表_bt, "讀取客戶資料")

    End Sub
    Private Sub 列印1_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印1_bt.MouseEnter
        '列印承租人資料
        ToolTip1.SetToolTip(列印1_bt, "列印承租人資料")

    End Sub

    Private Sub 承租刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 承租刪除_bt.MouseEnter
        '刪除承租人
        ToolTip1.SetToolTip(承租刪除_bt, "刪除承租人資料")

    End Sub

    Private Sub 案件摘要表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form opens as an MDI child of NORSALIX and is maximized inside it. AutoScroll lets
        ' the full layout be reached when the parent is smaller.
        Me.MdiParent = NORSALIX

        Me.WindowState = FormWindowState.Maximized

        Me.AutoScroll = True

        地址_tb.ReadOnly = True

        附件編碼1_lb.Text = ""

        視窗2_pl.Visible = False
        承租客_tb.BringToFront()
        承租區塊編號_lb.Text = ""

        PDF_lb.Text = ""
        Panel8.SendToBack()
        ' Mono makes a tab's controls only when the tab is first shown (a grid then binds anew and shows
        ' the columns its list hides; a date picker has no text till then): each tab is shown once now.
        For Each p As TabPage In TabControl1.TabPages : TabControl1.SelectedTab = p : Next
        ' The loop above leaves the last tab selected, so the first tab is selected again before
        ' the user sees the form.
        TabControl1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Fills the two category combo boxes before the case list is built. Each one starts with an
    ''' empty item so that "no category" can be picked. Each read loop relies on the SQL_ call just
    ''' before it leaving a reader open in dr, and conn is closed before the next query runs.
    ''' </summary>
    Private Sub 案件摘要表_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '類別資料庫載入
        SQL_客戶系統管理.SQL_客戶類別()

        '載入 客戶類別 資料
        分類2_cb.Items.Clear()
        分類2_cb.Items.Add("")
        Do While dr.Read
            分類2_cb.Items.Add(dr("類別"))
        Loop

        '關閉 資料庫
        conn.Close()

        '使用用途類別資料庫載入
        SQL_案件管理系統.SQL_案件類別()

        '載入 使用用途類別 資料
        分類1_cb.Items.Clear()
        分類1_cb.Items.Add("")
        Do While dr.Read
            分類1_cb.Items.Add(dr("使用用途"))
        Loop

        '關閉 資料庫
        conn.Close()

        ' This runs after both combo boxes are filled, so the case list is built last.
        Set_案件清單()

    End Sub
    Private Sub 案件摘要表_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' In Visual Basic, comparing a String with Nothing is also True for "". A form closed with
        ' no address loaded, or with the address cleared, therefore runs the delete.
        If 地址_tb.Text = Nothing Then
            SQL_案件管理系統.SQL_案件摘要刪除()
        End If

        MyModule1.虛擬桌面開啟()

    End Sub
    ''' <summary>
    ''' Any mouse movement resets timeNow. Switching NORSALIX.Timer1 off and on again restarts its
    ''' interval from zero.
    ''' </summary>
    Private Sub 登入閒置控制_MouseMove(sender As Object, e As EventArgs) Handles Me.MouseMove
        timeNow = 0
        NORSALIX.Timer1.Enabled = False
        NORSALIX.Timer1.Enabled = True
    End Sub

    Private Sub 登入閒置控制_KeyPress(sender As Object, e As EventArgs) Handles Me.KeyPress
        timeNow = 0
        NORSALIX.Timer1.Enabled = False
        NORSALIX.Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Header clicks give a row index of -1 and are ignored. After that, every field of the
    ''' selected case is copied as text. Serial number, address and neighbouring address are copied
    ''' into several text boxes, one per tab.
    ''' </summary>
    Private Sub 清單1_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 清單1_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub

        '案件資料 流水
        流水號_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("單據編號").Value.ToString

        '案件資料 地址
        地址_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("地址/地號").Value.ToString
        地址2_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("地址/地號").Value.ToString
        地址1_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("地址/地號").Value.ToString
        地址3_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("地址/地號").Value.ToString

        '案件資料 所有權人
        所有權人_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("所有權人").Value.ToString

        '案件資料 聯絡人
        聯絡人_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("聯絡人").Value.ToString

        '案件資料 製錶
        製錶_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("製錶").Value.ToString

        '案件資料 鄰近地址
        鄰近地址_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("鄰近地址").Value.ToString
        鄰近地址1_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("鄰近地址").Value.ToString
        鄰近地址2_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("鄰近地址").Value.ToString
        鄰近地址3_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("鄰近地址").Value.ToString

        '案件資料 承租公司名
        承租公司名_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("承租公司名").Value.ToString

        '案件資料 使用分區
        使用分區_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("使用分區").Value.ToString

        '案件資料 建蔽容積率
        建蔽容積率_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("容積率").Value.ToString

        '案件資料 起造人
        起造人_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("起造人").Value.ToString

        '案件資料 郵遞區號
        郵遞區號_tb.Text = 清單1_dgv.Rows(e.RowIndex).Cells("郵遞區號").Value.ToString


        '案件資料 圖片庫
        圖片庫 = 清單1_dgv.Rows(e.RowIndex).Cells("圖片庫").Value.ToString

        '土地編號清空
        建坪編號_tb.Text = ""
        土地編號_tb.Text = ""
        承租編號_tb.Text = ""
        附件編碼1_lb.Text = ""
        承租區塊編號_lb.Text = ""
        附件編碼_lb.Text = ""
        承租狀態_cb.Text = ""
        區塊_cb.Text = ""
        承租客_tb.Text = ""
        客戶流水_tb.Text = ""
        聯絡人1_tb.Text = ""
        電話1_tb.Text = ""
        聯絡人2_tb.Text = ""
        電話2_tb.Text = ""
        聯絡人3_tb.Text = ""
        電話3_tb.Text = ""
        開發窗口_tb.Text = ""
        店長_tb.Text = ""
        租期開始1_dtp.CustomFormat = " "
        租期結束1_dtp.CustomFormat = " "
        免租開始1_dtp.CustomFormat = " "
        免租結束1_dtp.CustomFormat = " "
        租金_nud.Value = 0
        案件租期_nup.Value = 0
        押金_nud.Value = 0
        備註1_tb.Text = ""
        附件_dgv.DataSource = Nothing
        附件_pb.Image = Nothing
        附件1_pb.Image = Nothing


        '設置土地清單
        Set_土地清單()

        '設置區塊清單
        Set_區塊清單()
        計算分流1.Enabled = True

        '設置承租清單
        Set_承租清單()

        '設置太陽清單
        Set_太陽清單()

        '設置土地資訊
        If 土地_dgv.Rows.Count > 0 Then
            土地_dgv點擊(0)
        Else
            '清空資料
            用途_cb.Text = ""
            備註_tb.Text = ""
            土地租期_nud.Value = 0
            租期開始_dtp.CustomFormat = " "
            租期結束_dtp.CustomFormat = " "
            土地租金_nud.Value = 0
            月坪租金_nud.Value = 0
            保證月_nud.Value = 0
            保證金_nud.Value = 0
            免租_nud.Value = 0
            地主_tb.Text = ""
            免租開始_dtp.CustomFormat = " "
            免租結束_dtp.CustomFormat = " "
            執照_dtp.CustomFormat = " "
            建照_dtp.CustomFormat = " "

        End If


        '設置太陽資訊
        If 太陽_dgv.Rows.Count > 0 Then
            太陽_dgv點擊(0)
        Else
            '清空資料

            太_出租_tb.Text = ""
            太_承租_tb.Text = ""
            ' This branch runs only when the case has no solar rows, so every solar field shown by
            ' 太陽_dgv點擊 is blanked here.
            KW數_tb.Text = ""
            太陽開始_dtp.CustomFormat = " "
            太陽結束_dtp.CustomFormat = " "
            太_租金比_tb.Text = ""
            太_出租_聯_tb.Text = ""
            太_承租_聯_tb.Text = ""
            饋線狀態_tb.Text = ""
            並聯起組_tb.Text = ""

        End If

        '設置建坪資訊
        If 區塊_dgv.Rows.Count > 0 Then
            區塊_dgv點擊(0)
        Else
            '清空資料
            其他約定事項_tb.Text = ""
            面積土地_tb.Text = ""
            面積建物_tb.Text = ""
            高度_tb.Text = ""
            滴水高度_tb.Text = ""
            屋面方向_tb.Text = ""
            建照號碼_tb.Text = ""
            使用執照號碼_tb.Text = ""
            用途_cb.Text = ""
            門牌_tb.Text = ""
            建號_tb.Text = ""
            簽約日_dtp.CustomFormat = " "

        End If

        '設置承租資訊
        If 承租_dgv.Rows.Count > 0 Then
            承租_dgv點擊(0)
        Else
            '清空資料

        End If

    End Sub

    ''' <summary>
    ''' Header clicks are ignored. A data row is passed to 太陽_dgv點擊, which also fills the editors
    ''' for row 0 when a case is first selected.
    ''' </summary>
    Private Sub 太陽_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 太陽_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub

        '設置太陽輸出
        太陽_dgv點擊(e.RowIndex)

    End Sub

    ''' <summary>
    ''' Copies solar row DGVX into the editors, then splits 太陽_租期 into the start and end dates. For
    ''' "2020/01/01 - 2040/12/31", the first 10 characters give the start and the last 10 give the
    ''' end. "" or " - " blanks both pickers. If the first five characters are "  -  ", only the
    ''' start is blanked, and if the last five are "  -  ", only the end is blanked. The
    ''' 10-character slice is assigned to Value through implicit conversion, so it must be text that
    ''' converts to a date.
    ''' </summary>
    Private Sub 太陽_dgv點擊(DGVX As Integer)
        綠能編號_tb.Text = 太陽_dgv.Rows(DGVX).Cells("流水號").Value.ToString
        太_出租_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_出租方").Value.ToString
        太_承租_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_承租方").Value.ToString
        KW數_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_KW數").Value.ToString
        太_租金比_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_租金%").Value.ToString
        太_出租_聯_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_出租人").Value.ToString
        太_承租_聯_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_承租人").Value.ToString

        饋線狀態_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_饋線狀態").Value.ToString
        並聯起組_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_並聯起租").Value.ToString

        '租期選取
        If 太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString = "" Or 太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString = " - " Then
            太陽開始_dtp.CustomFormat = " "
        ElseIf Microsoft.VisualBasic.Left(太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString, 5) = "  -  " Then
            太陽開始_dtp.CustomFormat = " "
        Else
            太陽開始_dtp.CustomFormat = "yyyy/MM/dd"
            太陽開始_dtp.Value = Microsoft.VisualBasic.Left(太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString, 10)
        End If

        '租期選取
        If 太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString = "" Or 太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString = " - " Then
            太陽結束_dtp.CustomFormat = " "
        ElseIf Microsoft.VisualBasic.Right(太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString, 5) = "  -  " Then
            太陽結束_dtp.CustomFormat = " "
        Else
            太陽結束_dtp.CustomFormat = "yyyy/MM/dd"
            太陽結束_dtp.Value = Microsoft.VisualBasic.Right(太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString, 10)
        End If

    End Sub

    Private Sub 土地_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 土地_dgv.CellClick

        ' A click on the column header carries a row index of -1 and loads nothing.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        ' Before the new row is loaded, this loop looks for the land row whose 地主 matches the
        ' editor. Blank and "*" owners never match. A matching row's values are compared with the
        ' editors to find unsaved changes.
        For i As Integer = 0 To 土地_dgv.Rows.Count - 1


            ' Every row with the same owner is checked. The loop stops at the first one whose
            ' values differ and that gets saved.
            If 地主_tb.Text = 土地_dgv.Rows(i).Cells("地主").Value.ToString And 地主_tb.Text <> "" And 地主_tb.Text <> "*" Then


                ' The numeric cells are compared as CInt of their text, so they must hold integer
                ' text for the comparison to run.
                Dim 比對土地新增資料 As Boolean = False

                '比對 備註 土地租期 土地租金 每坪月租 保證月 保證金 免租興建期
                If (備註_tb.Text <> 土地_dgv.Rows(i).Cells("備註").Value.ToString Or
                    土地租期_nud.Value <> CInt(土地_dgv.Rows(i).Cells("土地租期").Value.ToString) Or
                    土地租金_nud.Value <> CInt(土地_dgv.Rows(i).Cells("土地月租").Value.ToString) Or
                    月坪租金_nud.Value <> CInt(土地_dgv.Rows(i).Cells("每坪月租").Value.ToString) Or
                    保證月_nud.Value <> CInt(土地_dgv.Rows(i).Cells("保證月").Value.ToString) Or
                    保證金_nud.Value <> CInt(土地_dgv.Rows(i).Cells("押金/保證金").Value.ToString) Or
                    免租_nud.Value <> CInt(土地_dgv.Rows(i).Cells("免租興建期").Value.ToString)) Or
                    未稅_ch.Checked <> 土地_dgv.Rows(i).Cells("免稅").Value Then

                    比對土地新增資料 = True

                End If

                '比對 取得使用執照日
                If 執照_dtp.CustomFormat <> " " Then
                    ' Date pickers in the blank state are not compared. A set date is compared as
                    ' "yyyy/MM/dd" text, for example "2021/03/05", with the stored text.
                    Dim 執照日 As String = Format(執照_dtp.Value, "yyyy/MM/dd")
                    If 執照日 <> 土地_dgv.Rows(i).Cells("取得使用執照日").Value.ToString Then
                        比對土地新增資料 = True
                    End If
                End If

                '比對 建照核准日
                If 建照_dtp.CustomFormat <> " " Then
                    Dim 建照日 As String = Format(建照_dtp.Value, "yyyy/MM/dd")
                    If 建照日 <> 土地_dgv.Rows(i).Cells("建照核准日").Value.ToString Then
                        比對土地新增資料 = True
                    End If
                End If


                ' Differences are saved only when the case has no 製錶 or was made by the user now
                ' logged in. Otherwise the edits are left unsaved, and the row load below replaces
                ' them.
                If 比對土地新增資料 = True Then

                    ' 土地編號_tb is pointed at the changed row before the save button is clicked, so
                    ' 確認新增_bt's handler sees that row's serial number. The loop then stops, so at
                    ' most one row is saved per click.
                    If 製錶_tb.Text = "" Or 製錶_tb.Text = gUserName Then
                        土地編號_tb.Text = 土地_dgv.Rows(i).Cells("流水號").Value.ToString
                        確認新增_bt.PerformClick()
                        Exit For
                    Else
                    End If

                End If

            End If
        Next

        土地_dgv點擊(e.RowIndex)

    End Sub

End Class
