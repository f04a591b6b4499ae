''' <summary>
''' Reassigns the 製表人 of customer records and of summary-table records, either one record at a time
''' through text boxes or in batches edited in a grid. Each list query fills two grids: an editable
''' grid and a comparison grid that is never edited. A batch save compares row i of one with row i
''' of the other, so both grids must keep the same row order. The fields 批改行數 and 批改行數2 carry the
''' row picked in batch mode from the list grid's click handler to the employee grid's click
''' handler. Each fill routine runs a SQL_客戶系統管理 query before reading from the shared da and closing
''' conn.
''' </summary>
Public Class 客戶資料轉移

    ''' <summary>
    ''' Row indexes picked in 客戶清單_dgv and 摘要表清單_dgv while batch mode is checked. The value -1 means
    ''' no row is picked, and then an employee click fills the new-employee text box instead of
    ''' writing into a grid row.
    ''' </summary>
    Dim 批改行數 As Integer = -1, 批改行數2 As Integer = -1


    ''' <summary>
    ''' Rebuilds the editable customer grid. Column 0 is hidden and columns 1 and 2 are read-only. A
    ''' reload throws away any edits that have not been saved.
    ''' </summary>
    Private Sub Set_客戶名稱清單()
        Dim ds As New DataSet
        客戶清單_dgv.DataSource = Nothing
        ds.Clear()
        客戶清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        客戶清單_dgv.ColumnHeadersHeight = 25 '欄位大小
        客戶清單_dgv.AllowUserToAddRows = False '關閉資料自動新增行
        客戶清單_dgv.RowTemplate.Height = 35 '資料行高
        ' The query call comes first because da.Fill reads the shared adapter right after it.
        SQL_客戶系統管理.SQL_客戶清單()
        da.Fill(ds)
        客戶清單_dgv.DataSource = ds.Tables(0)
        conn.Close()
        客戶清單_dgv.Columns(0).Visible = False
        客戶清單_dgv.Columns(1).ReadOnly = True
        客戶清單_dgv.Columns(2).ReadOnly = True
        客戶清單_dgv.Columns(2).FillWeight = 50
    End Sub

    ''' <summary>
    ''' Loads the same query again as the baseline for 批量修改存檔_bt_Click. Reload it every time the
    ''' editable grid is reloaded, or the row-by-row comparison pairs the wrong records.
    ''' </summary>
    Private Sub Set_客戶名稱比較清單()
        Dim ds As New DataSet
        客戶清單比較_dgv.DataSource = Nothing
        ds.Clear()
        客戶清單比較_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        客戶清單比較_dgv.ColumnHeadersHeight = 25 '欄位大小
        客戶清單比較_dgv.AllowUserToAddRows = False '關閉資料自動新增行
        客戶清單比較_dgv.RowTemplate.Height = 35 '資料行高
        SQL_客戶系統管理.SQL_客戶清單()
        da.Fill(ds)
        客戶清單比較_dgv.DataSource = ds.Tables(0)
        conn.Close()
        客戶清單比較_dgv.Columns(0).Visible = False
        客戶清單比較_dgv.Columns(1).ReadOnly = True
        客戶清單比較_dgv.Columns(2).ReadOnly = True
        客戶清單比較_dgv.Columns(2).FillWeight = 50
    End Sub
    ''' <summary>
    ''' Employee list for the customer side. A click reads the 姓名 column.
    ''' </summary>
    Private Sub Set_員工清單()
        Dim ds As New DataSet()
        員工名稱_dgv.DataSource = Nothing
        ds.Clear()
        員工名稱_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        員工名稱_dgv.ColumnHeadersHeight = 25 '欄位大小
        員工名稱_dgv.AllowUserToAddRows = False '關閉資料自動新增行
        員工名稱_dgv.RowTemplate.Height = 35 '資料行高
        SQL_客戶系統管理.SQL_員工清單()
        da.Fill(ds)
        員工名稱_dgv.DataSource = ds.Tables(0)
        conn.Close()
        員工名稱_dgv.Columns(0).ReadOnly = True
    End Sub

    ''' <summary>
    ''' Editable summary-table grid. Column 0 is hidden and columns 1 to 3 are read-only.
    ''' </summary>
    Private Sub Set_摘要表清單()
        Dim ds As New DataSet
        摘要表清單_dgv.DataSource = Nothing
        ds.Clear()
        摘要表清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        摘要表清單_dgv.ColumnHeadersHeight = 25 '欄位大小
        摘要表清單_dgv.AllowUserToAddRows = False '關閉資料自動新增行
        摘要表清單_dgv.RowTemplate.Height = 35 '資料行高
        SQL_客戶系統管理.SQL_摘要表清單()
        da.Fill(ds)
        摘要表清單_dgv.DataSource = ds.Tables(0)
        conn.Close()
        摘要表清單_dgv.Columns(0).Visible = False
        摘要表清單_dgv.Columns(1).ReadOnly = True
        摘要表清單_dgv.Columns(2).ReadOnly = True
        摘要表清單_dgv.Columns(3).ReadOnly = True
        摘要表清單_dgv.Columns(2).FillWeight = 50
        摘要表清單_dgv.Columns(3).FillWeight = 50
    End Sub

    ''' <summary>
    ''' Unedited baseline for 批量修改存檔2_bt_Click, loaded from the same query as 摘要表清單_dgv.
    ''' </summary>
    Private Sub Set_摘要表比較清單()
        Dim ds As New DataSet
        摘要表比較_dgv.DataSource = Nothing
        ds.Clear()
        摘要表比較_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        摘要表比較_dgv.ColumnHeadersHeight = 25 '欄位大小
        摘要表比較_dgv.AllowUserToAddRows = False '關閉資料自動新增行
        摘要表比較_dgv.RowTemplate.Height = 35 '資料行高
        SQL_客戶系統管理.SQL_摘要表清單()
        da.Fill(ds)
        摘要表比較_dgv.DataSource = ds.Tables(0)
        conn.Close()
        摘要表比較_dgv.Columns(0).Visible = False
        摘要表比較_dgv.Columns(1).ReadOnly = True
        摘要表比較_dgv.Columns(2).ReadOnly = True
        摘要表比較_dgv.Columns(3).ReadOnly = True
        摘要表比較_dgv.Columns(2).FillWeight = 50
        摘要表比較_dgv.Columns(3).FillWeight = 50
    End Sub

    ''' <summary>
    ''' Second employee list, from the same query, used for the summary-table side.
    ''' </summary>
    Private Sub Set_員工清單2()
        Dim ds As New DataSet()
        員工名稱2_dgv.DataSource = Nothing
        ds.Clear()
        員工名稱2_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        員工名稱2_dgv.ColumnHeadersHeight = 25 '欄位大小
        員工名稱2_dgv.AllowUserToAddRows = False '關閉資料自動新增行
        員工名稱2_dgv.RowTemplate.Height = 35 '資料行高
        SQL_客戶系統管理.SQL_員工清單()
        da.Fill(ds)
        員工名稱2_dgv.DataSource = ds.Tables(0)
        conn.Close()
        員工名稱2_dgv.Columns(0).ReadOnly = True
    End Sub

    ''' <summary>
    ''' Each list grid and its comparison grid are filled from the same query one after the other,
    ''' so row i of both refers to the same record at load.
    ''' </summary>
    Private Sub 客戶資料轉移_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Set_客戶名稱清單()
        Call Set_客戶名稱比較清單()
        Call Set_員工清單()
        Call Set_摘要表清單()
        Call Set_摘要表比較清單()
        Call Set_員工清單2()
    End Sub

    Private Sub 客戶清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 客戶清單_dgv.RowPostPaint
        ' Draws a 2-pixel blue line under a row when the next row's 製表人 differs, to mark group
        ' boundaries. For example, rows A, A, B get a line under row 1 only. The last row has no
        ' next row, so it is skipped. With AllowUserToAddRows off, Rows.Count - 1 is the last data
        ' row.
        Using mypen As New Pen(Color.Blue, 2)
            '判斷如果目前列為最後一列,則返回
            If e.RowIndex = Me.客戶清單_dgv.Rows.Count - 1 Then Exit Sub
            '當前的值與下一行的值不同,則在行的下方畫線
            If Me.客戶清單_dgv("製表人", e.RowIndex).Value.ToString() <> Me.客戶清單_dgv("製表人", e.RowIndex + 1).Value.ToString() Then
                ' The line starts right of the row header when the header is shown. With a header
                ' of 40, visible columns of 300 and a scroll offset of 50, it runs from x 40 to x
                ' 290.
                Dim x1 As Integer = IIf(Me.客戶清單_dgv.RowHeadersVisible, Me.客戶清單_dgv.RowHeadersWidth, 0)
                ' Bottom pixel of the row's bounds.
                Dim y1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim x2 As Integer = x1 + Me.客戶清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.客戶清單_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(mypen, x1, y1, x2, y1)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Same group separator as on the customer grid, drawn on the summary-table grid.
    ''' </summary>
    Private Sub 摘要表清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 摘要表清單_dgv.RowPostPaint
        Using mypen As New Pen(Color.Blue, 2)
            '判斷如果目前列為最後一列,則返回
            If e.RowIndex = Me.摘要表清單_dgv.Rows.Count - 1 Then Exit Sub
            '當前的值與下一行的值不同,則在行的下方畫線
            If Me.摘要表清單_dgv("製表人", e.RowIndex).Value.ToString() <> Me.摘要表清單_dgv("製表人", e.RowIndex + 1).Value.ToString() Then
                Dim x1 As Integer = IIf(Me.摘要表清單_dgv.RowHeadersVisible, Me.摘要表清單_dgv.RowHeadersWidth, 0)
                Dim y1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim x2 As Integer = x1 + Me.摘要表清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.摘要表清單_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(mypen, x1, y1, x2, y1)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A header click has RowIndex -1 and cancels the batch pick. In batch mode the click only
    ''' records the row. Otherwise it copies the record's keys and current 製表人 into the
    ''' single-transfer boxes.
    ''' </summary>
    Private Sub 客戶清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 客戶清單_dgv.CellClick
        If e.RowIndex = -1 Then
            批改行數 = -1
            Exit Sub
        End If
        If 批改_ch.Checked = True Then
            批改行數 = e.RowIndex
        Else

            流水號_tb.Text = 客戶清單_dgv.Rows(e.RowIndex).Cells("流水號").Value.ToString
            客戶名稱_tb.Text = 客戶清單_dgv.Rows(e.RowIndex).Cells("客戶名稱").Value.ToString
            舊員工_tb.Text = 客戶清單_dgv.Rows(e.RowIndex).Cells("製表人").Value.ToString


        End If
    End Sub

    ''' <summary>
    ''' In batch mode with a picked row, the name goes only into that grid row's 製表人 cell. The
    ''' database changes when the batch save runs.
    ''' </summary>
    Private Sub 員工名稱_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 員工名稱_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        If 批改_ch.Checked = True And 批改行數 >= 0 Then
            客戶清單_dgv.Rows(批改行數).Cells("製表人").Value = 員工名稱_dgv.Rows(e.RowIndex).Cells("姓名").Value.ToString

        Else
            新員工_tb.Text = 員工名稱_dgv.Rows(e.RowIndex).Cells("姓名").Value.ToString

        End If
    End Sub

    ''' <summary>
    ''' Saves every row whose 製表人 differs from the same index in 客戶清單比較_dgv. For example, a row that
    ''' is B in the baseline and C after editing sends C with its 流水號 and 客戶名稱 to SQL_客戶清單_更新.
    ''' </summary>
    Private Sub 批量修改存檔_bt_Click(sender As Object, e As EventArgs) Handles 批量修改存檔_bt.Click
        ' A header click sorts only this grid; back to the loaded order, so row i pairs with the
        ' comparison grid's row i. The reload below drops the sort anyway.
        CType(客戶清單_dgv.DataSource, DataTable).DefaultView.Sort = ""
        For i As Integer = 0 To 客戶清單_dgv.Rows.Count - 1
            If 客戶清單_dgv.Rows(i).Cells("製表人").Value.ToString <> 客戶清單比較_dgv.Rows(i).Cells("製表人").Value.ToString Then
                Dim 製表人 As String = 客戶清單_dgv.Rows(i).Cells("製表人").Value.ToString
                Dim 流水號 As String = 客戶清單_dgv.Rows(i).Cells("流水號").Value.ToString
                Dim 客戶名稱 As String = 客戶清單_dgv.Rows(i).Cells("客戶名稱").Value.ToString
                Call SQL_客戶系統管理.SQL_客戶清單_更新(製表人, 流水號, 客戶名稱)
            End If
        Next
        MsgBox("存檔完成")
        批改行數 = -1
        ' Reloading both grids makes the saved state the new baseline, so the next save sends only
        ' later edits.
        Call Set_客戶名稱清單()
        Call Set_客戶名稱比較清單()
    End Sub

    ''' <summary>
    ''' Needs a selected 流水號 and a new employee; 客戶名稱 may be empty. The reload afterwards also
    ''' discards unsaved batch edits in the grid.
    ''' </summary>
    Private Sub 轉移_bt_Click(sender As Object, e As EventArgs) Handles 轉移_bt.Click
        If 流水號_tb.Text <> "" And 新員工_tb.Text <> "" Then
            Call SQL_客戶系統管理.SQL_客戶清單_更新(新員工_tb.Text, 流水號_tb.Text, 客戶名稱_tb.Text)
            MsgBox("轉移完成")
            新員工_tb.Text = ""
            流水號_tb.Text = ""
            客戶名稱_tb.Text = ""
            舊員工_tb.Text = ""
            Call Set_客戶名稱清單()
            Call Set_客戶名稱比較清單()
        Else
            MsgBox("請先選擇資料")
        End If
    End Sub

    ''' <summary>
    ''' Summary-table counterpart of 員工名稱_dgv_CellClick, writing into the row held in 批改行數2.
    ''' </summary>
    Private Sub 員工名稱2_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 員工名稱2_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        If 批改2_ch.Checked = True And 批改行數2 >= 0 Then
            摘要表清單_dgv.Rows(批改行數2).Cells("製表人").Value = 員工名稱2_dgv.Rows(e.RowIndex).Cells("姓名").Value.ToString
        Else
            新員工2_tb.Text = 員工名稱2_dgv.Rows(e.RowIndex).Cells("姓名").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Summary-table batch save. Changed rows are sent with 單據編號, 地主 and 地址/地號 to SQL_摘要表清單_更新.
    ''' </summary>
    Private Sub 批量修改存檔2_bt_Click(sender As Object, e As EventArgs) Handles 批量修改存檔2_bt.Click
        ' Back to the loaded order so row i matches 摘要表比較_dgv row i.
        CType(摘要表清單_dgv.DataSource, DataTable).DefaultView.Sort = ""
        For i As Integer = 0 To 摘要表清單_dgv.Rows.Count - 1
            If 摘要表清單_dgv.Rows(i).Cells("製表人").Value.ToString <> 摘要表比較_dgv.Rows(i).Cells("製表人").Value.ToString Then
                Dim 製表人 As String = 摘要表清單_dgv.Rows(i).Cells("製表人").Value.ToString
                Dim 單據編號 As String = 摘要表清單_dgv.Rows(i).Cells("單據編號").Value.ToString
                Dim 地主 As String = 摘要表清單_dgv.Rows(i).Cells("地主").Value.ToString
                Dim 地址地號 As String = 摘要表清單_dgv.Rows(i).Cells("地址/地號").Value.ToString
                Call SQL_客戶系統管理.SQL_摘要表清單_更新(製表人, 單據編號, 地主, 地址地號)
            End If
        Next
        MsgBox("存檔完成")
        批改行數2 = -1
        Call Set_摘要表清單()
        Call Set_摘要表比較清單()
    End Sub

    ''' <summary>
    ''' Needs a 單據編號 and a new employee. Afterwards it clears the boxes and reloads both summary
    ''' grids.
    ''' </summary>
    Private Sub 轉移2_bt_Click(sender As Object, e As EventArgs) Handles 轉移2_bt.Click
        If 單據編號_tb.Text <> "" And 新員工2_tb.Text <> "" Then
            Call SQL_客戶系統管理.SQL_摘要表清單_更新(新員工2_tb.Text, 單據編號_tb.Text, 地主_tb.Text, 地址地號_tb.Text)
            MsgBox("轉移完成")
            新員工2_tb.Text = ""
            單據編號_tb.Text = ""
            地主_tb.Text = ""
            地址地號_tb.Text = ""
            舊員工2_tb.Text = ""
            Call Set_摘要表清單()
            Call Set_摘要表比較清單()
        Else
            MsgBox("請先選擇資料")
        End If
    End Sub

    ''' <summary>
    ''' Header click cancels the batch pick. In batch mode the click records the row; otherwise it
    ''' fills the single-transfer boxes for the summary table.
    ''' </summary>
    Private Sub 摘要表清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 摘要表清單_dgv.CellClick
        If e.RowIndex = -1 Then
            批改行數2 = -1
            Exit Sub
        End If
        If 批改2_ch.Checked = True Then
            批改行數2 = e.RowIndex
        Else
            單據編號_tb.Text = 摘要表清單_dgv.Rows(e.RowIndex).Cells("單據編號").Value.ToString
            地址地號_tb.Text = 摘要表清單_dgv.Rows(e.RowIndex).Cells("地址/地號").Value.ToString
            地主_tb.Text = 摘要表清單_dgv.Rows(e.RowIndex).Cells("地主").Value.ToString
            舊員工2_tb.Text = 摘要表清單_dgv.Rows(e.RowIndex).Cells("製表人").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Searches again on every keystroke.
    ''' </summary>
    Private Sub 查詢1_tb_TextChanged(sender As Object, e As EventArgs) Handles 查詢1_tb.TextChanged
        查詢DGV中的關鍵字(客戶清單_dgv, 查詢1_tb)
    End Sub

    Private Sub 查詢2_tb_TextChanged(sender As Object, e As EventArgs) Handles 查詢2_tb.TextChanged
        查詢DGV中的關鍵字(摘要表清單_dgv, 查詢2_tb)
    End Sub

    ''' <summary>
    ''' Runs the same search on demand, for example after a reload has cleared the selection.
    ''' </summary>
    Private Sub 比對關鍵字1_bt_Click(sender As Object, e As EventArgs) Handles 比對關鍵字1_bt.Click
        查詢DGV中的關鍵字(客戶清單_dgv, 查詢1_tb)
    End Sub

    Private Sub 比對關鍵字2_bt_Click(sender As Object, e As EventArgs) Handles 比對關鍵字2_bt.Click
        查詢DGV中的關鍵字(摘要表清單_dgv, 查詢2_tb)
    End Sub

    ''' <summary>
    ''' Selects every row whose shown cells hold the box's text and scrolls the first one into view.
    ''' </summary>
    Private Sub 查詢DGV中的關鍵字(dgv As DataGridView, 查詢_tb As TextBox)
        ' Earlier matches are cleared first, so empty text ends with nothing selected.
        dgv.ClearSelection()
        If 查詢_tb.Text = "" Then Exit Sub
        Dim 第一列 As Integer = -1
        For Each 列 As DataGridViewRow In dgv.Rows
            For Each 格 As DataGridViewCell In 列.Cells
                ' Hidden cells such as column 0 are skipped. Convert.ToString turns Nothing and
                ' DBNull into an empty string. String.Contains matches case-sensitively, and a row
                ' is selected on its first matching cell.
                If 格.Visible And Convert.ToString(格.Value).Contains(查詢_tb.Text) Then
                    列.Selected = True
                    If 第一列 = -1 Then 第一列 = 列.Index
                    Exit For
                End If
            Next
        Next
        ' Scrolls only when something matched. Matches at rows 4 and 9 put row 4 at the top.
        If 第一列 >= 0 Then dgv.FirstDisplayedScrollingRowIndex = 第一列
    End Sub
End Class
