' Creates and saves case summary records on this form. It starts a new case, confirms the case's
' main record, adds or deletes its land, building-block and solar rows, and imports an attachment.
' Each new record gets an ID made of a prefix, today's date as yyyyMMdd and a three-digit number
' one higher than the last three characters of the row dr.Read returns after a numbering query. 新增
' inserts the case at once and leaves the form in new-case mode, with the address editable and the
' case list disabled, until 確認新增 saves it. Land and block grid edits are written back row by row
' before adds, deletes and the final save.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the next case ID, clears every input, picks the picture database and inserts the new
    ''' case record at once. The record exists in the database before the user fills it in or
    ''' confirms it.
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        ' DTP1 holds today's date as yyyyMMdd and becomes the middle part of every ID built in
        ' this file.
        DTP1 = Format(Today, "yyyyMMdd")
        Call SQL_案件摘要流水()
        Dim NO1 As Integer
        ' The last three characters of the returned 流水號 are the sequence number. For a returned ID
        ' ending in "007", NO1 becomes 7 and the new ID ends in "-008".
        If dr.Read Then
            NO1 = Microsoft.VisualBasic.Right(dr("流水號").ToString, 3)
        Else
            ' With no row the count starts at 0, so the first ID ends in "001".
            NO1 = 0
        End If
        NO1 = NO1 + 1
        ' The sequence is padded to three digits: 8 becomes "-008" and 43 becomes "-043". From 100
        ' up the number is appended as it is.
        If NO1 < 10 Then
            流水號_tb.Text = "YS-" & DTP1 & "-00" & NO1
        ElseIf NO1 > 9 And NO1 < 100 Then
            流水號_tb.Text = "YS-" & DTP1 & "-0" & NO1
        ElseIf NO1 > 99 Then
            流水號_tb.Text = "YS-" & DTP1 & "-" & NO1
        End If
        地址_tb.ReadOnly = False
        清單1_dgv.Enabled = False
        地址_tb.Text = ""
        地址1_tb.Text = ""
        地址2_tb.Text = ""
        地址3_tb.Text = ""
        地主_tb.Text = ""
        用途_cb.Text = ""
        備註_tb.Text = ""
        土地租期_nud.Value = 0
        土地租金_nud.Value = 0
        月坪租金_nud.Value = 0
        保證月_nud.Value = 0
        保證金_nud.Value = 0
        太_出租_tb.Text = ""
        太_承租_tb.Text = ""
        ' Date pickers further down get a one-space custom format, so they show no date until the
        ' user sets one.
        KW數_tb.Text = ""
        太_租金比_tb.Text = ""
        附件1_pb.Image = Nothing
        附件_pb.Image = Nothing
        案件附件_dgv.DataSource = Nothing
        土地_dgv.DataSource = Nothing
        區塊_dgv.DataSource = Nothing
        承租_dgv.DataSource = Nothing
        附件_dgv.DataSource = Nothing
        區塊_cb.Text = ""
        坪數_nud.Value = 0
        承租客_tb.Text = ""
        聯絡人1_tb.Text = ""
        聯絡人2_tb.Text = ""
        聯絡人3_tb.Text = ""
        電話1_tb.Text = ""
        電話2_tb.Text = ""
        電話3_tb.Text = ""
        開發窗口_tb.Text = ""
        店長_tb.Text = ""
        面積_tb.Text = ""
        租金_nud.Value = 0 : 案件租期_nup.Value = 0 : 押金_nud.Value = 0 : 聯絡人_tb.Text = "" : 免租_nud.Value = 0
        製錶_tb.Text = gUserName
        建照_dtp.Format = DateTimePickerFormat.Custom
        建照_dtp.CustomFormat = " "
        執照_dtp.Format = DateTimePickerFormat.Custom
        執照_dtp.CustomFormat = " "
        太陽開始_dtp.Format = DateTimePickerFormat.Custom
        太陽開始_dtp.CustomFormat = " "
        太陽結束_dtp.Format = DateTimePickerFormat.Custom
        太陽結束_dtp.CustomFormat = " "
        免租開始1_dtp.Format = DateTimePickerFormat.Custom
        免租開始1_dtp.CustomFormat = " "
        免租結束1_dtp.Format = DateTimePickerFormat.Custom
        免租結束1_dtp.CustomFormat = " "
        免租開始_dtp.Format = DateTimePickerFormat.Custom
        免租開始_dtp.CustomFormat = " "
        免租結束_dtp.Format = DateTimePickerFormat.Custom
        免租結束_dtp.CustomFormat = " "
        租期開始1_dtp.Format = DateTimePickerFormat.Custom
        租期開始1_dtp.CustomFormat = " "
        租期結束1_dtp.Format = DateTimePickerFormat.Custom
        租期結束1_dtp.CustomFormat = " "
        租期開始_dtp.Format = DateTimePickerFormat.Custom
        租期開始_dtp.CustomFormat = " "
        租期結束_dtp.Format = DateTimePickerFormat.Custom
        租期結束_dtp.CustomFormat = " "
        租賃條件1開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件1開始_dtp.CustomFormat = " "
        租賃條件1結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件1結束_dtp.CustomFormat = " "
        租賃條件2開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件2開始_dtp.CustomFormat = " "
        租賃條件2結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件2結束_dtp.CustomFormat = " "
        租賃條件3開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件3開始_dtp.CustomFormat = " "
        租賃條件3結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件3結束_dtp.CustomFormat = " "
        租賃條件4開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件4開始_dtp.CustomFormat = " "
        租賃條件4結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件4結束_dtp.CustomFormat = " "
        租賃條件5開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件5開始_dtp.CustomFormat = " "
        租賃條件5結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件5結束_dtp.CustomFormat = " "
        租賃條件6開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件6開始_dtp.CustomFormat = " "
        租賃條件6結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件6結束_dtp.CustomFormat = " "
        租賃條件7開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件7開始_dtp.CustomFormat = " "
        租賃條件7結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件7結束_dtp.CustomFormat = " "
        簽約日_dtp.Format = DateTimePickerFormat.Custom
        簽約日_dtp.CustomFormat = " "
        保證金返還日_dtp.Format = DateTimePickerFormat.Custom
        保證金返還日_dtp.CustomFormat = " "
        興建保證金返還日_dtp.Format = DateTimePickerFormat.Custom
        興建保證金返還日_dtp.CustomFormat = " "
        暫定租賃期間開始_dtp.Format = DateTimePickerFormat.Custom
        暫定租賃期間開始_dtp.CustomFormat = " "
        暫定租賃期間結束_dtp.Format = DateTimePickerFormat.Custom
        暫定租賃期間結束_dtp.CustomFormat = " "
        實際租賃期間開始_dtp.Format = DateTimePickerFormat.Custom
        實際租賃期間開始_dtp.CustomFormat = " "
        實際租賃期間結束_dtp.Format = DateTimePickerFormat.Custom
        實際租賃期間結束_dtp.CustomFormat = " "
        土地租金1_nud.Value = 0
        土地租金2_nud.Value = 0
        土地租金3_nud.Value = 0
        土地租金4_nud.Value = 0
        土地租金5_nud.Value = 0
        土地租金6_nud.Value = 0
        土地租金7_nud.Value = 0
        暫定租賃期間_nud.Value = 0
        實際租賃期間_nud.Value = 0
        其他約定事項_tb.Text = ""
        面積土地_tb.Text = ""
        面積建物_tb.Text = ""
        高度_tb.Text = ""
        滴水高度_tb.Text = ""
        屋面方向_tb.Text = ""
        建照號碼_tb.Text = ""
        使用執照號碼_tb.Text = ""
        門牌_tb.Text = ""
        建號_tb.Text = ""
        '----------------------------------指定圖片庫-----------------------------------------------------------------
        Call SQL_資料庫選擇()
        ' Without a row from SQL_資料庫選擇, the form closes before SQL_案件摘要新增. In that case no case
        ' record is created and the ID built above is dropped.
        If dr.Read = True Then
            圖片庫 = dr("文件資料庫").ToString
        Else
            MsgBox("圖片資料庫已滿，請找系統管理員!!")
            Me.Close()
            Exit Sub
        End If
        ' The insert must follow the field reset and the choice of 圖片庫. Set_案件清單 then refreshes
        ' the case list so the new case appears in it.
        Call SQL_案件摘要新增()
        Call Set_案件清單()
    End Sub

    ''' <summary>
    ''' Saves the case's main record, the land and block grids and the solar fields. It then
    ''' rebuilds the block choices, clears the tenant inputs, refreshes the land and solar lists,
    ''' and finally runs the lease-condition save through its button.
    ''' </summary>
    Private Sub 確認新增_bt_Click(sender As Object, e As EventArgs) Handles 確認新增_bt.Click
        ' An empty 流水號 means neither a new case nor a selected case is loaded, so there is nothing
        ' to save.
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇 [案件資料] 或是 [新增案件資料]，才能執行後續動作!!")
            Exit Sub
        End If
        If 地址_tb.Text = "" Then
            MsgBox("[地址/地號] 不可以空白!!")
            Exit Sub
        End If
        ' Saves directly when the maker field is empty or is the current user. Any other maker
        ' saves only when CC(14) is True. The land, block and solar saves below run either way,
        ' unless 確認新增 refused a duplicate address (it clears 地址_tb): the click ends there.
        If 製錶_tb.Text = "" Or 製錶_tb.Text = gUserName Then
            Call 確認新增()
        Else
            If CC(14) = True Then : Call 確認新增() : End If
        End If
        If 地址_tb.Text = "" Then Exit Sub
        Call 土地存檔()
        Call 建坪存檔()

        ' The solar fields, including 綠能編號_tb, are written with the date range joined as "start -
        ' end".
        Call SQL_案件摘要太陽修改(太_出租_聯_tb.Text, 太_承租_聯_tb.Text, KW數_tb.Text, 太陽開始_dtp.Text & " - " & 太陽結束_dtp.Text, 太_租金比_tb.Text, 太_出租_tb.Text, 太_承租_tb.Text, 饋線狀態_tb.Text, 並聯起組_tb.Text, 綠能編號_tb.Text)
        ' 區塊_cb is refilled with a blank first entry and then each 建坪編號 of this case. The blank
        ' entry lets the box be left unset.
        Call SQL_建坪類別(流水號_tb.Text)
        區塊_cb.Items.Clear()
        區塊_cb.Items.Add("")
        Do Until dr.Read = False
            區塊_cb.Items.Add(dr("建坪編號"))
        Loop
        ' conn is closed only after the loop has read every row.
        conn.Close()
        地址_tb.ReadOnly = True
        清單1_dgv.Enabled = True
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
        Call Set_土地清單()
        ' After the lists are refreshed, the lease-condition button's click handler is triggered
        ' as the last step of the save.
        Call Set_太陽清單()
        租賃條件存檔_bt.PerformClick()
    End Sub
    ''' <summary>
    ''' Writes the case's main fields through SQL_案件摘要修改. 清單1_dgv is disabled only from 新增_bt_Click
    ''' until the end of 確認新增_bt_Click. The duplicate-address check therefore runs for a newly
    ''' created case, and editing an existing case skips it.
    ''' </summary>
    Private Sub 確認新增()
        If 清單1_dgv.Enabled = False Then
            Call SQL_案件摘要驗證(地址_tb.Text)
            ' Any row from SQL_案件摘要驗證 counts as a duplicate. The address boxes are cleared so the
            ' caller can tell the save was refused.
            If dr.Read Then
                MsgBox("[地址/地號]重複，無法新增[地址/地號]資料!!")
                地址_tb.Text = ""
                地址1_tb.Text = ""
                地址2_tb.Text = ""
                地址3_tb.Text = ""
                Exit Sub
            End If
        End If
        ' Each period is saved as one string, start and end joined with " - ". Pickers left blank
        ' still contribute their displayed text.
        Call SQL_案件摘要修改(地址_tb.Text, 地主_tb.Text, 聯絡人_tb.Text, 用途_cb.Text, 土地租期_nud.Value, 租期開始_dtp.Text & " - " & 租期結束_dtp.Text, 土地租金_nud.Value, 月坪租金_nud.Value, 保證月_nud.Value, 保證金_nud.Value, 免租_nud.Value, 免租開始_dtp.Text & " - " & 免租結束_dtp.Text, 建照_dtp.Text, 執照_dtp.Text, 備註_tb.Text, 鄰近地址_tb.Text, 所有權人_tb.Text, 承租公司名_tb.Text, 使用分區_tb.Text, 建蔽容積率_tb.Text, 起造人_tb.Text, 流水號_tb.Text, 郵遞區號_tb.Text)
        Call Set_案件清單()
        MsgBox("存檔完成!!")
        Exit Sub

    End Sub
    ''' <summary>
    ''' Writes every row of 土地_dgv back to the database, reading each cell by its column header
    ''' name. It then saves the detail fields of the land record in the boxes, if one is selected.
    ''' With an empty grid only the detail save can run.
    ''' </summary>
    Private Sub 土地存檔()
        For i = 0 To 土地_dgv.Rows.Count - 1
            Dim SQL_面積編號 As String = 土地_dgv.Rows(i).Cells("面積編號").Value.ToString
            Dim SQL_土地面積 As String = 土地_dgv.Rows(i).Cells("土地面積(平米)").Value.ToString
            Dim SQL_坪數 As String = 土地_dgv.Rows(i).Cells("坪數").Value.ToString
            Dim SQL_地主 As String
            Dim SQL_流水號 As String = 土地_dgv.Rows(i).Cells("流水號").Value.ToString
            SQL_地主 = 土地_dgv.Rows(i).Cells("地主").Value.ToString
            Call SQL_案件土地修改(SQL_面積編號, SQL_土地面積, SQL_坪數, SQL_地主, SQL_流水號)
        Next
        ' The detail fields belong to the land record named by 土地編號_tb. With no land record chosen
        ' they are not saved.
        If 土地編號_tb.Text = "" Then
            Exit Sub
        End If
        Call SQL_案件土地修改1(興建保證金_nud.Text, 保證金返還日_dtp.Text, 興建保證金返還日_dtp.Text, 暫定租賃期間開始_dtp.Text & " - " & 暫定租賃期間結束_dtp.Text, 實際租賃期間開始_dtp.Text & " - " & 實際租賃期間結束_dtp.Text, 興建保證月_nud.Text, 暫定租賃期間_nud.Text, 實際租賃期間_nud.Text)
    End Sub

    ''' <summary>
    ''' Saves the land grid first, so edits already typed into it are written before the list is
    ''' refreshed. It then builds a "YT-" land ID and inserts the new land record.
    ''' </summary>
    Private Sub 土地新增_bt_Click(sender As Object, e As EventArgs) Handles 土地新增_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇 [案件資料] 或是 [新增案件資料]，才能執行後續動作!!")
            Exit Sub
        End If
        ' Runs before numbering, so a click without a case does not save anything.
        Call 土地存檔()
        DTP1 = Format(Today, "yyyyMMdd")
        Call SQL_案件土地流水()
        Dim NO1 As Integer
        If dr.Read Then
            NO1 = Microsoft.VisualBasic.Right(dr("流水號").ToString, 3)
        Else
            NO1 = 0
        End If
        NO1 = NO1 + 1
        If NO1 < 10 Then
            土地編號_tb.Text = "YT-" & DTP1 & "-00" & NO1
        ElseIf NO1 > 9 And NO1 < 100 Then
            土地編號_tb.Text = "YT-" & DTP1 & "-0" & NO1
        ElseIf NO1 > 99 Then
            土地編號_tb.Text = "YT-" & DTP1 & "-" & NO1
        End If
        ' The new land record takes the current values of the detail fields and 土地區塊_tb.
        Call SQL_案件土地清單新增(興建保證金_nud.Text, 保證金返還日_dtp.Text, 興建保證金返還日_dtp.Text, 暫定租賃期間開始_dtp.Text & " - " & 暫定租賃期間結束_dtp.Text, 實際租賃期間開始_dtp.Text & " - " & 實際租賃期間結束_dtp.Text, 土地區塊_tb.Text, 興建保證月_nud.Text, 暫定租賃期間_nud.Text, 實際租賃期間_nud.Text)
        Call Set_土地清單()
    End Sub

    ''' <summary>
    ''' Deletes the selected land record after two confirmations. It needs both a case and a land
    ''' record chosen.
    ''' </summary>
    Private Sub 土地刪除_bt_Click(sender As Object, e As EventArgs) Handles 土地刪除_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇 [案件資料] 或是 [新增案件資料]，才能執行後續動作!!")
            Exit Sub
        End If
        If 土地編號_tb.Text = "" Then
            MsgBox("請先選擇 [土地資料] 或是 [新增土地資料]，才能執行後續動作!!")
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("請確定是否要刪除選定的土地資料?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            ' A second, typed confirmation: anything other than exactly YES aborts, including the
            ' empty string returned when the box is cancelled.
            PA11 = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!")
            If PA11 = "YES" Then
                ' The grid is saved before the delete, so edits to the other rows survive the list
                ' refresh.
                Call 土地存檔()
                Call SQL_案件土地刪除()
                Call Set_土地清單()
                MsgBox("刪除完成!!")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the block grid, then builds a block ID with the same date-and-sequence scheme and
    ''' inserts a new block.
    ''' </summary>
    Private Sub 區塊新增_bt_Click(sender As Object, e As EventArgs) Handles 區塊新增_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇 [案件資料] 或是 [新增案件資料]，才能執行後續動作!!")
            Exit Sub
        End If
        Call 建坪存檔()

        DTP1 = Format(Today, "yyyyMMdd")
        Call SQL_案件建坪流水()
        Dim NO1 As Integer
        If dr.Read Then
            NO1 = Microsoft.VisualBasic.Right(dr("流水號").ToString, 3)
        Else
            NO1 = 0
        End If

        NO1 = NO1 + 1
        If NO1 < 10 Then
            建坪編號_tb.Text = "YS-" & DTP1 & "-00" & NO1
        ElseIf NO1 > 9 And NO1 < 100 Then
            建坪編號_tb.Text = "YS-" & DTP1 & "-0" & NO1
        ElseIf NO1 > 99 Then
            建坪編號_tb.Text = "YS-" & DTP1 & "-" & NO1
        End If
        ' The new ID is placed in 建坪編號_tb before SQL_案件建坪清單新增 and the refresh of the block list.
        Call SQL_案件建坪清單新增()
        Call Set_區塊清單()
    End Sub

    ''' <summary>
    ''' Deletes the selected block after two confirmations, and saves the grid first like the land
    ''' delete.
    ''' </summary>
    Private Sub 區塊刪除_bt_Click(sender As Object, e As EventArgs) Handles 區塊刪除_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇 [案件資料] 或是 [新增案件資料]，才能執行後續動作!!")
            Exit Sub
        End If
        If 建坪編號_tb.Text = "" Then
            MsgBox("請先選擇 [建坪資料] 或是 [新增建坪資料]，才能執行後續動作!!")
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("請確定是否要刪除選定的建坪資料?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            PA11 = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!")
            If PA11 = "YES" Then
                Call 建坪存檔()
                Call SQL_案件建坪刪除()
                Call Set_區塊清單()
                MsgBox("刪除完成!!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes each row of 區塊_dgv back by column header name. Set_承租清單 runs once per row inside the
    ''' loop, so with no block rows the tenant list is not refreshed here.
    ''' </summary>
    Private Sub 建坪存檔()
        For i = 0 To 區塊_dgv.Rows.Count - 1
            Dim SQL_建坪編號 As String = 區塊_dgv.Rows(i).Cells("建坪編號").Value.ToString
            Dim SQL_備註 As String = 區塊_dgv.Rows(i).Cells("備註").Value.ToString
            Dim SQL_坪數 As String = 區塊_dgv.Rows(i).Cells("坪數").Value.ToString
            Dim SQL_面寬 As String = 區塊_dgv.Rows(i).Cells("面寬(米)").Value.ToString
            Dim SQL_深度 As String = 區塊_dgv.Rows(i).Cells("深度(米)").Value.ToString
            Dim SQL_流水號 As String = 區塊_dgv.Rows(i).Cells("流水號").Value.ToString
            Call SQL_案件建坪修改(SQL_建坪編號, SQL_備註, SQL_坪數, SQL_面寬, SQL_深度, SQL_流水號)
            Call Set_承租清單()
        Next
    End Sub

    ''' <summary>
    ''' Builds an "SP-" solar ID and inserts a solar record for the current case from the solar
    ''' fields. Unlike the land and block adds, no grid save runs first.
    ''' </summary>
    Private Sub 太陽新增_bt_Click(sender As Object, e As EventArgs) Handles 太陽新增_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇 [案件資料] 或是 [新增案件資料]，才能執行後續動作!!")
            Exit Sub
        End If
        DTP1 = Format(Today, "yyyyMMdd")
        Call SQL_案件太陽流水()
        Dim NO1 As Integer
        If dr.Read Then
            NO1 = Microsoft.VisualBasic.Right(dr("流水號").ToString, 3)
        Else
            NO1 = 0
        End If
        NO1 = NO1 + 1
        If NO1 < 10 Then
            綠能編號_tb.Text = "SP-" & DTP1 & "-00" & NO1
        ElseIf NO1 > 9 And NO1 < 100 Then
            綠能編號_tb.Text = "SP-" & DTP1 & "-0" & NO1
        ElseIf NO1 > 99 Then
            綠能編號_tb.Text = "SP-" & DTP1 & "-" & NO1
        End If
        ' The case 流水號 and the new 綠能編號 are passed explicitly along with the solar fields, and the
        ' date range is joined as "start - end".
        Call SQL_案件太陽清單新增(流水號_tb.Text, 綠能編號_tb.Text, 太_出租_聯_tb.Text, 太_承租_聯_tb.Text, KW數_tb.Text, 太陽開始_dtp.Text & " - " & 太陽結束_dtp.Text, 太_租金比_tb.Text, 太_出租_tb.Text, 太_承租_tb.Text, 饋線狀態_tb.Text, 並聯起組_tb.Text)
        Call Set_太陽清單()
    End Sub

    ''' <summary>
    ''' Deletes the solar record named in 綠能編號_tb after the same Yes dialog and typed YES check.
    ''' </summary>
    Private Sub 太陽刪除_bt_Click(sender As Object, e As EventArgs) Handles 太陽刪除_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇 [案件資料] 或是 [新增案件資料]，才能執行後續動作!!")
            Exit Sub
        End If
        If 綠能編號_tb.Text = "" Then
            MsgBox("請先選擇 [太陽能承租檔案] 或是 [新增太陽能承租檔案]，才能執行後續動作!!")
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("請確定是否要刪除選定的太陽能承租資料?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            PA11 = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!")
            If PA11 = "YES" Then
                ' Only the record whose ID is in 綠能編號_tb is passed to the delete.
                Call SQL_案件太陽刪除(綠能編號_tb.Text)
                Call Set_太陽清單()
                MsgBox("刪除完成!!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick one image or PDF, previews an image, and stores the file in the system
    ''' under a new "IM-" attachment ID.
    ''' </summary>
    Private Sub 讀取資料夾路徑1_bt_Click(sender As Object, e As EventArgs) Handles 讀取資料夾路徑1_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        開啟檔案.Filter = "圖片文件 (*.jpg; *.jpeg; *.png; *.bmp)|*.jpg;*.jpeg;*.png;*.bmp|PDF文件 (*.pdf)|*.pdf"
        開啟檔案.Title = "選擇 圖片或PDF 文件"
        開啟檔案.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)

        ' Nothing happens if the dialog is cancelled.
        If 開啟檔案.ShowDialog() = DialogResult.OK Then
            Try
                ' The file type is judged by the last three characters, taken in lower case, so
                ' "pdf", "PDF" or "Pdf" skips the preview and is stored as "pdf".
                PA2 = LCase(Microsoft.VisualBasic.Right(開啟檔案.FileName, 3))
                ' The image is read from the file's bytes, so the file is not kept open and locked.
                If PA2 <> "pdf" Then '如果是圖片
                    附件1_pb.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(開啟檔案.FileName)))
                    附件1_pb.SizeMode = PictureBoxSizeMode.Zoom
                End If
                ' The attachment ID follows the same scheme: a returned ID ending in "041" yields
                ' "IM-" plus the date plus "-042".
                DTP1 = Format(Today, "yyyyMMdd")
                Dim NO2 As Integer
                Dim NO3 As String = ""
                ' SQL_連線字串_圖片資料庫 runs before the number lookup and the import, so both follow it.
                Call SQL_連線字串_圖片資料庫()
                Call SQL_案件摘要附件流水驗證()
                If dr.Read Then
                    NO2 = Microsoft.VisualBasic.Right(dr("流水號").ToString, 3)
                Else
                    NO2 = 0
                End If
                NO2 = NO2 + 1
                If NO2 < 10 Then
                    NO3 = "IM-" & DTP1 & "-00" & NO2
                ElseIf NO2 > 9 And NO2 < 100 Then
                    NO3 = "IM-" & DTP1 & "-0" & NO2
                ElseIf NO2 > 99 Then
                    NO3 = "IM-" & DTP1 & "-" & NO2
                End If
                ' The new ID goes into PA1 and the chosen path into PA49 before SQL_案件摘要入系統 runs,
                ' so both must be set first.
                PA1 = NO3
                PA49 = 開啟檔案.FileName
                Call SQL_案件摘要入系統()

                計算分流1.Enabled = True


                ' 計算分流1 is enabled only when every step above has succeeded.
                MsgBox("附件導入系統完成!!")

            Catch ex As Exception
                ' A failure in reading the image, numbering or importing ends up here. The import
                ' is then not confirmed and 計算分流1 stays as it was.
                MessageBox.Show("無法加載圖片: " & ex.Message, "錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


        End If
    End Sub
End Class
