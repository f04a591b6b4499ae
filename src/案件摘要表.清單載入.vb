' Fills the case summary form's four grids from the database. Two timer handlers each run once:
' they load an attachment grid, number its rows as attachments and, when rows exist, put the first
' row's key in a label and load its picture list. Two list methods fill the client and case grids
' using the keyword and category text. Each routine relies on state shared with the class (da,
' conn, PA40, PA41, DGVX) and on the SQL helper calls running before da.Fill and conn.Close
' running after.
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    Private Sub 計算分流1_Tick(sender As Object, e As EventArgs) Handles 計算分流1.Tick
        計算分流1.Enabled = False

        Dim ds As DataSet = New DataSet()
        案件附件_dgv.DataSource = Nothing
        ds.Clear()
        案件附件_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        案件附件_dgv.ColumnHeadersHeight = 25
        案件附件_dgv.AllowUserToAddRows = False
        案件附件_dgv.RowTemplate.Height = 25
        '連線資料庫
        Call SQL_連線字串.SQL_連線字串_圖片資料庫()
        Call SQL_案件管理系統.SQL_案件摘要附件()
        ' Fill runs whatever command da holds after the two helper calls above, so those calls
        ' must come first.
        da.Fill(ds)
        案件附件_dgv.DataSource = ds.Tables(0)

        conn.Close()
        案件附件_dgv.Columns(0).Visible = False
        案件附件_dgv.Columns(1).ReadOnly = True
        案件附件_dgv.Columns(2).Visible = False
        案件附件_dgv.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)

        ' Overwrites column 1's displayed text with a running label, so three rows show 附件-1,
        ' 附件-2, 附件-3; ReadOnly only stops the user, not this code.
        For i = 0 To 案件附件_dgv.Rows.Count - 1
            案件附件_dgv.Rows(i).Cells(1).Value = "附件-" & (i + 1)
        Next

        If Me.案件附件_dgv.Rows.Count > 0 Then
            ' DGVX is reset and the first row's hidden column-0 key is written to the label before
            ' 圖片清單讀取 runs.
            DGVX = 0
            附件編碼1_lb.Text = Me.案件附件_dgv.Rows(0).Cells(0).Value.ToString
            Call 圖片清單讀取()
        End If

    End Sub
    Private Sub 計算分流2_Tick(sender As Object, e As EventArgs) Handles 計算分流2.Tick
        計算分流2.Enabled = False


        Dim ds As DataSet = New DataSet()
        附件_dgv.DataSource = Nothing
        ds.Clear()
        附件_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        附件_dgv.ColumnHeadersHeight = 25
        附件_dgv.AllowUserToAddRows = False
        附件_dgv.RowTemplate.Height = 25
        '連線資料庫
        Call SQL_連線字串.SQL_連線字串_圖片資料庫()
        Call SQL_案件管理系統.SQL_案件承租附件()
        da.Fill(ds)
        附件_dgv.DataSource = ds.Tables(0)
        conn.Close()
        附件_dgv.Columns(0).Visible = False
        附件_dgv.Columns(1).ReadOnly = True

        For i = 0 To 附件_dgv.Rows.Count - 1
            附件_dgv.Rows(i).Cells(1).Value = "附件-" & (i + 1)
        Next

        If Me.附件_dgv.Rows.Count > 0 Then
            DGVX = 0
            附件編碼_lb.Text = Me.附件_dgv.Rows(0).Cells(0).Value.ToString
            Call 圖片清單讀取1()
        End If


    End Sub


    Private Sub Set_客戶清單()

        Dim ds As DataSet = New DataSet()
        清單2_dgv.DataSource = Nothing
        ds.Clear()
        清單2_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單2_dgv.ColumnHeadersHeight = 25
        清單2_dgv.AllowUserToAddRows = False
        清單2_dgv.RowTemplate.Height = 35
        ' The keyword and category reach the query only through PA40 and PA41, so they must be set
        ' before the SQL helper call.
        PA40 = 關鍵字1_tb.Text
        PA41 = 分類2_cb.Text
        Call SQL_客戶系統管理.SQL_客戶資料表讀取("%", "%")
        da.Fill(ds)
        清單2_dgv.DataSource = ds.Tables(0)


        conn.Close()
        清單2_dgv.Columns(0).Visible = False
        清單2_dgv.Columns(1).ReadOnly = True
        ' Fixed bounds: the table needs at least 25 columns, or Columns(24) throws.
        For i = 2 To 24
            清單2_dgv.Columns(i).Visible = False
        Next

    End Sub
    Private Sub Set_案件清單()

        Dim ds As DataSet = New DataSet()
        清單1_dgv.DataSource = Nothing
        ds.Clear()
        清單1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單1_dgv.ColumnHeadersHeight = 25
        清單1_dgv.AllowUserToAddRows = False
        清單1_dgv.RowTemplate.Height = 35
        PA40 = 關鍵字_tb.Text
        PA41 = 分類1_cb.Text
        Call SQL_案件管理系統.SQL_案件摘要讀取()
        da.Fill(ds)
        清單1_dgv.DataSource = ds.Tables(0)

        conn.Close()
        清單1_dgv.Columns(0).Visible = False
        清單1_dgv.Columns(1).ReadOnly = True
        ' The bound follows the column count, so only columns 0 and 1 can stay visible, however
        ' wide the table.
        For i = 2 To Me.清單1_dgv.Columns.Count - 1
            清單1_dgv.Columns(i).Visible = False
        Next

    End Sub

End Class
