' Loads user, default-permission and dropdown data into this form's grids and combo boxes. Each
' loader sets any shared query parameter it needs (PA40, PA47, PA48), calls its SQL_ helper, reads
' the result through da or dr, and then calls conn.Close. Set_使用者清單 fills two grids from the same
' query and then calls Set_grid. Display copies of phone, title and department values are cut at
' the first space or slash.
Imports System.Data.OleDb
Partial Public Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    Public WithEvents CheckBox122 As CheckBox

    ''' <summary>
    ''' 職稱_cb.Text is copied into PA40 before the SQL_ helper runs, so the grid shows default
    ''' permissions for the title chosen at that moment.
    ''' </summary>
    Private Sub Set_權限清單()
        Dim ds1 = New DataSet()
        預設權限_dgv.DataSource = Nothing
        ds1.Clear()
        預設權限_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        預設權限_dgv.ColumnHeadersHeight = 25
        預設權限_dgv.AllowUserToAddRows = False '隐藏空白列
        預設權限_dgv.RowTemplate.Height = 35   '資料行高度設定
        'sql查詢
        PA40 = 職稱_cb.Text
        SQL_系統權限預設表_單一讀取()
        da.Fill(ds1)
        預設權限_dgv.DataSource = ds1.Tables(0)
        'sql關閉
        conn.Close()
    End Sub

    Private Sub Set_使用者清單()
        '宣告資料集
        Dim ds = New DataSet()
        Dim ds1 = New DataSet()
        清單_dgv.DataSource = Nothing
        ds.Clear()
        ds1.Clear()
        清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單_dgv.ColumnHeadersHeight = 25
        清單_dgv.AllowUserToAddRows = False '隐藏空白列
        清單_dgv.RowTemplate.Height = 35   '資料行高度設定
        清單1_dgv.DataSource = Nothing
        清單1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單1_dgv.ColumnHeadersHeight = 25
        清單1_dgv.AllowUserToAddRows = False '隐藏空白列
        清單1_dgv.RowTemplate.Height = 35   '資料行高度設定
        ' The height changes only when exactly one spacing box is checked. With none checked, or
        ' with two or more, the row height stays at 35.
        If 小間距1_ch.Checked = False And 中間距1_ch.Checked = False And 大間距1_ch.Checked = True Then
            清單1_dgv.RowTemplate.Height = 75   '資料行高度設定
        ElseIf 小間距1_ch.Checked = False And 中間距1_ch.Checked = True And 大間距1_ch.Checked = False Then
            清單1_dgv.RowTemplate.Height = 45    '資料行高度設定
        ElseIf 小間距1_ch.Checked = True And 中間距1_ch.Checked = False And 大間距1_ch.Checked = False Then
            清單1_dgv.RowTemplate.Height = 25 '資料行高度設定
        End If
        'sql查詢
        SQL_系統使用者管理_使用者清單()
        da.Fill(ds)
        清單_dgv.DataSource = ds.Tables(0)
        ' Filling a second DataSet gives 清單1_dgv its own table. The trimming below therefore edits
        ' only 清單1_dgv, and 清單_dgv keeps the full values.
        da.Fill(ds1)
        清單1_dgv.DataSource = ds1.Tables(0)
        'sql關閉
        conn.Close()
        ' Set_grid must run after both grids are bound, because it indexes columns up to 11 + 權限數量
        ' and sets colours on rows that already exist.
        Set_grid()
        清單1_dgv.Columns(6).Visible = True

        '清單_dgv 職稱
        '手機號碼,公司電話, 分機
        For i As Integer = 0 To 清單1_dgv.Rows.Count - 1 Step 1
            Dim strLeft As String = ""
            ' Each cell is cut to the text before its first space, read from at most 20
            ' characters. The first character is always kept, even if it is a space. For example,
            ' "0912 345" becomes "0912". Text with no space in its first 20 characters is kept up
            ' to 20 characters.
            Dim tstr As String = 清單1_dgv.Rows(i).Cells(3).Value.ToString
            NN1 = 0
            For j As Integer = 1 To 20 Step 1
                If j = 1 Then
                    '欄1
                    strLeft = Microsoft.VisualBasic.Left(tstr, j)
                    NN1 = NN1 + 1
                Else
                    If Mid(tstr, j, 1) = " " Then Exit For
                    strLeft += Mid(tstr, j, 1)
                    NN1 = NN1 + 1
                End If
            Next
            清單1_dgv.Rows(i).Cells(3).Value = strLeft
            tstr = 清單1_dgv.Rows(i).Cells(4).Value.ToString
            NN1 = 0
            For j As Integer = 1 To 20 Step 1
                If j = 1 Then
                    '欄1
                    strLeft = Microsoft.VisualBasic.Left(tstr, j)
                    NN1 = NN1 + 1
                Else
                    If Mid(tstr, j, 1) = " " Then Exit For
                    strLeft += Mid(tstr, j, 1)
                    NN1 = NN1 + 1
                End If
            Next
            清單1_dgv.Rows(i).Cells(4).Value = strLeft
            tstr = 清單1_dgv.Rows(i).Cells(5).Value.ToString
            NN1 = 0
            For j As Integer = 1 To 20 Step 1
                If j = 1 Then
                    '欄1
                    strLeft = Microsoft.VisualBasic.Left(tstr, j)
                    NN1 = NN1 + 1
                Else
                    If Mid(tstr, j, 1) = " " Then Exit For
                    strLeft += Mid(tstr, j, 1)
                    NN1 = NN1 + 1
                End If
            Next
            清單1_dgv.Rows(i).Cells(5).Value = strLeft

            '職稱
            tstr = 清單1_dgv.Rows(i).Cells(7).Value.ToString
            ' Title cells are cut at the first "/" instead of at a space, so "AB/CD" becomes "AB".
            NN1 = 0
            For j As Integer = 1 To 20 Step 1
                If j = 1 Then
                    '欄1
                    strLeft = Microsoft.VisualBasic.Left(tstr, j)
                    NN1 = NN1 + 1
                Else
                    If Mid(tstr, j, 1) = "/" Then Exit For
                    strLeft += Mid(tstr, j, 1)
                    NN1 = NN1 + 1
                End If
            Next
            清單1_dgv.Rows(i).Cells(7).Value = strLeft
        Next
    End Sub
    Private Sub Set_grid()
        清單1_dgv.Columns(0).FillWeight = 90
        清單1_dgv.Columns(1).Visible = False
        清單1_dgv.Columns(2).Visible = False

        清單1_dgv.Columns(3).FillWeight = 70
        清單1_dgv.Columns(4).FillWeight = 80
        清單1_dgv.Columns(5).FillWeight = 80
        清單1_dgv.Columns(6).FillWeight = 50
        清單1_dgv.Columns(7).FillWeight = 90
        清單1_dgv.Columns(8).Visible = False
        清單1_dgv.Columns(9).FillWeight = 25
        清單1_dgv.Columns(10).FillWeight = 55
        清單1_dgv.Columns(11).FillWeight = 35
        ' Permission columns begin at index 12 and are all hidden in this list view.
        For k As Integer = 0 To 權限數量 - 1 Step 1
            清單1_dgv.Columns(k + 12).Visible = False
        Next
        ' When only the show button is enabled, column 2 of 清單_dgv is masked. The loop count comes
        ' from 清單1_dgv, which was filled from the same query and so has the same number of rows.
        If 顯示密碼_bt.Enabled = True And 隱藏密碼_bt.Enabled = False Then
            For i As Integer = 0 To 清單1_dgv.Rows.Count - 1 Step 1
                清單_dgv.Item(2, i).Value = "**********"
            Next
        End If
        For i As Integer = 0 To 清單1_dgv.Rows.Count - 1 Step 1
            ' The colour depends on the 級別 text. Levels "04" and "05" share LightBlue, and any
            ' other value keeps the default colour.
            If 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "01" Then
                清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "02" Then
                清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "03" Then
                清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "04" Then
                清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
            ElseIf 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "05" Then
                清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
            End If
        Next
        ' Column CC63 is shown, with a narrow weight, only when the logged-in level is "00".
        If 登入人級別 = "00" Then
            清單1_dgv.Columns("CC63").Visible = True
            清單1_dgv.Columns("CC63").FillWeight = 10
        End If
    End Sub
    Private Sub Set_格式設定()
        隱藏密碼_bt.Enabled = False
        ' Boxes are looked up by the names CheckBox1 to CheckBox權限數量, searching nested controls as
        ' well. Each of these must exist, or indexing (0) fails.
        For i As Integer = 1 To 權限數量 Step 1
            CType(Me.Controls.Find("CheckBox" & i.ToString, True)(0), CheckBox).Checked = False
        Next
    End Sub
    Private Sub 下拉清單_職稱()
        ' Department and division must be copied into PA47 and PA48 before the SQL_ helper runs,
        ' which is why these assignments come first.
        PA47 = 部門_cb.Text
        PA48 = 處別_cb.Text
        SQL_系統使用者管理_下拉清單_職稱()
        級別_cb.Items.Clear()
        職稱_cb.Items.Clear()
        職稱1_cb.Items.Clear()
        Dim tstr1 As String
        ' One item is added to each of the three combo boxes per row. Index n therefore refers to
        ' the same record in 職稱_cb, 級別_cb and 職稱1_cb.
        Do While dr.Read
            職稱_cb.Items.Add(dr("職稱"))
            級別_cb.Items.Add(dr("級別"))
            tstr1 = ""
            NN1 = 0
            Dim strBuf As String = dr("職稱")
            ' This keeps the title text before the first "/", as in the grid trimming above.
            For i As Integer = 1 To 20 Step 1
                If i = 1 Then
                    '欄1
                    tstr1 = Microsoft.VisualBasic.Left(strBuf, i)
                    NN1 = NN1 + 1
                Else
                    If Mid(strBuf, i, 1) = "/" Then Exit For
                    tstr1 += Mid(strBuf, i, 1)
                    NN1 = NN1 + 1
                End If
            Next
            職稱1_cb.Items.Add(tstr1)
        Loop
        conn.Close()
    End Sub
    Private Sub 下拉清單_部門()
        ' Both department lists start with an empty item, so their indexes stay aligned
        ' one-to-one.
        SQL_系統使用者管理_下拉清單_部門()
        部門_cb.Items.Clear()
        部門_cb.Items.Add("")
        部門1_cb.Items.Clear()
        部門1_cb.Items.Add("")
        Dim tstr1 As String
        Do While dr.Read
            部門_cb.Items.Add(dr("部門"))
            tstr1 = ""
            NN1 = 0
            Dim strBuf As String = dr("部門")
            ' The department text is cut at the first space within 20 characters, so "AB CD"
            ' becomes "AB" in 部門1_cb.
            For i As Integer = 1 To 20 Step 1
                If i = 1 Then
                    '欄1
                    tstr1 = Microsoft.VisualBasic.Left(strBuf, i)
                    NN1 = NN1 + 1
                Else
                    If Mid(strBuf, i, 1) = " " Then Exit For
                    tstr1 += Mid(strBuf, i, 1)
                    NN1 = NN1 + 1
                End If
            Next
            部門1_cb.Items.Add(tstr1)
        Loop
        conn.Close()
    End Sub
End Class
