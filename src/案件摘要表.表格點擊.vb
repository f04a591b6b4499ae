' Fills the land, block and tenant detail controls from the row a user picks in 土地_dgv or 承租_dgv,
' recomputes area totals after cell edits in 土地_dgv and 區塊_dgv, and shows the stored image of a
' clicked attachment row. Grid cells are read as text: empty or placeholder text leaves a
' DateTimePicker blank through a single-space custom format, and empty numeric text loads 0. Date
' ranges are kept in one string whose first 10 and last 10 characters are the start and end dates.
' The attachment handlers store the clicked row in the shared DGVX, set PA2, call the connection
' and query helpers, read images from dr and then close conn. The two row loaders take the row
' index as a parameter instead and finish by calling a Set_ routine.
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the land row at index DGVX into the land detail controls. The parameter hides any DGVX
    ''' declared outside the method, so the attachment row index stored by the click handlers below
    ''' is neither read nor changed here. Every cell read calls Value.ToString, so each named column
    ''' must exist and hold a value.
    ''' </summary>
    Private Sub 土地_dgv點擊(DGVX As Integer)
        土地編號_tb.Text = 土地_dgv.Rows(DGVX).Cells("流水號").Value.ToString
        地主_tb.Text = 土地_dgv.Rows(DGVX).Cells("地主").Value.ToString
        備註_tb.Text = 土地_dgv.Rows(DGVX).Cells("備註").Value.ToString
        土地區塊_tb.Text = 土地_dgv.Rows(DGVX).Cells("面積編號").Value.ToString
        土地租期_nud.Text = 土地_dgv.Rows(DGVX).Cells("土地租期").Value.ToString
        未稅_ch.Checked = 土地_dgv.Rows(DGVX).Cells("免稅").Value
        ' 租期備註 holds a start and an end date in one string: the start is its first 10 characters
        ' in yyyy/MM/dd form and the end is its last 10. An empty value, or one whose first five
        ' characters are "  -  ", blanks the start picker. A single-space CustomFormat makes the
        ' picker show nothing but leaves its old Value in place, so the format marks a blank date
        ' and Value does not. Non-empty text must be at least 10 characters long for the Substring
        ' calls.
        If String.IsNullOrEmpty(土地_dgv.Rows(DGVX).Cells("租期備註").Value.ToString) OrElse 土地_dgv.Rows(DGVX).Cells("租期備註").Value.ToString.Substring(0, 5) = "  -  " Then
            租期開始_dtp.CustomFormat = " "
        Else
            租期開始_dtp.CustomFormat = "yyyy/MM/dd"
            租期開始_dtp.Value = Date.ParseExact(土地_dgv.Rows(DGVX).Cells("租期備註").Value.ToString.Substring(0, 10), "yyyy/MM/dd", Nothing)
        End If
        ' The end date is tested and parsed from the tail. For text of length 21, Substring(Length
        ' - 10) starts at index 11 and Substring(Length - 5) starts at index 16, so the start half
        ' has no effect on this branch.
        If String.IsNullOrEmpty(土地_dgv.Rows(DGVX).Cells("租期備註").Value.ToString) OrElse 土地_dgv.Rows(DGVX).Cells("租期備註").Value.ToString.Substring(土地_dgv.Rows(DGVX).Cells("租期備註").Value.ToString.Length - 5) = "  -  " Then
            租期結束_dtp.CustomFormat = " "
        Else
            租期結束_dtp.CustomFormat = "yyyy/MM/dd"
            租期結束_dtp.Value = Date.ParseExact(土地_dgv.Rows(DGVX).Cells("租期備註").Value.ToString.Substring(土地_dgv.Rows(DGVX).Cells("租期備註").Value.ToString.Length - 10), "yyyy/MM/dd", Nothing)
        End If
        ' 暫訂租賃期間, and 實際租賃期間 below it, use the same first-10 and last-10 layout and the same blank
        ' tests as 租期備註.
        If String.IsNullOrEmpty(土地_dgv.Rows(DGVX).Cells("暫訂租賃期間").Value.ToString) OrElse 土地_dgv.Rows(DGVX).Cells("暫訂租賃期間").Value.ToString.Substring(0, 5) = "  -  " Then
            暫定租賃期間開始_dtp.CustomFormat = " "
        Else
            暫定租賃期間開始_dtp.CustomFormat = "yyyy/MM/dd"
            暫定租賃期間開始_dtp.Value = Date.ParseExact(土地_dgv.Rows(DGVX).Cells("暫訂租賃期間").Value.ToString.Substring(0, 10), "yyyy/MM/dd", Nothing)
        End If
        If String.IsNullOrEmpty(土地_dgv.Rows(DGVX).Cells("暫訂租賃期間").Value.ToString) OrElse 土地_dgv.Rows(DGVX).Cells("暫訂租賃期間").Value.ToString.Substring(土地_dgv.Rows(DGVX).Cells("暫訂租賃期間").Value.ToString.Length - 5) = "  -  " Then
            暫定租賃期間結束_dtp.CustomFormat = " "
        Else
            暫定租賃期間結束_dtp.CustomFormat = "yyyy/MM/dd"
            暫定租賃期間結束_dtp.Value = Date.ParseExact(土地_dgv.Rows(DGVX).Cells("暫訂租賃期間").Value.ToString.Substring(土地_dgv.Rows(DGVX).Cells("暫訂租賃期間").Value.ToString.Length - 10), "yyyy/MM/dd", Nothing)
        End If
        If String.IsNullOrEmpty(土地_dgv.Rows(DGVX).Cells("實際租賃期間").Value.ToString) OrElse 土地_dgv.Rows(DGVX).Cells("實際租賃期間").Value.ToString.Substring(0, 5) = "  -  " Then
            實際租賃期間開始_dtp.CustomFormat = " "
        Else
            實際租賃期間開始_dtp.CustomFormat = "yyyy/MM/dd"
            實際租賃期間開始_dtp.Value = Date.ParseExact(土地_dgv.Rows(DGVX).Cells("實際租賃期間").Value.ToString.Substring(0, 10), "yyyy/MM/dd", Nothing)
        End If
        If String.IsNullOrEmpty(土地_dgv.Rows(DGVX).Cells("實際租賃期間").Value.ToString) OrElse 土地_dgv.Rows(DGVX).Cells("實際租賃期間").Value.ToString.Substring(土地_dgv.Rows(DGVX).Cells("實際租賃期間").Value.ToString.Length - 5) = "  -  " Then
            實際租賃期間結束_dtp.CustomFormat = " "
        Else
            實際租賃期間結束_dtp.CustomFormat = "yyyy/MM/dd"
            實際租賃期間結束_dtp.Value = Date.ParseExact(土地_dgv.Rows(DGVX).Cells("實際租賃期間").Value.ToString.Substring(土地_dgv.Rows(DGVX).Cells("實際租賃期間").Value.ToString.Length - 10), "yyyy/MM/dd", Nothing)
        End If
        ' Empty text loads 0. Any other text is converted implicitly to Decimal, so text that is
        ' not a number, or a number outside the control's Minimum and Maximum, raises an
        ' exception. Each amount and month field below follows the same pattern.
        If 土地_dgv.Rows(DGVX).Cells("土地月租").Value.ToString = "" Then
            土地租金_nud.Value = 0
        Else
            土地租金_nud.Value = 土地_dgv.Rows(DGVX).Cells("土地月租").Value.ToString
        End If

        If 土地_dgv.Rows(DGVX).Cells("每坪月租").Value.ToString = "" Then
            月坪租金_nud.Value = 0
        Else
            月坪租金_nud.Value = 土地_dgv.Rows(DGVX).Cells("每坪月租").Value.ToString
        End If

        If 土地_dgv.Rows(DGVX).Cells("保證月").Value.ToString = "" Then
            保證月_nud.Value = 0
        Else
            保證月_nud.Value = 土地_dgv.Rows(DGVX).Cells("保證月").Value.ToString
        End If

        If 土地_dgv.Rows(DGVX).Cells("押金/保證金").Value.ToString = "" Then
            保證金_nud.Value = 0
        Else
            保證金_nud.Value = 土地_dgv.Rows(DGVX).Cells("押金/保證金").Value.ToString
        End If

        If 土地_dgv.Rows(DGVX).Cells("興建保證金").Value.ToString = "" Then
            興建保證金_nud.Value = 0
        Else
            興建保證金_nud.Value = 土地_dgv.Rows(DGVX).Cells("興建保證金").Value.ToString
        End If

        If 土地_dgv.Rows(DGVX).Cells("興建保證月").Value.ToString = "" Then
            興建保證月_nud.Value = 0
        Else
            興建保證月_nud.Value = 土地_dgv.Rows(DGVX).Cells("興建保證月").Value.ToString
        End If

        If 土地_dgv.Rows(DGVX).Cells("暫訂租賃月").Value.ToString = "" Then
            暫定租賃期間_nud.Value = 0
        Else
            暫定租賃期間_nud.Value = 土地_dgv.Rows(DGVX).Cells("暫訂租賃月").Value.ToString
        End If

        If 土地_dgv.Rows(DGVX).Cells("實際租賃月").Value.ToString = "" Then
            實際租賃期間_nud.Value = 0
        Else
            實際租賃期間_nud.Value = 土地_dgv.Rows(DGVX).Cells("實際租賃月").Value.ToString
        End If

        If 土地_dgv.Rows(DGVX).Cells("免租興建期").Value.ToString = "" Then
            免租_nud.Value = 0
        Else
            免租_nud.Value = 土地_dgv.Rows(DGVX).Cells("免租興建期").Value.ToString
        End If

        ' 建期備註 uses the same range layout but reads it with Strings.Left and Strings.Right, which
        ' return the whole string instead of throwing when it is shorter than the count. The date
        ' text is converted to Date by Visual Basic's culture-aware conversion rather than by
        ' ParseExact.
        If 土地_dgv.Rows(DGVX).Cells("建期備註").Value.ToString = "" Then
            免租開始_dtp.CustomFormat = " "
        Else
            If Strings.Left(土地_dgv.Rows(DGVX).Cells("建期備註").Value.ToString, 5) = "  -  " Then
                免租開始_dtp.CustomFormat = " "
            Else
                免租開始_dtp.CustomFormat = "yyyy/MM/dd"
                免租開始_dtp.Value = Strings.Left(土地_dgv.Rows(DGVX).Cells("建期備註").Value.ToString, 10)
            End If
        End If
        If 土地_dgv.Rows(DGVX).Cells("建期備註").Value.ToString = "" Then
            免租結束_dtp.CustomFormat = " "
        Else
            If Strings.Right(土地_dgv.Rows(DGVX).Cells("建期備註").Value.ToString, 5) = "  -  " Then
                免租結束_dtp.CustomFormat = " "
            Else
                免租結束_dtp.CustomFormat = "yyyy/MM/dd"
                免租結束_dtp.Value = Strings.Right(土地_dgv.Rows(DGVX).Cells("建期備註").Value.ToString, 10)
            End If
        End If
        ' For this date and the next three single dates, empty text or a single space means blank.
        ' Any other text must convert to Date as a whole.
        If 土地_dgv.Rows(DGVX).Cells("取得使用執照日").Value.ToString = "" Then
            執照_dtp.CustomFormat = " "
        Else
            If 土地_dgv.Rows(DGVX).Cells("取得使用執照日").Value.ToString = " " Then
                執照_dtp.CustomFormat = " "
            Else
                執照_dtp.CustomFormat = "yyyy/MM/dd"
                執照_dtp.Value = 土地_dgv.Rows(DGVX).Cells("取得使用執照日").Value.ToString
            End If
        End If
        If 土地_dgv.Rows(DGVX).Cells("建照核准日").Value.ToString = "" Then
            建照_dtp.CustomFormat = " "
        Else
            If 土地_dgv.Rows(DGVX).Cells("建照核准日").Value.ToString = " " Then
                建照_dtp.CustomFormat = " "
            Else
                建照_dtp.CustomFormat = "yyyy/MM/dd"
                建照_dtp.Value = 土地_dgv.Rows(DGVX).Cells("建照核准日").Value.ToString
            End If
        End If

        If 土地_dgv.Rows(DGVX).Cells("保證金返還日").Value.ToString = "" Then
            保證金返還日_dtp.CustomFormat = " "
        Else
            If 土地_dgv.Rows(DGVX).Cells("保證金返還日").Value.ToString = " " Then
                保證金返還日_dtp.CustomFormat = " "
            Else
                保證金返還日_dtp.CustomFormat = "yyyy/MM/dd"
                保證金返還日_dtp.Value = 土地_dgv.Rows(DGVX).Cells("保證金返還日").Value.ToString
            End If
        End If

        If 土地_dgv.Rows(DGVX).Cells("興建保證金返還日").Value.ToString = "" Then
            興建保證金返還日_dtp.CustomFormat = " "
        Else
            If 土地_dgv.Rows(DGVX).Cells("興建保證金返還日").Value.ToString = " " Then
                興建保證金返還日_dtp.CustomFormat = " "
            Else
                興建保證金返還日_dtp.CustomFormat = "yyyy/MM/dd"
                興建保證金返還日_dtp.Value = 土地_dgv.Rows(DGVX).Cells("興建保證金返還日").Value.ToString
            End If
        End If
        ' Called only after every control above holds the row's values.
        Set_土地_租賃條件()

    End Sub
    ''' <summary>
    ''' Any finished edit recomputes every row and both totals, whichever column was edited.
    ''' </summary>
    Private Sub 土地_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 土地_dgv.CellEndEdit
        土地計算()
    End Sub

    ''' <summary>
    ''' Normalises each land row's area, derives its ping count and writes the totals. Values are
    ''' written back as formatted text, so on later passes they contain thousands separators.
    ''' IsNumeric is therefore checked on the text with commas removed, and text that still fails is
    ''' replaced by 0.
    ''' </summary>
    Private Sub 土地計算()
        Dim total As Double
        total = 0
        Dim total2 As Double
        total2 = 0
        For i = 0 To 土地_dgv.Rows.Count - 1
            If Not IsNumeric(土地_dgv.Rows(i).Cells("土地面積(平米)").Value.ToString.Replace(",", "")) Then
                土地_dgv.Rows(i).Cells("土地面積(平米)").Value = 0
            End If

            ' One ping is taken as 3.3058 square metres. For example, an area of 100 becomes 100 /
            ' 3.3058 ≈ 30.2499, which is shown as 30.25.
            total += 土地_dgv.Rows(i).Cells("土地面積(平米)").Value.ToString

            土地_dgv.Rows(i).Cells("坪數").Value = CDbl(土地_dgv.Rows(i).Cells("土地面積(平米)").Value.ToString) / 3.3058

            ' total2 adds the unrounded ping value, so the total can differ by a few hundredths
            ' from the sum of the displayed two-decimal cells.
            total2 += 土地_dgv.Rows(i).Cells("坪數").Value.ToString

            土地_dgv.Rows(i).Cells("土地面積(平米)").Value = Format(CDbl(土地_dgv.Rows(i).Cells("土地面積(平米)").Value.ToString), "#,##0.00")
            土地_dgv.Rows(i).Cells("坪數").Value = Format(CDbl(土地_dgv.Rows(i).Cells("坪數").Value.ToString), "#,##0.00")

        Next

        總平米_tb.Text = Format(total, "#,##0.00")
        總坪數_tb.Text = Format(total2, "#,##0.00")
    End Sub

    Private Sub 區塊_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 區塊_dgv.CellEndEdit
        區塊計算()
    End Sub

    ''' <summary>
    ''' Block areas are entered directly as 坪數 and are not derived from width and depth. Width and
    ''' depth are rounded to whole numbers for display, so 12.6 is stored back as "13". The total
    ''' adds each row's 坪數 before that cell is reformatted to two decimals.
    ''' </summary>
    Private Sub 區塊計算()
        Dim total1 As Double
        total1 = 0

        For i = 0 To 區塊_dgv.Rows.Count - 1
            If Not IsNumeric(區塊_dgv.Rows(i).Cells("坪數").Value.ToString.Replace(",", "")) Then
                區塊_dgv.Rows(i).Cells("坪數").Value = 0
            End If
            If Not IsNumeric(區塊_dgv.Rows(i).Cells("面寬(米)").Value.ToString.Replace(",", "")) Then
                區塊_dgv.Rows(i).Cells("面寬(米)").Value = 0
            End If
            If Not IsNumeric(區塊_dgv.Rows(i).Cells("深度(米)").Value.ToString.Replace(",", "")) Then
                區塊_dgv.Rows(i).Cells("深度(米)").Value = 0
            End If
            total1 += 區塊_dgv.Rows(i).Cells("坪數").Value.ToString

            區塊_dgv.Rows(i).Cells("面寬(米)").Value = Format(CDbl(區塊_dgv.Rows(i).Cells("面寬(米)").Value.ToString), "#,##0")
            區塊_dgv.Rows(i).Cells("深度(米)").Value = Format(CDbl(區塊_dgv.Rows(i).Cells("深度(米)").Value.ToString), "#,##0")
            區塊_dgv.Rows(i).Cells("坪數").Value = Format(CDbl(區塊_dgv.Rows(i).Cells("坪數").Value.ToString), "#,##0.00")

        Next

        總坪數1_tb.Text = Format(total1, "#,##0.00")
    End Sub

    Private Sub 案件附件_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 案件附件_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' The clicked row index is kept in DGVX, which 圖片清單讀取 reads instead of taking a parameter.
        DGVX = e.RowIndex
        圖片清單讀取()
    End Sub

    Private Sub 圖片清單讀取()

        附件編碼1_lb.Text = 案件附件_dgv.Rows(DGVX).Cells(0).Value.ToString
        ' PA2 takes the attachment code before the connection and query helpers run.
        PA2 = 案件附件_dgv.Rows(DGVX).Cells(0).Value.ToString
        PDF_lb.Text = 案件附件_dgv.Rows(DGVX).Cells("副檔名").Value.ToString
        ' Only the exact spellings "PDF" and "pdf" show the fixed PDF icon. Any other extension,
        ' including mixed case such as "Pdf", goes through the database and is decoded as an
        ' image.
        If 案件附件_dgv.Rows(DGVX).Cells("副檔名").Value.ToString = "PDF" Or 案件附件_dgv.Rows(DGVX).Cells("副檔名").Value.ToString = "pdf" Then
            附件1_pb.Image = My.Resources.PDF
        Else
            SQL_連線字串_圖片資料庫()
            Call SQL_案件摘要附件讀取()
            Dim file() As Byte = New Byte() {}

            ' If the query returns more than one row, the last image wins; if it returns none, the
            ' picture box keeps the previous attachment's image. The MemoryStream is left open
            ' because Image.FromStream needs its stream for as long as the image lives, so do not
            ' wrap it in Using. The connection is closed even when FromStream throws on bytes that
            ' are not an image.
            Try
                While dr.Read
                    file = dr("圖片")
                    Dim ms As New System.IO.MemoryStream(file)
                    附件1_pb.Image = Image.FromStream(ms)
                End While
            Finally
                conn.Close()
            End Try
            附件1_pb.SizeMode = PictureBoxSizeMode.Zoom
        End If

    End Sub

    Private Sub 附件_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 附件_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' As for 案件附件_dgv, the clicked row goes into the shared DGVX before the loader runs.
        DGVX = e.RowIndex
        圖片清單讀取1()
    End Sub

    ''' <summary>
    ''' Runs the same steps as the image branch of 圖片清單讀取, but for the lease attachment list and
    ''' with no extension check. Every row the query returns is decoded as an image and the last one
    ''' stays in 附件_pb. With no rows, the previous image stays.
    ''' </summary>
    Private Sub 圖片清單讀取1()

        附件編碼_lb.Text = 附件_dgv.Rows(DGVX).Cells(0).Value.ToString
        PA2 = 附件_dgv.Rows(DGVX).Cells(0).Value.ToString
        SQL_連線字串_圖片資料庫()
        Call SQL_案件承租附件讀取()
        Dim file() As Byte = New Byte() {}

        While dr.Read
            file = dr("圖片")
            Dim ms As New System.IO.MemoryStream(file)
            附件_pb.Image = Image.FromStream(ms)
        End While
        conn.Close()
        附件_pb.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    '-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2-----視窗2

    Private Sub 清單2_dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles 清單2_dgv.CellDoubleClick
        ' Double-clicking a customer copies its name and serial into the lease fields and hides
        ' panel 視窗2. A header double-click is ignored.
        If e.RowIndex = -1 Then Exit Sub
        承租客_tb.Text = 清單2_dgv.Rows(e.RowIndex).Cells("客戶名稱").Value.ToString
        客戶流水_tb.Text = 清單2_dgv.Rows(e.RowIndex).Cells("流水號").Value.ToString
        視窗2_pl.Visible = False
    End Sub

    ''' <summary>
    ''' A selection change updates only the land serial box and leaves the other land fields alone.
    ''' The row comes from the first entry in SelectedCells. The new-row placeholder is skipped
    ''' because its cells may hold no value.
    ''' </summary>
    Private Sub 土地_dgv_SelectionChanged(sender As Object, e As EventArgs) Handles 土地_dgv.SelectionChanged
        If 土地_dgv.SelectedCells.Count > 0 Then
            Dim selectedRow As DataGridViewRow = 土地_dgv.Rows(土地_dgv.SelectedCells(0).RowIndex)
            If selectedRow IsNot Nothing AndAlso Not selectedRow.IsNewRow Then
                Me.土地編號_tb.Text = selectedRow.Cells("流水號").Value.ToString()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works as the land grid handler does, writing the block serial into 建坪編號_tb.
    ''' </summary>
    Private Sub 區塊_dgv_SelectionChanged(sender As Object, e As EventArgs) Handles 區塊_dgv.SelectionChanged
        If 區塊_dgv.SelectedCells.Count > 0 Then
            Dim selectedRow As DataGridViewRow = 區塊_dgv.Rows(區塊_dgv.SelectedCells(0).RowIndex)
            If selectedRow IsNot Nothing AndAlso Not selectedRow.IsNewRow Then
                Me.建坪編號_tb.Text = selectedRow.Cells("流水號").Value.ToString()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handles every cell click, not only content clicks. RowIndex is -1 for a header click, which has no
    ''' data row.
    ''' </summary>
    Private Sub 承租_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 承租_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub

        承租_dgv點擊(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Loads the lease row at index DGVX into the tenant controls. 客戶流水_tb receives the 承租客 column
    ''' and the displayed name comes from 客戶名稱, the same pair that 清單2_dgv_CellDoubleClick writes.
    ''' </summary>
    Private Sub 承租_dgv點擊(DGVX As Integer)
        承租編號_tb.Text = 承租_dgv.Rows(DGVX).Cells("流水號").Value.ToString
        區塊_cb.Text = 承租_dgv.Rows(DGVX).Cells("建坪編號").Value.ToString
        承租客_tb.Text = 承租_dgv.Rows(DGVX).Cells("客戶名稱").Value.ToString
        未稅1_ch.Checked = 承租_dgv.Rows(DGVX).Cells("免稅").Value
        客戶流水_tb.Text = 承租_dgv.Rows(DGVX).Cells("承租客").Value.ToString
        聯絡人1_tb.Text = 承租_dgv.Rows(DGVX).Cells("聯絡人1").Value.ToString
        聯絡人2_tb.Text = 承租_dgv.Rows(DGVX).Cells("聯絡人2").Value.ToString
        聯絡人3_tb.Text = 承租_dgv.Rows(DGVX).Cells("聯絡人3").Value.ToString
        電話1_tb.Text = 承租_dgv.Rows(DGVX).Cells("電話1").Value.ToString
        電話2_tb.Text = 承租_dgv.Rows(DGVX).Cells("電話2").Value.ToString
        電話3_tb.Text = 承租_dgv.Rows(DGVX).Cells("電話3").Value.ToString
        開發窗口_tb.Text = 承租_dgv.Rows(DGVX).Cells("開發窗口").Value.ToString
        店長_tb.Text = 承租_dgv.Rows(DGVX).Cells("店長/店經理").Value.ToString
        ' Empty text becomes 0, as in the land code; other text is converted to Decimal.
        If 承租_dgv.Rows(DGVX).Cells("租金").Value.ToString = "" Then 租金_nud.Value = 0 Else 租金_nud.Value = 承租_dgv.Rows(DGVX).Cells("租金").Value.ToString
        If 承租_dgv.Rows(DGVX).Cells("押金/保證金").Value.ToString = "" Then 押金_nud.Value = 0 Else 押金_nud.Value = 承租_dgv.Rows(DGVX).Cells("押金/保證金").Value.ToString
        備註1_tb.Text = 承租_dgv.Rows(DGVX).Cells("保證金備註").Value.ToString
        ' The stored one-letter status becomes the matching combo text. Any other code, including
        ' an empty one, clears the combo.
        If 承租_dgv.Rows(DGVX).Cells("承租狀態").Value.ToString = "S" Then
            承租狀態_cb.Text = "S:已簽正式約"
        ElseIf 承租_dgv.Rows(DGVX).Cells("承租狀態").Value.ToString = "H" Then
            承租狀態_cb.Text = "H:已簽意向書及付訂金"
        ElseIf 承租_dgv.Rows(DGVX).Cells("承租狀態").Value.ToString = "A" Then
            承租狀態_cb.Text = "A:房客開發人員評估確度高,一個月內可簽約"
        ElseIf 承租_dgv.Rows(DGVX).Cells("承租狀態").Value.ToString = "B" Then
            承租狀態_cb.Text = "B:房客開發評估中"
        ElseIf 承租_dgv.Rows(DGVX).Cells("承租狀態").Value.ToString = "F" Then
            承租狀態_cb.Text = "F:房客無意願"
        Else
            承租狀態_cb.Text = ""
        End If

        ' A single space or empty text counts as blank here. Any other value must start with a
        ' date that converts from its first 10 characters.
        If 承租_dgv.Rows(DGVX).Cells("租期開始").Value.ToString = " " OrElse 承租_dgv.Rows(DGVX).Cells("租期開始").Value.ToString = "" Then
            租期開始1_dtp.CustomFormat = " "
        Else
            租期開始1_dtp.CustomFormat = "yyyy/MM/dd"
            租期開始1_dtp.Value = Strings.Left(承租_dgv.Rows(DGVX).Cells("租期開始").Value.ToString, 10)
        End If

        If 承租_dgv.Rows(DGVX).Cells("租期結束").Value.ToString = " " OrElse 承租_dgv.Rows(DGVX).Cells("租期結束").Value.ToString = "" Then
            租期結束1_dtp.CustomFormat = " "
        Else
            租期結束1_dtp.CustomFormat = "yyyy/MM/dd"
            租期結束1_dtp.Value = Strings.Left(承租_dgv.Rows(DGVX).Cells("租期結束").Value.ToString, 10)
        End If

        ' 免租期 uses the same range layout as 建期備註: the start is the first 10 characters and the end
        ' is the last 10. Empty text counts as blank, as it does for 建期備註.
        If 承租_dgv.Rows(DGVX).Cells("免租期").Value.ToString = "" OrElse Strings.Left(承租_dgv.Rows(DGVX).Cells("免租期").Value.ToString, 5) = "  -  " Then
            免租開始1_dtp.CustomFormat = " "
        Else
            免租開始1_dtp.CustomFormat = "yyyy/MM/dd"
            免租開始1_dtp.Value = Strings.Left(承租_dgv.Rows(DGVX).Cells("免租期").Value.ToString, 10)
        End If
        If 承租_dgv.Rows(DGVX).Cells("免租期").Value.ToString = "" OrElse Strings.Right(承租_dgv.Rows(DGVX).Cells("免租期").Value.ToString, 5) = "  -  " Then
            免租結束1_dtp.CustomFormat = " "
        Else
            免租結束1_dtp.CustomFormat = "yyyy/MM/dd"
            免租結束1_dtp.Value = Strings.Right(承租_dgv.Rows(DGVX).Cells("免租期").Value.ToString, 10)
        End If
        附件編碼_lb.Text = ""
        附件_pb.Image = Nothing
        計算分流2.Enabled = True

        ' The attachment label and image are cleared just above so that an earlier row's
        ' attachment is not shown with this lease. Set_土地_租金明細 runs last, after all fields are
        ' loaded.
        Set_土地_租金明細()

    End Sub


End Class
