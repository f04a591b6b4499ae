' Lists, edits, adds, deletes and prints solar lease records on this form, with the grid as the
' entry point. Load fills the staff filter and calls Set_清單. A grid click copies the row's hidden
' columns into the edit fields. Save and delete work on the serial shown in 太陽流水號_tb and then
' rebuild the list through Set_清單. 已開啟 stays False until Load ends, so the checkbox handler cannot
' reload the list while fields are still being set up.
Imports Microsoft.Office.Interop.Excel
Partial Public Class 太陽能資訊表
    Inherits System.Windows.Forms.Form

    Private Sub Set_清單()

        Dim yy As String = ""
        Dim DS As New DataSet
        Dim strw As String
        太陽_dgv.DataSource = Nothing
        DS.Clear()

        太陽_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        太陽_dgv.ColumnHeadersHeight = 25
        太陽_dgv.AllowUserToAddRows = False
        太陽_dgv.RowTemplate.Height = 25

        ' "所有人" becomes the LIKE wildcard, so "獨-%" matches every owner; any other name matches
        ' only "獨-" plus that name. Doubling quotes keeps a name like O'Neil inside the SQL
        ' literal.
        yy = YS員工_cb.Text
        If YS員工_cb.Text = "所有人" Then
            yy = "%"
        End If
        yy = yy.Replace("'", "''")

        ' When checked, rows whose summary 製錶 matches the same name are added through OR.
        If 包含摘要資料_ch.Checked = True Then
            strw = "WHERE  (案件摘要_太陽.單據編號 LIKE N'獨-" & yy & "') OR  (案件摘要總表.製錶 LIKE N'" & yy & "')"
        Else
            strw = "WHERE  (案件摘要_太陽.單據編號 LIKE N'獨-" & yy & "') "
        End If

        Call SQL_案件太陽讀取_改(strw)

        ' da and conn are assumed to be left ready by SQL_案件太陽讀取_改.
        da.Fill(DS)
        ' The extra column is placed at ordinal 1, so it is the only column the loop below leaves
        ' visible.
        DS.Tables(0).Columns.Add("檔案").SetOrdinal(1)

        太陽_dgv.DataSource = DS.Tables(0)
        conn.Close()


        Dim i As Integer

        For i = 0 To 太陽_dgv.Columns.Count - 1
            太陽_dgv.Columns(i).Visible = False
        Next

        太陽_dgv.Columns(1).Visible = True

        太陽_dgv.Columns(1).ReadOnly = True
        太陽_dgv.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)

        ' Column 1 (檔案, added beside the data) gets 1-based labels in grid order, such as "檔案-3"
        ' for the third row.
        Dim x As Integer = 0
        For x = 0 To 太陽_dgv.Rows.Count - 1
            太陽_dgv.Rows.Item(x).Cells(1).Value = "檔案-" & (x + 1)
        Next
    End Sub
    Private Sub 太陽能資訊表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        已開啟 = False

        ' The staff query leaves its reader in dr, which the loop below drains.
        Call SQL_客戶資料表製表下拉

        YS員工_cb.Items.Clear()
        YS員工_cb.Items.Add("所有人")

        While dr.Read
            YS員工_cb.Items.Add(dr.Item("姓名"))
        End While

        ' Levels 5 and under may view any staff member; others are locked to their own name, which
        ' also fixes the filter in Set_清單.
        If CInt(登入人級別) <= 5 Then
            YS員工_cb.Enabled = True
            YS員工_cb.Text = "所有人"

        Else
            YS員工_cb.Enabled = False
            YS員工_cb.Text = gUserName

        End If

        饋線狀態_tb.Text = ""
        太_出租_tb.Text = ""
        太_出租_聯_tb.Text = ""
        太_承租_tb.Text = ""
        太_承租_聯_tb.Text = ""
        KW數_tb.Text = ""
        太_租金比_tb.Text = ""
        並聯起組_tb.Text = ""

        包含摘要資料_ch.Checked = False
        地主_tb.Text = ""
        地址_tb.Text = ""
        太陽開始_dtp.Format = DateTimePickerFormat.Custom
        太陽開始_dtp.CustomFormat = " "
        太陽結束_dtp.Format = DateTimePickerFormat.Custom
        太陽結束_dtp.CustomFormat = " "
        Call Set_清單()
        已開啟 = True

    End Sub

    Private Sub 太陽_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 太陽_dgv.CellClick
        ' A RowIndex of -1 is a header click and has no data row to load.
        If e.RowIndex = -1 Then
        Else
            太陽_dgv點擊(e.RowIndex)
        End If
    End Sub

    Private Sub 太陽_dgv點擊(DGVX As Integer)
        太陽流水號_tb.Text = 太陽_dgv.Rows(DGVX).Cells("流水號").Value.ToString

        太_出租_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_出租方").Value.ToString
        太_承租_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_承租方").Value.ToString

        KW數_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_KW數").Value.ToString
        太_租金比_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_租金%").Value.ToString
        太_出租_聯_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_出租人").Value.ToString
        太_承租_聯_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_承租人").Value.ToString

        饋線狀態_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_饋線狀態").Value.ToString
        並聯起組_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_並聯起租").Value.ToString
        地主_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_地主").Value.ToString
        地址_tb.Text = 太陽_dgv.Rows(DGVX).Cells("太陽_地址").Value.ToString

        ' The term is stored as "start - end", with each date in 10-character yyyy/MM/dd form. For
        ' "2023/11/16 - 2044/02/29", Left 10 gives the start and Right 10 gives the end.
        If 太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString = "" Then
            太陽開始_dtp.CustomFormat = " "
        Else
            ' A blank picker's text is " ": a blank start is saved as "  - 2044/02/29", a blank end
            ' as "2023/11/16 -  ".
            If Strings.Left(太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString, 4) = "  - " Then
                太陽開始_dtp.CustomFormat = " "
            Else
                太陽開始_dtp.CustomFormat = "yyyy/MM/dd"
                太陽開始_dtp.Value = Strings.Left(太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString, 10)

            End If
        End If



        If 太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString = "" Then
            太陽結束_dtp.CustomFormat = " "
        Else
            If Strings.Right(太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString, 4) = " -  " Then
                太陽結束_dtp.CustomFormat = " "
            Else
                太陽結束_dtp.CustomFormat = "yyyy/MM/dd"
                太陽結束_dtp.Value = Strings.Right(太陽_dgv.Rows(DGVX).Cells("太陽_租期").Value.ToString, 10)
            End If
        End If
    End Sub

    Private Sub 包含摘要資料_ch_Click(sender As Object, e As EventArgs) Handles 包含摘要資料_ch.Click
        ' The checkbox only filters the list, so the edit fields are blanked because the selected
        ' row may drop out.
        If 已開啟 = True Then
            饋線狀態_tb.Text = ""
            太_出租_tb.Text = ""
            太_出租_聯_tb.Text = ""
            太_承租_tb.Text = ""
            太_承租_聯_tb.Text = ""
            KW數_tb.Text = ""
            太_租金比_tb.Text = ""
            並聯起組_tb.Text = ""
            地主_tb.Text = ""
            地址_tb.Text = ""
            太陽流水號_tb.Text = ""
            太陽開始_dtp.Format = DateTimePickerFormat.Custom
            太陽開始_dtp.CustomFormat = " "
            太陽結束_dtp.Format = DateTimePickerFormat.Custom
            太陽結束_dtp.CustomFormat = " "
            Set_清單()
        End If
    End Sub

    Private Sub 太陽新增_bt_Click(sender As Object, e As EventArgs) Handles 太陽新增_bt.Click
        DTP1 = Format(Today, "yyyyMMdd")

        Call SQL_案件太陽流水()

        Dim NMN As Integer

        If dr.Read Then
            ' The last three characters of the newest serial are its counter. For
            ' "SP-20231116-007" this gives 7, so the new serial ends in -008. With no row, the
            ' counter starts at 001.
            NMN = Strings.Right(dr.Item("流水號").ToString, 3)
        Else
            NMN = 0
        End If

        NMN = NMN + 1
        ' The counter is zero-padded to three digits; from 1000 it simply grows to four.
        If NMN < 10 Then
            太陽流水號_tb.Text = "SP-" & DTP1 & "-00" & NMN
        ElseIf NMN > 9 And NMN < 100 Then
            太陽流水號_tb.Text = "SP-" & DTP1 & "-0" & NMN
        ElseIf NMN > 99 Then
            太陽流水號_tb.Text = "SP-" & DTP1 & "-" & NMN
        End If

        ' The owner "獨-" plus the user name matches the pattern Set_清單 filters on. Blank pickers
        ' contribute " " to the term, which is the blank form that 太陽_dgv點擊 detects.
        Call SQL_案件太陽清單新增_改("獨-" & gUserName, 太陽流水號_tb.Text, 太_出租_聯_tb.Text, 太_承租_聯_tb.Text, KW數_tb.Text, 太陽開始_dtp.Text & " - " & 太陽結束_dtp.Text, 太_租金比_tb.Text, 太_出租_tb.Text, 太_承租_tb.Text, 饋線狀態_tb.Text, 並聯起組_tb.Text, 地主_tb.Text, 地址_tb.Text)

        MsgBox("新增完畢!")
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        If 太陽流水號_tb.Text = "" Then
            MsgBox("請先選擇 [太陽能承租檔案] 或是 [新增太陽能承租檔案]，才能執行後續動作!!")
            Exit Sub
        End If
        ' The update is keyed by the serial in 太陽流水號_tb, so the record being changed is the last
        ' one clicked or created.
        Call SQL_案件摘要太陽修改_改(太_出租_聯_tb.Text, 太_承租_聯_tb.Text, KW數_tb.Text, 太陽開始_dtp.Text & " - " & 太陽結束_dtp.Text, 太_租金比_tb.Text, 太_出租_tb.Text, 太_承租_tb.Text, 饋線狀態_tb.Text, 並聯起組_tb.Text, 太陽流水號_tb.Text, 地主_tb.Text, 地址_tb.Text)

        MsgBox("儲存完畢!")

        Call Set_清單()
    End Sub

    Private Sub 太陽刪除_bt_Click(sender As Object, e As EventArgs) Handles 太陽刪除_bt.Click
        If 太陽流水號_tb.Text = "" Then
            MsgBox("請先選擇 [太陽能承租檔案] 或是 [新增太陽能承租檔案]，才能執行後續動作!!")
            Exit Sub
        End If

        ' Deletion needs two confirmations: Yes in this dialog, then typing YES exactly.
        Dim result As DialogResult = MessageBox.Show("請確定是否要刪除選定的太陽能承租資料?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = DialogResult.Yes Then

        Else
            Exit Sub
        End If


        PA11 = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!")

        If PA11 = "YES" Then
            Call SQL_案件太陽刪除(太陽流水號_tb.Text)
            Call Set_清單()

            MsgBox("刪除完成!!")

        End If
    End Sub
    Private Shared Function 新增工作表(xlBook As Workbook) As Worksheet
        ' The sheet comes from the workbook's Worksheets collection, and the result is converted
        ' from Object to Worksheet on return.
        Return xlBook.Worksheets.Add()
    End Function

    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click
        ' With no record selected, the single-print option is disabled and only the dialog's other
        ' choices remain.
        If 太陽流水號_tb.Text = "" Then
            MsgBox("沒有選擇太陽能資訊表!")
            太陽能資訊表_列印選項.單印_bt.Enabled = False
            太陽能資訊表_列印選項.ShowDialog()
            太陽能資訊表_列印選項.BringToFront()
        Else
            太陽能資訊表_列印選項.單印_bt.Enabled = True
            太陽能資訊表_列印選項.ShowDialog()
            太陽能資訊表_列印選項.BringToFront()
        End If

        ' ShowDialog is modal, so printing runs only after the options dialog closes, whichever
        ' branch was taken.
        Call 真列印()

    End Sub

End Class
