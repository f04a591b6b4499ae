' Manages the lease side of the case summary form: choosing a block fills its size fields from
' 區塊_dgv, and buttons add, save and delete lease records and their rent details and import or
' delete image attachments. Database work goes through SQL_ routines that share state with the
' handlers through fields: DTP1 carries the date stamp, PA1 and PA49 carry attachment data, PA11
' holds the typed confirmation, and dr is read right after each SQL_ call that fills it.
' Attachment routines run only after SQL_連線字串_圖片資料庫() has been called. The 清除 buttons blank date
' pickers by showing a single space, and the MouseDown handlers bring back a yyyy/MM/dd display.
Imports System.Data.SqlClient

Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the attachment named in 附件編碼1_lb for the current case. It needs a case and an
    ''' attachment to be selected, and it asks for two confirmations before anything is removed.
    ''' </summary>
    Private Sub 刪除附件1_bt_Click(sender As Object, e As EventArgs) Handles 刪除附件1_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 附件編碼1_lb.Text = "" Then
            MsgBox("請先選擇附件!!")
            Exit Sub
        End If

        Dim sResult As DialogResult = MessageBox.Show("請確定是否要刪除選定的案件附件?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If sResult = DialogResult.Yes Then
            ' Only the exact text "YES" goes on. Any other text aborts with no message, and so
            ' does Cancel, which makes InputBox return an empty string.
            PA11 = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!")
            If PA11 = "YES" Then
                ' The connection must be switched to the image database before the delete routine
                ' runs, so that the delete goes to that store.
                SQL_連線字串_圖片資料庫()
                SQL_案件摘要附件刪除()
                計算分流1.Enabled = True
                MsgBox("刪除完成!!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The three fields are cleared first, so a block text that matches no grid row leaves them
    ''' blank rather than showing the previous block's values.
    ''' </summary>
    Private Sub 區塊_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 區塊_cb.SelectedIndexChanged
        坪數_nud.Value = 0
        承租區塊編號_lb.Text = ""
        面積_tb.Text = ""

        ' The rows are scanned in order and the first row whose 建坪編號 equals the combo text wins.
        ' For example, 坪數 30, 面寬 5 and 深度 20 give "30 坪 / 面寬5 (米) / 深度20 (米)". The matched 坪數 cell
        ' must hold a number within 坪數_nud's range, or setting Value throws.
        For rowCnt = 0 To 區塊_dgv.Rows.Count - 1
            If (區塊_cb.Text = 區塊_dgv.Rows(rowCnt).Cells("建坪編號").Value.ToString()) Then
                坪數_nud.Value = CDbl(區塊_dgv.Rows(rowCnt).Cells("坪數").Value.ToString())
                承租區塊編號_lb.Text = 區塊_dgv.Rows(rowCnt).Cells("流水號").Value.ToString()
                面積_tb.Text = 區塊_dgv.Rows(rowCnt).Cells("坪數").Value.ToString() + " 坪 / 面寬" + 區塊_dgv.Rows(rowCnt).Cells("面寬(米)").Value.ToString() + " (米) / 深度" + 區塊_dgv.Rows(rowCnt).Cells("深度(米)").Value.ToString() + " (米)"
                Exit For
            End If
        Next rowCnt
    End Sub
    ''' <summary>
    ''' Adds a lease for the selected case, block, customer and status. It derives the next lease
    ''' number, inserts the row and reloads the lease list.
    ''' </summary>
    Private Sub 承租新增_bt_Click(sender As Object, e As EventArgs) Handles 承租新增_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租區塊編號_lb.Text = "" Then
            MsgBox("請先選擇 [區塊]，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 客戶流水_tb.Text = "" Then
            MsgBox("請先選擇 [客戶]，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租狀態_cb.Text = "" Then
            MsgBox("請先選擇 [承租狀態]，才能繼續後續的操作!!")
            Exit Sub
        End If

        ' DTP1 is the shared date stamp in yyyyMMdd form. It becomes the middle part of the new
        ' YD- number.
        DTP1 = Format(Today(), "yyyyMMdd")
        SQL_案件承租流水()
        Dim 承租_int As Integer
        ' The number continues from the last three characters of the 流水號 that SQL_案件承租流水 returns.
        ' For example, "...-007" gives 7, and the next number is 8. With no row, numbering starts
        ' at 1.
        If dr.Read() Then
            承租_int = Microsoft.VisualBasic.Right(dr.Item("流水號").ToString, 3)
        Else
            承租_int = 0
        End If
        承租_int += 1
        ' The number is padded to three digits: 8 becomes "-008" and 42 becomes "-042". Past 999
        ' it is written with four digits, and reading that back takes only its last three digits.
        If 承租_int < 10 Then
            承租編號_tb.Text = "YD-" & DTP1 & "-00" & 承租_int
        ElseIf 承租_int > 9 And 承租_int < 100 Then
            承租編號_tb.Text = "YD-" & DTP1 & "-0" & 承租_int
        ElseIf 承租_int > 99 Then
            承租編號_tb.Text = "YD-" & DTP1 & "-" & 承租_int
        End If

        ' The status sent to the database is only the first character of the combo text. The empty
        ' check above keeps Substring(0, 1) from throwing.
        Dim 承租狀態_st As String
        承租狀態_st = 承租狀態_cb.Text.Substring(0, 1)

        SQL_案件承租清單新增(承租狀態_st)
        Set_承租清單()
    End Sub
    ''' <summary>
    ''' Saves the selected lease. It updates the lease row with its status, then updates or inserts
    ''' that lease's rent detail row, and finally reloads the list.
    ''' </summary>
    Private Sub 承租存檔_bt_Click(sender As Object, e As EventArgs) Handles 承租存檔_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租區塊編號_lb.Text = "" Then
            MsgBox("請先選擇 [區塊]，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 客戶流水_tb.Text = "" Then
            MsgBox("請先選擇 [客戶]，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租編號_tb.Text = "" Then
            MsgBox("請先選擇 [承租資料] 或是 [新增承租資料]，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租狀態_cb.Text = "" Then
            MsgBox("請先選擇 [承租狀態]，才能繼續後續的操作!!")
            Exit Sub
        End If

        Dim 承租狀態_st As String
        承租狀態_st = 承租狀態_cb.Text.Substring(0, 1)

        SQL_案件承租清單修改(承租狀態_st)

        ' The detail row is looked up by case number and lease number. The lease number is passed
        ' in two argument positions.
        SQL_案件承租明細查詢(流水號_tb.Text, 承租編號_tb.Text, 承租編號_tb.Text)
        ' An existing detail row for this case and lease is updated under its own 流水號.
        ' Otherwise a new YTK id is built and a new row is inserted.
        If dr.Read() Then
            ' Each period is stored as "start - end", built from the two pickers' Text. So the
            ' stored text follows whatever display format each picker has at save time.
            Dim 租金明細1_st As String = 租金明細1開始_dtp.Text & " - " & 租金明細1結束_dtp.Text
            Dim 租金明細2_st As String = 租金明細2開始_dtp.Text & " - " & 租金明細2結束_dtp.Text
            Dim 租金明細3_st As String = 租金明細3開始_dtp.Text & " - " & 租金明細3結束_dtp.Text
            Dim 租金明細4_st As String = 租金明細4開始_dtp.Text & " - " & 租金明細4結束_dtp.Text
            Dim 租金明細5_st As String = 租金明細5開始_dtp.Text & " - " & 租金明細5結束_dtp.Text
            ' The amounts go in as the NumericUpDown values turned to strings, so a value of 12000
            ' is stored as "12000".
            Dim 租金金額1_st As String = 租金金額1_nud.Value.ToString
            Dim 租金金額2_st As String = 租金金額2_nud.Value.ToString
            Dim 租金金額3_st As String = 租金金額3_nud.Value.ToString
            Dim 租金金額4_st As String = 租金金額4_nud.Value.ToString
            Dim 租金金額5_st As String = 租金金額5_nud.Value.ToString

            ' dr.Item("流水號") is read while dr is still on the matched row. The update is therefore
            ' keyed by the existing detail row's own number.
            SQL_案件承租明細修改(流水號_tb.Text, 承租編號_tb.Text, dr.Item("流水號"), 租金明細1_st, 租金明細2_st, 租金明細3_st, 租金明細4_st, 租金明細5_st, 租金金額1_st, 租金金額2_st, 租金金額3_st, 租金金額4_st, 租金金額5_st)
        Else
            ' The last detail number is fetched to derive the next YTK number.
            SQL_案件土地_租金明細_讀取最後一筆流水號()
            Dim 土地租金明細_st As String
            ' With no earlier row, a seed ending in "-00000" is used, so the first number made
            ' today ends in 00001.
            If dr.Read() Then
                土地租金明細_st = dr.Item(0).ToString
            Else
                土地租金明細_st = "YTK-" & System.DateTime.Now.Year.ToString().PadLeft(4, "0"c) & System.DateTime.Now.Month.ToString().PadLeft(2, "0"c) & System.DateTime.Now.Day.ToString().PadLeft(2, "0"c) & "-00000"
            End If

            ' Only the last five characters are parsed, and they must be digits or Integer.Parse
            ' throws. For example, "...00042" becomes 43, and the new number is "YTK-" plus
            ' today's yyyyMMdd plus "00043", with no hyphen before the digits.
            Dim 土地租金明細_int As Integer
            土地租金明細_int = Integer.Parse(土地租金明細_st.Substring(土地租金明細_st.Length - 5))
            土地租金明細_int += 1
            土地租金明細_st = "YTK-" & System.DateTime.Now.Year.ToString().PadLeft(4, "0"c) & System.DateTime.Now.Month.ToString().PadLeft(2, "0"c) & System.DateTime.Now.Day.ToString().PadLeft(2, "0"c) & 土地租金明細_int.ToString.PadLeft(5, "0"c)

            ' These strings are built the same way as in the update branch, so both paths store
            ' the same format.
            Dim 租金明細1_st As String = 租金明細1開始_dtp.Text & " - " & 租金明細1結束_dtp.Text
            Dim 租金明細2_st As String = 租金明細2開始_dtp.Text & " - " & 租金明細2結束_dtp.Text
            Dim 租金明細3_st As String = 租金明細3開始_dtp.Text & " - " & 租金明細3結束_dtp.Text
            Dim 租金明細4_st As String = 租金明細4開始_dtp.Text & " - " & 租金明細4結束_dtp.Text
            Dim 租金明細5_st As String = 租金明細5開始_dtp.Text & " - " & 租金明細5結束_dtp.Text
            Dim 租金金額1_st As String = 租金金額1_nud.Value.ToString
            Dim 租金金額2_st As String = 租金金額2_nud.Value.ToString
            Dim 租金金額3_st As String = 租金金額3_nud.Value.ToString
            Dim 租金金額4_st As String = 租金金額4_nud.Value.ToString
            Dim 租金金額5_st As String = 租金金額5_nud.Value.ToString

            ' The lease number is passed twice, as the second and the last argument.
            SQL_案件承租明細新增(流水號_tb.Text, 承租編號_tb.Text, 土地租金明細_st, 租金明細1_st, 租金明細2_st, 租金明細3_st, 租金明細4_st, 租金明細5_st, 租金金額1_st, 租金金額2_st, 租金金額3_st, 租金金額4_st, 租金金額5_st, 承租編號_tb.Text)
        End If

        ' The list is reloaded so the grid shows the saved status and details.
        Set_承租清單()

        MsgBox("存檔完成!!")
    End Sub
    ''' <summary>
    ''' Deletes the selected lease after the same checks as saving and a two-step confirmation, then
    ''' clears the lease fields on the form.
    ''' </summary>
    Private Sub 承租刪除_bt_Click(sender As Object, e As EventArgs) Handles 承租刪除_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租區塊編號_lb.Text = "" Then
            MsgBox("請先選擇 [區塊]，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 客戶流水_tb.Text = "" Then
            MsgBox("請先選擇 [客戶]，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租編號_tb.Text = "" Then
            MsgBox("請先選擇 [承租資料] 或是 [新增承租資料]，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租狀態_cb.Text = "" Then
            MsgBox("請先選擇 [承租狀態]，才能繼續後續的操作!!")
            Exit Sub
        End If

        Dim sResult As DialogResult = MessageBox.Show("請確定是否要刪除選定的承租資料?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If sResult = DialogResult.Yes Then
            PA11 = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!")
            If PA11 = "YES" Then
                ' The list is reloaded right after the delete, before the fields are cleared.
                SQL_案件承租清單刪除()
                Set_承租清單()
                MsgBox("刪除完成!!")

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
            End If
        End If
    End Sub
    ''' <summary>
    ''' Imports an image as an attachment of the selected lease. It shows the image, gives it a new
    ''' IM- number and passes the number and file path to SQL_案件承租入系統.
    ''' </summary>
    Private Sub 讀取資料夾路徑_bt_Click(sender As Object, e As EventArgs) Handles 讀取資料夾路徑_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 承租編號_tb.Text = "" Then
            MsgBox("請先選擇承租資料，才能繼續後續的操作!!")
            Exit Sub
        End If

        開啟檔案.Filter = "圖片文件 (*.jpg; *.jpeg; *.png; *.bmp)|*.jpg;*.jpeg;*.png;*.bmp"
        開啟檔案.Title = "選擇圖片文件"
        開啟檔案.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures)
        ' The rest runs only when the user picks a file. Cancel leaves the picture box and the
        ' database unchanged.
        If 開啟檔案.ShowDialog() = DialogResult.OK Then
            ' A failure while loading the image or in any of the database steps inside this Try
            ' ends in the error box below.
            Try
                ' 加載並顯示圖片
                附件_pb.Image = Image.FromFile(開啟檔案.FileName)
                附件_pb.SizeMode = PictureBoxSizeMode.Zoom ' 設置圖片顯示模式
                ' DTP1 is refreshed here because the attachment number uses today's date.
                DTP1 = Format(Today(), "yyyyMMdd")
                Dim 附件_int As Integer
                Dim 附件_st As String = ""
                ' The image-database connection is set before the serial check, so the check reads
                ' that database's attachments.
                SQL_連線字串_圖片資料庫()
                SQL_案件承租附件流水驗證()
                If dr.Read() Then
                    附件_int = Microsoft.VisualBasic.Right(dr.Item("流水號").ToString, 3)
                Else
                    附件_int = 0
                End If
                附件_int += 1
                ' This follows the same three-digit padding as the lease number. For example, a
                ' last serial ending in "012" gives "IM-" plus DTP1 plus "-013".
                If 附件_int < 10 Then
                    附件_st = "IM-" & DTP1 & "-00" & 附件_int
                ElseIf 附件_int > 9 And 附件_int < 100 Then
                    附件_st = "IM-" & DTP1 & "-0" & 附件_int
                ElseIf 附件_int > 99 Then
                    附件_st = "IM-" & DTP1 & "-" & 附件_int
                End If
                ' PA1 and PA49 are the shared fields that SQL_案件承租入系統 takes its input from. They
                ' must be set before that call.
                PA1 = 附件_st
                PA49 = 開啟檔案.FileName
                SQL_案件承租入系統()
                計算分流2.Enabled = True
                MsgBox("附件導入系統完成!!")
            Catch ex As Exception
                ' ex.Message is shown to the user, and the handler then returns without
                ' rethrowing.
                MessageBox.Show("無法加載圖片: " & ex.Message, "錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' This delete works like the one for attachment 1, but it uses 附件編碼_lb and enables 計算分流2.
    ''' </summary>
    Private Sub 刪除附件_bt_Click(sender As Object, e As EventArgs) Handles 刪除附件_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("請先選擇案件資料，才能繼續後續的操作!!")
            Exit Sub
        End If
        If 附件編碼_lb.Text = "" Then
            MsgBox("請先選擇附件!!")
            Exit Sub
        End If


        Dim sResult As DialogResult = MessageBox.Show("請確定是否要刪除選定的案件附件?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If sResult = DialogResult.Yes Then
            PA11 = InputBox("請輸入大寫 [YES]，並按下確認來刪除資料!!")
            If PA11 = "YES" Then
                SQL_連線字串_圖片資料庫()
                SQL_案件承租附件刪除()
                計算分流2.Enabled = True
                MsgBox("刪除完成!!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setting Format to Custom with a CustomFormat of a single space makes the picker show blank.
    ''' The picker's Value itself is not changed.
    ''' </summary>
    Private Sub 清除1_bt_Click(sender As Object, e As EventArgs) Handles 清除1_bt.Click
        租期開始_dtp.Format = DateTimePickerFormat.Custom
        租期開始_dtp.CustomFormat = " "
        租期結束_dtp.Format = DateTimePickerFormat.Custom
        租期結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除2_bt_Click(sender As Object, e As EventArgs) Handles 清除2_bt.Click
        免租開始_dtp.Format = DateTimePickerFormat.Custom
        免租開始_dtp.CustomFormat = " "
        免租結束_dtp.Format = DateTimePickerFormat.Custom
        免租結束_dtp.CustomFormat = " "
    End Sub
    ''' <summary>
    ''' Single-picker version of the same blanking.
    ''' </summary>
    Private Sub 清除3_bt_Click(sender As Object, e As EventArgs) Handles 清除3_bt.Click
        建照_dtp.Format = DateTimePickerFormat.Custom
        建照_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除4_bt_Click(sender As Object, e As EventArgs) Handles 清除4_bt.Click
        執照_dtp.Format = DateTimePickerFormat.Custom
        執照_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除5_bt_Click(sender As Object, e As EventArgs) Handles 清除5_bt.Click
        太陽開始_dtp.Format = DateTimePickerFormat.Custom
        太陽開始_dtp.CustomFormat = " "
        太陽結束_dtp.Format = DateTimePickerFormat.Custom
        太陽結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除6_bt_Click(sender As Object, e As EventArgs) Handles 清除6_bt.Click
        租期開始1_dtp.Format = DateTimePickerFormat.Custom
        租期開始1_dtp.CustomFormat = " "
        租期結束1_dtp.Format = DateTimePickerFormat.Custom
        租期結束1_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除7_bt_Click(sender As Object, e As EventArgs) Handles 清除7_bt.Click
        免租開始1_dtp.Format = DateTimePickerFormat.Custom
        免租開始1_dtp.CustomFormat = " "
        免租結束1_dtp.Format = DateTimePickerFormat.Custom
        免租結束1_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除8_bt_Click(sender As Object, e As EventArgs) Handles 清除8_bt.Click
        暫定租賃期間開始_dtp.Format = DateTimePickerFormat.Custom
        暫定租賃期間開始_dtp.CustomFormat = " "
        暫定租賃期間結束_dtp.Format = DateTimePickerFormat.Custom
        暫定租賃期間結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除9_bt_Click(sender As Object, e As EventArgs) Handles 清除9_bt.Click
        實際租賃期間開始_dtp.Format = DateTimePickerFormat.Custom
        實際租賃期間開始_dtp.CustomFormat = " "
        實際租賃期間結束_dtp.Format = DateTimePickerFormat.Custom
        實際租賃期間結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除10_bt_Click(sender As Object, e As EventArgs) Handles 清除10_bt.Click
        租賃條件1開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件1開始_dtp.CustomFormat = " "
        租賃條件1結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件1結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除11_bt_Click(sender As Object, e As EventArgs) Handles 清除11_bt.Click
        租賃條件2開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件2開始_dtp.CustomFormat = " "
        租賃條件2結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件2結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除12_bt_Click(sender As Object, e As EventArgs) Handles 清除12_bt.Click
        租賃條件3開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件3開始_dtp.CustomFormat = " "
        租賃條件3結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件3結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除13_bt_Click(sender As Object, e As EventArgs) Handles 清除13_bt.Click
        租賃條件4開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件4開始_dtp.CustomFormat = " "
        租賃條件4結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件4結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除14_bt_Click(sender As Object, e As EventArgs) Handles 清除14_bt.Click
        租賃條件5開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件5開始_dtp.CustomFormat = " "
        租賃條件5結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件5結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除15_bt_Click(sender As Object, e As EventArgs) Handles 清除15_bt.Click
        租賃條件6開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件6開始_dtp.CustomFormat = " "
        租賃條件6結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件6結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除16_bt_Click(sender As Object, e As EventArgs) Handles 清除16_bt.Click
        租賃條件7開始_dtp.Format = DateTimePickerFormat.Custom
        租賃條件7開始_dtp.CustomFormat = " "
        租賃條件7結束_dtp.Format = DateTimePickerFormat.Custom
        租賃條件7結束_dtp.CustomFormat = " "
    End Sub
    ''' <summary>
    ''' Blanks only the signing date picker, 簽約日_dtp.
    ''' </summary>
    Private Sub 清除17_bt_Click(sender As Object, e As EventArgs) Handles 清除17_bt.Click
        簽約日_dtp.Format = DateTimePickerFormat.Custom
        簽約日_dtp.CustomFormat = " "
    End Sub
    ''' <summary>
    ''' The five rent-detail clear buttons blank the pickers whose Text the save handler joins into
    ''' the "start - end" strings.
    ''' </summary>
    Private Sub 清除18_bt_Click(sender As Object, e As EventArgs) Handles 清除18_bt.Click
        租金明細1開始_dtp.Format = DateTimePickerFormat.Custom
        租金明細1開始_dtp.CustomFormat = " "
        租金明細1結束_dtp.Format = DateTimePickerFormat.Custom
        租金明細1結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除19_bt_Click(sender As Object, e As EventArgs) Handles 清除19_bt.Click
        租金明細2開始_dtp.Format = DateTimePickerFormat.Custom
        租金明細2開始_dtp.CustomFormat = " "
        租金明細2結束_dtp.Format = DateTimePickerFormat.Custom
        租金明細2結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除20_bt_Click(sender As Object, e As EventArgs) Handles 清除20_bt.Click
        租金明細3開始_dtp.Format = DateTimePickerFormat.Custom
        租金明細3開始_dtp.CustomFormat = " "
        租金明細3結束_dtp.Format = DateTimePickerFormat.Custom
        租金明細3結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除21_bt_Click(sender As Object, e As EventArgs) Handles 清除21_bt.Click
        租金明細4開始_dtp.Format = DateTimePickerFormat.Custom
        租金明細4開始_dtp.CustomFormat = " "
        租金明細4結束_dtp.Format = DateTimePickerFormat.Custom
        租金明細4結束_dtp.CustomFormat = " "
    End Sub
    Private Sub 清除22_bt_Click(sender As Object, e As EventArgs) Handles 清除22_bt.Click
        租金明細5開始_dtp.Format = DateTimePickerFormat.Custom
        租金明細5開始_dtp.CustomFormat = " "
        租金明細5結束_dtp.Format = DateTimePickerFormat.Custom
        租金明細5結束_dtp.CustomFormat = " "
    End Sub
    ''' <summary>
    ''' Clicking the picker brings back the yyyy/MM/dd display that a clear button blanked. Only
    ''' CustomFormat is set here, so this takes effect only while Format is Custom.
    ''' </summary>
    Private Sub 暫定租賃期間開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 暫定租賃期間開始_dtp.MouseDown
        暫定租賃期間開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    ''' <summary>
    ''' Each 租賃條件 start and end picker has its own handler that restores the date format the same
    ''' way.
    ''' </summary>
    Private Sub 租賃條件1開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件1開始_dtp.MouseDown
        租賃條件1開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件2開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件2開始_dtp.MouseDown
        租賃條件2開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件3開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件3開始_dtp.MouseDown
        租賃條件3開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件4開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件4開始_dtp.MouseDown
        租賃條件4開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件5開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件5開始_dtp.MouseDown
        租賃條件5開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件6開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件6開始_dtp.MouseDown
        租賃條件6開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件7開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件7開始_dtp.MouseDown
        租賃條件7開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件1結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件1結束_dtp.MouseDown
        租賃條件1結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件2結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件2結束_dtp.MouseDown
        租賃條件2結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件3結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件3結束_dtp.MouseDown
        租賃條件3結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件4結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件4結束_dtp.MouseDown
        租賃條件4結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件5結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件5結束_dtp.MouseDown
        租賃條件5結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件6結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件6結束_dtp.MouseDown
        租賃條件6結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 租賃條件7結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 租賃條件7結束_dtp.MouseDown
        租賃條件7結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    ''' <summary>
    ''' Same restore for the end of the tentative lease period.
    ''' </summary>
    Private Sub 暫定租賃期間結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 暫定租賃期間結束_dtp.MouseDown
        暫定租賃期間結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    ''' <summary>
    ''' Same restore for the actual lease period pickers, which 清除9_bt blanks.
    ''' </summary>
    Private Sub 實際租賃期間開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 實際租賃期間開始_dtp.MouseDown
        實際租賃期間開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub
    Private Sub 實際租賃期間結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 實際租賃期間結束_dtp.MouseDown
        實際租賃期間結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

End Class
