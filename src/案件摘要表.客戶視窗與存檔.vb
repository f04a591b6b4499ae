' Event handlers for a case summary form: a print button that is not yet implemented, a pop-up
' panel that can be toggled and dragged, saving of lease conditions and building details, loading
' a grid row into the building fields, and mirroring address text into copies. The drag handlers
' share the drag flag and the OldX/OldY grab point, set on mouse down, used on move and cleared on
' mouse up. Each SQL_ helper call is followed by reads from the shared dr reader, so results are
' only valid right after that call.
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

#Region "列印摘要表"

    Private Sub 列印1_bt_Click(sender As Object, e As EventArgs) Handles 列印1_bt.Click
        ' Printing only shows a placeholder message and produces no output.
        MsgBox("功能開發中")
    End Sub

    Private Sub CanceL2_bt_Click(sender As Object, e As EventArgs) Handles CanceL2_bt.Click
        ' Toggles the panel; it is brought to the front only when being shown, so it is not hidden
        ' behind other controls.
        If 視窗2_pl.Visible = False Then
            視窗2_pl.Visible = True
            視窗2_pl.BringToFront()
        Else
            視窗2_pl.Visible = False
        End If
    End Sub

    Private Sub 視窗2_pl_MouseDown(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseDown
        ' Only the left button starts a drag; the pointer position inside the panel is kept as the
        ' grab point.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            OldX = e.X
            OldY = e.Y
            drag = True
        End If
    End Sub

    Private Sub 視窗2_pl_MouseMove(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseMove
        ' Moving by the pointer's offset from the grab point keeps the same spot under the cursor;
        ' for example, grab at X=10 and move to X=25, and the panel shifts 15 pixels right.
        If drag = True Then
            視窗2_pl.Left = 視窗2_pl.Left + e.X - OldX
            視窗2_pl.Top = 視窗2_pl.Top + e.Y - OldY
        End If
    End Sub

    Private Sub 租賃條件存檔_bt_Click(sender As Object, e As EventArgs) Handles 租賃條件存檔_bt.Click
        ' Nothing is saved, and no message is shown, unless both the case number and the land
        ' number are filled in.
        If 土地編號_tb.Text <> "" And 流水號_tb.Text <> "" Then
            SQL_案件土地_租賃條件清單(流水號_tb.Text, 土地編號_tb.Text)
            ' If a lease record already exists for this case and land number, it is updated;
            ' otherwise a new one is inserted with a newly generated serial number.
            If dr.Read = True Then
                '如果有就修改
                Dim 租賃條件1 As String = 租賃條件1開始_dtp.Text & " - " & 租賃條件1結束_dtp.Text
                ' Each lease term is stored as the start and end picker texts joined by " - ".
                Dim 租賃條件2 As String = 租賃條件2開始_dtp.Text & " - " & 租賃條件2結束_dtp.Text
                Dim 租賃條件3 As String = 租賃條件3開始_dtp.Text & " - " & 租賃條件3結束_dtp.Text
                Dim 租賃條件4 As String = 租賃條件4開始_dtp.Text & " - " & 租賃條件4結束_dtp.Text
                Dim 租賃條件5 As String = 租賃條件5開始_dtp.Text & " - " & 租賃條件5結束_dtp.Text
                Dim 租賃條件6 As String = 租賃條件6開始_dtp.Text & " - " & 租賃條件6結束_dtp.Text
                Dim 租賃條件7 As String = 租賃條件7開始_dtp.Text & " - " & 租賃條件7結束_dtp.Text

                Dim 土地租金1 As String = 土地租金1_nud.Value.ToString
                Dim 土地租金2 As String = 土地租金2_nud.Value.ToString
                Dim 土地租金3 As String = 土地租金3_nud.Value.ToString
                Dim 土地租金4 As String = 土地租金4_nud.Value.ToString
                Dim 土地租金5 As String = 土地租金5_nud.Value.ToString
                Dim 土地租金6 As String = 土地租金6_nud.Value.ToString
                Dim 土地租金7 As String = 土地租金7_nud.Value.ToString


                ' The serial number read from the existing row identifies which record to update.
                SQL_案件土地_租賃條件_修改(流水號_tb.Text, 土地編號_tb.Text, dr("流水號"), 租賃條件1, 租賃條件2, 租賃條件3, 租賃條件4,
                                          租賃條件5, 租賃條件6, 租賃條件7, 土地租金1, 土地租金2, 土地租金3, 土地租金4, 土地租金5, 土地租金6, 土地租金7)

            Else
                SQL_案件土地_租賃條件_讀取最後一筆流水號()
                Dim 流水號 As String
                ' The counter continues from the last stored serial; with no rows, the fallback
                ' ends in 00000, so the first serial ends in 00001.
                If dr.Read = True Then
                    流水號 = dr(0).ToString
                Else
                    流水號 = "YTJ-" & Date.Now.Year.ToString.PadLeft(4, "0") & Date.Now.Month.ToString.PadLeft(2, "0") & Date.Now.Day.ToString.PadLeft(2, "0") & "-" & "00000"
                End If

                ' The last five characters are taken as the counter; for example "…00041" parses
                ' to 41, is incremented to 42, and is written back as 00042 after "YTJ-" and
                ' today's four-digit year, two-digit month and two-digit day.
                Dim 流水編號末5碼 As Integer = Integer.Parse(流水號.Substring(流水號.Length - 5))
                流水編號末5碼 += 1
                流水號 = "YTJ-" & Date.Now.Year.ToString.PadLeft(4, "0") & Date.Now.Month.ToString.PadLeft(2, "0") & Date.Now.Day.ToString.PadLeft(2, "0") & 流水編號末5碼.ToString.PadLeft(5, "0")


                Dim 租賃條件1 As String = 租賃條件1開始_dtp.Text & " - " & 租賃條件1結束_dtp.Text
                Dim 租賃條件2 As String = 租賃條件2開始_dtp.Text & " - " & 租賃條件2結束_dtp.Text
                Dim 租賃條件3 As String = 租賃條件3開始_dtp.Text & " - " & 租賃條件3結束_dtp.Text
                Dim 租賃條件4 As String = 租賃條件4開始_dtp.Text & " - " & 租賃條件4結束_dtp.Text
                Dim 租賃條件5 As String = 租賃條件5開始_dtp.Text & " - " & 租賃條件5結束_dtp.Text
                Dim 租賃條件6 As String = 租賃條件6開始_dtp.Text & " - " & 租賃條件6結束_dtp.Text
                Dim 租賃條件7 As String = 租賃條件7開始_dtp.Text & " - " & 租賃條件7結束_dtp.Text

                Dim 土地租金1 As String = 土地租金1_nud.Value.ToString
                Dim 土地租金2 As String = 土地租金2_nud.Value.ToString
                Dim 土地租金3 As String = 土地租金3_nud.Value.ToString
                Dim 土地租金4 As String = 土地租金4_nud.Value.ToString
                Dim 土地租金5 As String = 土地租金5_nud.Value.ToString
                Dim 土地租金6 As String = 土地租金6_nud.Value.ToString
                Dim 土地租金7 As String = 土地租金7_nud.Value.ToString

                SQL_案件土地_租賃條件_新增(流水號_tb.Text, 土地編號_tb.Text, 流水號, 租賃條件1, 租賃條件2, 租賃條件3, 租賃條件4,
                                          租賃條件5, 租賃條件6, 租賃條件7, 土地租金1, 土地租金2, 土地租金3, 土地租金4, 土地租金5, 土地租金6, 土地租金7)

            End If
            ' Shown after both the update and the insert paths.
            MsgBox("存檔完成!")
        End If
    End Sub

    Private Sub 建物存檔_bt_Click(sender As Object, e As EventArgs) Handles 建物存檔_bt.Click
        If 建坪編號_tb.Text <> "" And 流水號_tb.Text <> "" Then
            ' Every building field is passed as text, with the case number and building number
            ' last.
            SQL_案件建坪_修改(高度_tb.Text, 滴水高度_tb.Text, 屋面方向_tb.Text, 建照號碼_tb.Text, 用途_cb.Text, 使用執照號碼_tb.Text, 門牌_tb.Text, 建號_tb.Text, 簽約日_dtp.Text, 其他約定事項_tb.Text, 面積土地_tb.Text, 面積建物_tb.Text, 流水號_tb.Text, 建坪編號_tb.Text)
            MsgBox("存檔完成!")
        End If
    End Sub

    Private Sub 區塊_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 區塊_dgv.CellClick
        ' A click on the header row gives row index -1, which has no data to load.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        區塊_dgv點擊(e.RowIndex)
    End Sub

    Private Sub 區塊_dgv點擊(DGVX As Integer)
        SQL_案件類別()
        用途_cb.Items.Clear()
        用途_cb.Items.Add("")
        ' The usage list is rebuilt from the database on every row click, with a blank first entry
        ' so an empty usage can still be selected.
        Do While dr.Read = True
            用途_cb.Items.Add(dr("使用用途"))
        Loop
        ' The connection is closed once the reader has been drained, before the grid cells are
        ' copied.
        conn.Close()
        其他約定事項_tb.Text = 區塊_dgv.Rows(DGVX).Cells("其他約定事項").Value.ToString
        面積土地_tb.Text = 區塊_dgv.Rows(DGVX).Cells("面積土地").Value.ToString
        面積建物_tb.Text = 區塊_dgv.Rows(DGVX).Cells("面積建物").Value.ToString
        高度_tb.Text = 區塊_dgv.Rows(DGVX).Cells("高度").Value.ToString
        滴水高度_tb.Text = 區塊_dgv.Rows(DGVX).Cells("滴水高度").Value.ToString
        屋面方向_tb.Text = 區塊_dgv.Rows(DGVX).Cells("屋面方向").Value.ToString

        建照號碼_tb.Text = 區塊_dgv.Rows(DGVX).Cells("建照號碼").Value.ToString
        使用執照號碼_tb.Text = 區塊_dgv.Rows(DGVX).Cells("使用執照號碼").Value.ToString
        用途_cb.Text = 區塊_dgv.Rows(DGVX).Cells("使用用途").Value.ToString

        門牌_tb.Text = 區塊_dgv.Rows(DGVX).Cells("門牌").Value.ToString
        建號_tb.Text = 區塊_dgv.Rows(DGVX).Cells("建號").Value.ToString
        ' An empty or single-space signing date sets the format to a space so the picker looks
        ' blank; otherwise the text is converted to the picker's date.
        If 區塊_dgv.Rows(DGVX).Cells("簽約日").Value.ToString = "" Then
            簽約日_dtp.CustomFormat = " "
        ElseIf 區塊_dgv.Rows(DGVX).Cells("簽約日").Value.ToString = " " Then
            簽約日_dtp.CustomFormat = " "
        Else
            簽約日_dtp.CustomFormat = "yyyy/MM/dd"
            簽約日_dtp.Value = 區塊_dgv.Rows(DGVX).Cells("簽約日").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Every edit is copied into all three address copies, so they always match the main field.
    ''' </summary>
    Private Sub 地址_tb_TextChanged(sender As Object, e As EventArgs) Handles 地址_tb.TextChanged
        地址1_tb.Text = 地址_tb.Text
        地址2_tb.Text = 地址_tb.Text
        地址3_tb.Text = 地址_tb.Text

    End Sub

    ''' <summary>
    ''' The nearby address is mirrored into its three copies in the same way.
    ''' </summary>
    Private Sub 鄰近地址_tb_TextChanged(sender As Object, e As EventArgs) Handles 鄰近地址_tb.TextChanged
        鄰近地址1_tb.Text = 鄰近地址_tb.Text
        鄰近地址2_tb.Text = 鄰近地址_tb.Text
        鄰近地址3_tb.Text = 鄰近地址_tb.Text
    End Sub

    Private Sub 視窗2_pl_MouseUp(sender As Object, e As MouseEventArgs) Handles 視窗2_pl.MouseUp
        ' Releasing any mouse button ends the drag, so later moves no longer shift the panel.
        drag = False
    End Sub

#End Region

End Class
