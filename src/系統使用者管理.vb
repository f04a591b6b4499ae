Imports NORSALIX.SQL_Module
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft
Imports Telerik.WinControls.UI
Partial Public Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maintains system user accounts: organization combos that cascade from department to
    ''' division, section and group, a level-banded user grid, add, edit, delete or mark-resigned
    ''' actions, password show and hide, permission checkboxes, and generation of a card number and
    ''' starting password. Each query follows one order: put its inputs into shared fields such as
    ''' PA, PA20 or PA38, call the SQL helper, read the shared reader dr, then close conn. Paired
    ''' combos such as 處別_cb and 處別1_cb are filled in the same order so that handlers can copy a
    ''' SelectedIndex between them. Permission n is always held in CheckBox n and grid column CC
    ''' plus two digits.
    ''' </summary>
    Private Sub 下拉清單_處別()

        ' The division query filters on the first character of the department text; for "A xyz"
        ' PA20 is "A". It must be set before the query call.
        PA20 = Microsoft.VisualBasic.Left(部門_cb.Text, 1)
        SQL_系統使用者管理_下拉清單_處別()

        處別_cb.Items.Clear()
        處別_cb.Items.Add("")

        處別1_cb.Items.Clear()
        處別1_cb.Items.Add("")

        ' Both combos start with a blank item and then get one entry per row in the same order, so
        ' an index in one points at the matching entry in the other.
        Do While dr.Read

            處別_cb.Items.Add(dr.Item("處"))

            Dim 處別1, 全名, 取得第一個空格 As String
            處別1 = ""
            NN1 = 0
            全名 = dr.Item("處")
            ' The short form is the name up to its first space, read from at most 20 characters:
            ' "B2 North" gives "B2", and a name with no space in its first 20 characters is cut to
            ' 20. Mid past the end yields empty text, so shorter names simply stop growing.
            For 第幾個字 = 1 To 20
                If 第幾個字 = 1 Then
                    處別1 = Microsoft.VisualBasic.Left(全名, 第幾個字)
                    NN1 = NN1 + 1
                Else
                    取得第一個空格 = Microsoft.VisualBasic.Mid(全名, 第幾個字, 1)
                    If 取得第一個空格 = " " Then Exit For
                    處別1 = 處別1 & Microsoft.VisualBasic.Mid(全名, 第幾個字, 1)
                    NN1 = NN1 + 1
                End If
            Next
            處別1_cb.Items.Add(處別1)

        Loop
        conn.Close()


    End Sub
    Private Sub 下拉清單_課別()

        ' The section filter is the first two characters of the division text; the group loader
        ' below uses the first three characters of the section text.
        PA20 = Microsoft.VisualBasic.Left(處別_cb.Text, 2)
        SQL_系統使用者管理_下拉清單_課別()

        課別_cb.Items.Clear()
        課別_cb.Items.Add("")

        課別1_cb.Items.Clear()
        課別1_cb.Items.Add("")

        Do While dr.Read

            課別_cb.Items.Add(dr.Item("課別"))

            Dim 課別1, 全名, 取得第一個空格 As String
            課別1 = ""
            NN1 = 0
            全名 = dr.Item("課別")
            For 第幾個字 = 1 To 20
                If 第幾個字 = 1 Then
                    課別1 = Microsoft.VisualBasic.Left(全名, 第幾個字)
                    NN1 = NN1 + 1
                Else
                    取得第一個空格 = Microsoft.VisualBasic.Mid(全名, 第幾個字, 1)
                    If 取得第一個空格 = " " Then Exit For
                    課別1 = 課別1 & Microsoft.VisualBasic.Mid(全名, 第幾個字, 1)
                    NN1 = NN1 + 1
                End If
            Next
            課別1_cb.Items.Add(課別1)

        Loop
        conn.Close()
    End Sub
    Private Sub 下拉清單_組別()

        PA20 = Microsoft.VisualBasic.Left(課別_cb.Text, 3)
        SQL_系統使用者管理_下拉清單_組別()

        組別_cb.Items.Clear()
        組別_cb.Items.Add("")

        組別1_cb.Items.Clear()
        組別1_cb.Items.Add("")

        ' Unlike the two loaders above, both group combos get the full name.
        Do While dr.Read

            組別_cb.Items.Add(dr.Item("組別"))
            組別1_cb.Items.Add(dr.Item("組別"))

        Loop
        conn.Close()

    End Sub
    Private Sub 新增_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 新增_bt.MouseEnter
        ' Each tooltip text is assigned again on every mouse entry and never changes.
        ToolTip1.SetToolTip(新增_bt, "新增")
    End Sub

    Private Sub 確認新增_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 確認新增_bt.MouseEnter
        ToolTip1.SetToolTip(確認新增_bt, "新增存檔")
    End Sub

    Private Sub 修改1_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 修改1_bt.MouseEnter
        ToolTip1.SetToolTip(修改1_bt, "修改")
    End Sub

    Private Sub 修改_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 修改_bt.MouseEnter
        ToolTip1.SetToolTip(修改_bt, "修改存檔")
    End Sub

    Private Sub 刪除_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 刪除_bt.MouseEnter
        ToolTip1.SetToolTip(刪除_bt, "刪除")
    End Sub

    Private Sub 顯示密碼_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 顯示密碼_bt.MouseEnter
        ToolTip1.SetToolTip(顯示密碼_bt, "顯示密碼")
    End Sub

    Private Sub 隱藏密碼_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 隱藏密碼_bt.MouseEnter
        ToolTip1.SetToolTip(隱藏密碼_bt, "隱藏密碼")
    End Sub

    Private Sub 查詢_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 查詢_bt.MouseEnter
        ToolTip1.SetToolTip(查詢_bt, "查詢")
    End Sub

    Private Sub 指定預設權限_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 指定預設權限_bt.MouseEnter
        ToolTip1.SetToolTip(指定預設權限_bt, "指定預設權限")
    End Sub

    Private Sub 系統使用者管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '設定MODULE成員
        Me.MdiParent = NORSALIX
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        PA = ""
        預設權限_dgv.Visible = False
        修改_bt.Enabled = False
        確認新增_bt.Enabled = False

        Panel1.Visible = False
        在職 = True
        清單1_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6)


    End Sub
    ''' <summary>
    ''' The lists load here on first show, each filtering on whatever text its parent combo holds at
    ''' that moment.
    ''' </summary>
    Private Sub 系統使用者管理_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        下拉清單_部門()
        下拉清單_課別()
        下拉清單_組別()
        下拉清單_處別()
        下拉清單_職稱()
        Set_格式設定()



        小間距1_ch.Checked = True
        中間距1_ch.Checked = False
        大間距1_ch.Checked = False


        ' Set_使用者清單 runs before Set_grid, the same pairing used after every add, edit and delete.
        Set_使用者清單()
        Set_grid()

    End Sub

    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        SQL_Module.MyModule1.虛擬桌面開啟()
    End Sub
    Private Sub 登入閒置控制_MouseMove(sender As Object, e As EventArgs) Handles Me.MouseMove
        ' Turning the shared idle timer off and on restarts its interval, so any mouse move or key
        ' press on this form postpones the idle timeout, and timeNow starts again from 0.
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
    ''' Copying the index into 部門1_cb works only while both combos list items in the same order; the
    ''' division and title lists are then reloaded.
    ''' </summary>
    Private Sub 部門_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 部門_cb.SelectedIndexChanged

        部門1_cb.SelectedIndex = 部門_cb.SelectedIndex

        下拉清單_處別()
        下拉清單_職稱()

    End Sub
    Private Sub 處別_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 處別_cb.SelectedIndexChanged

        處別1_cb.SelectedIndex = 處別_cb.SelectedIndex

        下拉清單_課別()
        下拉清單_職稱()

    End Sub

    Private Sub 課別_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 課別_cb.SelectedIndexChanged

        課別1_cb.SelectedIndex = 課別_cb.SelectedIndex
        下拉清單_組別()

    End Sub

    ''' <summary>
    ''' This handler and 級別_cb's handler copy each other's index; the exchange stops because
    ''' assigning an unchanged SelectedIndex raises no event. 職稱1_cb and 級別_cb must list entries in
    ''' this combo's order.
    ''' </summary>
    Private Sub 職稱_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 職稱_cb.SelectedIndexChanged

        Set_權限清單()
        職稱1_cb.SelectedIndex = 職稱_cb.SelectedIndex
        級別_cb.SelectedIndex = 職稱_cb.SelectedIndex
        PA = 職稱_cb.Text
        SQL_系統使用者管理_組織帶入()
        ' PA is cleared right after the query, so the title does not linger in the shared field
        ' for the next call that reads it, such as Set_使用者清單.
        PA = ""
        Dim 組織1, 組織2, 組織3, 組織4 As String

        ' With no matching row the four strings stay Nothing, and assigning Nothing to a combo's
        ' Text leaves it empty.
        If dr.Read Then

            組織1 = dr.Item("部")
            組織2 = dr.Item("處")
            組織3 = dr.Item("課")
            組織4 = dr.Item("組")
        End If

        conn.Close()

        部門_cb.Text = 組織1
        處別_cb.Text = 組織2
        課別_cb.Text = 組織3
        組別_cb.Text = 組織4

    End Sub

    Private Sub 級別_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 級別_cb.SelectedIndexChanged

        職稱_cb.SelectedIndex = 級別_cb.SelectedIndex
        Set_權限清單()

    End Sub
    '------表格設定
    Private Sub 清單1_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 清單1_dgv.RowPostPaint

        ' Using disposes the pen even on the early exit for the last row, which has no following
        ' row to compare.
        Using p As New Pen(Color.Blue, 2)
            If e.RowIndex = 清單1_dgv.Rows.Count - 1 Then Exit Sub
            ' A 2-pixel blue line under a row whose 級別 differs from the next row's marks the
            ' boundary between levels.
            If (清單1_dgv("級別", e.RowIndex).Value.ToString <> 清單1_dgv("級別", e.RowIndex + 1).Value.ToString) Then

                Dim leftPos As Integer = IIf(清單1_dgv.RowHeadersVisible, 清單1_dgv.RowHeadersWidth, 0)
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                ' The line runs from the end of the row headers to the right edge of the visible
                ' columns, shifted by the scroll offset: headers 40 wide, columns 600 wide and
                ' offset 100 give x 40 to 540.
                Dim rightPos As Integer = leftPos + 清單1_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 清單1_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(p, leftPos, y, rightPos, y)

            Else
                ' When the next row has the same level, every row is recoloured: 01 yellow, 02
                ' green, 03 pink, 04 and 05 light blue; any other level keeps its current colour.
                ' This runs on each paint of such a row.
                For i = 0 To 清單1_dgv.Rows.Count - 1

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
            End If
            '--------------------------設定欄位隔色------------------------
        End Using
    End Sub

    ''' <summary>
    ''' The details are read from 清單_dgv at the clicked row index, so that grid needs a row at every
    ''' index 清單1_dgv can report.
    ''' </summary>
    Private Sub 清單1_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 清單1_dgv.CellClick
        '如果是標題列按一下則離開
        If e.RowIndex = -1 Then Exit Sub

        部門_cb.Text = ""
        處別_cb.Text = ""
        姓名_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("姓名").Value.ToString
        帳號_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("帳號").Value.ToString
        密碼_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("密碼").Value.ToString
        職稱_cb.Text = 清單_dgv.Rows(e.RowIndex).Cells("職稱").Value.ToString
        NAS帳號_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("NAS帳號").Value.ToString
        NAS密碼_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("NAS密碼").Value.ToString
        ' While the password is in shown mode, with the show button disabled, the real password is
        ' fetched again by name and account, replacing the grid value.
        If 顯示密碼_bt.Enabled = False Then

            PA39 = 姓名_tb.Text
            PA38 = 帳號_tb.Text
            SQL_系統使用者密碼顯示()
            If dr.Read Then
                密碼_tb.Text = dr.Item("密碼")
            End If
            conn.Close()

        End If
        ' Numbers below 10 are padded to two digits: 7 maps to CheckBox7 and column CC07, 12 to
        ' CheckBox12 and CC12.
        For 第幾欄 = 1 To 權限數量

            If 第幾欄 < 10 Then

                權限編號 = "0" & 第幾欄

            ElseIf 第幾欄 >= 10 Then

                權限編號 = 第幾欄

            End If

            ' Controls.Find searches nested containers too; if no checkbox has that name, indexing
            ' (0) throws.
            Dim 權限勾選框 As CheckBox = Me.Controls.Find("CheckBox" & 第幾欄.ToString, True)(0)
            權限勾選框.Checked = 清單_dgv.Rows(e.RowIndex).Cells("CC" & 權限編號).Value

        Next
        ' Setting the title text again can select a different item, which raises the title handler
        ' and refills the organization combos.
        Set_權限清單()

        職稱_cb.Text = 清單_dgv.Rows(e.RowIndex).Cells("職稱").Value.ToString

    End Sub

    ''' <summary>
    ''' Defaults are taken from the first row of 預設權限_dgv, which must hold at least one row.
    ''' </summary>
    Private Sub 指定預設權限_bt_Click(sender As Object, e As EventArgs) Handles 指定預設權限_bt.Click

        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or 密碼_tb.Text = "" Then
            MsgBox("基本資料有誤，請重新確認!!")
            Exit Sub
        End If

        For 第幾欄 = 1 To 權限數量

            If 第幾欄 < 10 Then

                權限編號 = "0" & 第幾欄

            ElseIf 第幾欄 >= 10 Then

                權限編號 = 第幾欄

            End If

            Dim 權限勾選框 As CheckBox = Me.Controls.Find("CheckBox" & 第幾欄.ToString, True)(0)

            ' Permission 63 is skipped, so loading defaults never changes CheckBox63, which the
            ' delete handler checks to mark a user as resigned. The two-digit text "63" equals 63
            ' after conversion.
            If 權限編號 = 63 Then Continue For
            權限勾選框.Checked = 預設權限_dgv.Rows(0).Cells("CC" & 權限編號).Value

        Next

    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click

        ' Accounts at levels 00 to 04 can be started only by a signed-in user of level 00; any
        ' other level text goes straight to the blank form.
        If 級別_cb.Text = "00" Or 級別_cb.Text = "01" Or 級別_cb.Text = "02" Or 級別_cb.Text = "03" Or 級別_cb.Text = "04" Then

            If 登入人級別 = "00" Then

                姓名_tb.Text = ""
                帳號_tb.Text = ""
                密碼_tb.Text = ""
                新增_bt.Enabled = False
                確認新增_bt.Enabled = True
                Set_格式設定()

            Else

                MsgBox("00~04級人員的帳號新增請找系統管理員!!")

            End If

        Else

            姓名_tb.Text = ""
            帳號_tb.Text = ""
            密碼_tb.Text = ""
            新增_bt.Enabled = False
            確認新增_bt.Enabled = True
            Set_格式設定()

        End If


    End Sub
    Private Sub 確認新增_bt_Click(sender As Object, e As EventArgs) Handles 確認新增_bt.Click


        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or 密碼_tb.Text = "" Then
            MsgBox("基本資料有誤，請重新確認!!")
            Exit Sub
        End If

        If 級別_cb.Text = "00" Or 級別_cb.Text = "01" Or 級別_cb.Text = "02" Or 級別_cb.Text = "03" Or 級別_cb.Text = "04" Then

            If 登入人級別 = "00" Then
                Dim msgResult As DialogResult
                ' PerformClick runs the default-permission handler before the save and does
                ' nothing if that button cannot be selected, such as when hidden or disabled.
                msgResult = MessageBox.Show("是否載入 [系統預設權限] ?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If msgResult = Windows.Forms.DialogResult.Yes Then
                    指定預設權限_bt.PerformClick()
                End If

                ' AddMonths clamps to the last day of a shorter month, so a day such as the 31st
                ' can come out earlier.
                DTP = Format(Today.AddMonths(2), "yyyy/MM/dd")

                SQL_系統使用者新增()
                SQL_系統使用者修改()

                conn.Close()
                MsgBox("新增完成!!")
                Set_使用者清單()
                Set_grid()
                確認新增_bt.Enabled = False
                新增_bt.Enabled = True
                顯示密碼_bt.Enabled = True
                隱藏密碼_bt.Enabled = False

            Else

                MsgBox("00~04級人員的帳號新增請找系統管理員!!")

            End If

        Else


            ' Lower levels take the same save path with no check of the signed-in user's level.
            Dim msgResult As DialogResult
            msgResult = MessageBox.Show("是否載入 [系統預設權限] ?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgResult = Windows.Forms.DialogResult.Yes Then
                指定預設權限_bt.PerformClick()
            End If

            DTP = Format(Today.AddMonths(2), "yyyy/MM/dd")

            SQL_系統使用者新增()
            SQL_系統使用者修改()

            conn.Close()
            MsgBox("新增完成!!")
            Set_使用者清單()
            Set_grid()
            確認新增_bt.Enabled = False
            新增_bt.Enabled = True
            顯示密碼_bt.Enabled = True
            隱藏密碼_bt.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Editing takes two steps: this button only validates and enables 修改_bt, which saves.
    ''' </summary>
    Private Sub 修改1_bt_Click(sender As Object, e As EventArgs) Handles 修改1_bt.Click

        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or 密碼_tb.Text = "" Then
            MsgBox("基本資料有誤，請重新確認!!")
            Exit Sub
        End If

        修改_bt.Enabled = True

    End Sub
    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click

        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or 密碼_tb.Text = "" Then
            MsgBox("基本資料有誤，請重新確認!!")
        Else

            Dim msgResult As DialogResult
            msgResult = MessageBox.Show("是否載入 [系統預設權限] ?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgResult = Windows.Forms.DialogResult.Yes Then
                指定預設權限_bt.PerformClick()
            End If

            ' The mask literal means the password is left as it is, so PA9 stays empty; otherwise
            ' PA9 carries an SQL fragment with each single quote doubled, so O'Neil is written as
            ' O''Neil.
            If 密碼_tb.Text = "**********" Then
                PA9 = ""
            Else
                PA9 = ", 密碼 = '" & Replace(密碼_tb.Text, "'", "''") & "'"
            End If
            SQL_系統使用者修改()
            conn.Close()
            MsgBox("修改完成!!")
            修改_bt.Enabled = False

        End If
        ' The list reloads even when validation fails.
        PA = ""
        Set_使用者清單()
        Set_grid()

    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click

        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or 密碼_tb.Text = "" Then
            MsgBox("基本資料有誤，請重新確認!!")
            Exit Sub
        End If

        ' For level 00, answering No does not cancel: it deletes the user's record by account.
        If 登入人級別 = "00" Then


            Dim msgResult As DialogResult
            msgResult = MessageBox.Show("是否將該人員的在職狀態修變更成離職?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgResult = Windows.Forms.DialogResult.Yes Then

                ' CheckBox63 marks the user as resigned and is saved by the ordinary update.
                CheckBox63.Checked = True
                SQL_系統使用者修改()
                conn.Close()
                MsgBox("人員狀態已經改成離職!!")

            Else

                PA37 = 帳號_tb.Text
                SQL_系統使用者刪除()
                conn.Close()
                MsgBox("該使用者資料已經刪除!!")

            End If

            姓名_tb.Text = ""
            帳號_tb.Text = ""
            密碼_tb.Text = ""
            修改_bt.Enabled = False
            確認新增_bt.Enabled = False


        Else

            ' Other users can only mark resignation; No leaves the record and the filled fields as
            ' they are.
            Dim msgResult As DialogResult
            msgResult = MessageBox.Show("是否將該人員的在職狀態修變更成離職?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgResult = Windows.Forms.DialogResult.Yes Then

                CheckBox63.Checked = True
                SQL_系統使用者修改()
                conn.Close()
                MsgBox("人員狀態已經改成離職!!")

            End If

            修改_bt.Enabled = False
            確認新增_bt.Enabled = False

        End If
        PA = ""
        Set_使用者清單()
        Set_grid()

    End Sub

    ''' <summary>
    ''' This mask must match the literal that 修改_bt_Click treats as an unchanged password.
    ''' </summary>
    Private Sub 隱藏密碼_bt_Click(sender As Object, e As EventArgs) Handles 隱藏密碼_bt.Click
        顯示密碼_bt.Enabled = True
        隱藏密碼_bt.Enabled = False
        密碼_tb.Text = "**********"

    End Sub

    Private Sub 顯示密碼_bt_Click(sender As Object, e As EventArgs) Handles 顯示密碼_bt.Click
        顯示密碼_bt.Enabled = False
        隱藏密碼_bt.Enabled = True

        PA39 = 姓名_tb.Text
        PA38 = 帳號_tb.Text
        SQL_系統使用者密碼顯示()
        If dr.Read Then
            密碼_tb.Text = dr.Item("密碼")
        End If
        conn.Close()

    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click

        ' InputBox returns empty text on Cancel, so the list then loads with PA empty; PA is
        ' cleared again afterward.
        PA = InputBox(對話框(13))
        Set_使用者清單()
        PA = ""

    End Sub

    ''' <summary>
    ''' Callers set 權限代號 first and read the result from the shared fields 權限名稱 and 權限選取.
    ''' </summary>
    Private Sub 權限名稱取得()

        Dim 權限勾選框 As CheckBox = Me.Controls.Find("CheckBox" & 權限代號.ToString, True)(0)
        權限名稱 = 權限勾選框.Text
        權限選取 = 權限勾選框.Checked

    End Sub

    Private Sub 自動生成_bt_Click(sender As Object, e As EventArgs) Handles 自動生成_bt.Click

        Dim 新ID卡號 As String
        Dim Index As Integer

        Dim j As Integer
        ' 隨機整數 excludes its maximum, so j is 10 to 98 and RRR is 0 to 8.
        j = 隨機整數(10, 99)

        Dim RRR As Integer
        RRR = 隨機整數(0, 9)

        ' Up to 1000 candidates are tried; j, RRR and the date parts stay fixed, so retries differ
        ' only through the random suffix and the 轉換 calls.
        For Index = 0 To 999

            卡號碼段(0) = j
            卡號碼段(1) = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Year(Today), 2)
            卡號碼段(2) = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Year(Today), 2)
            卡號碼段(3) = Microsoft.VisualBasic.Month(Today) + 9
            卡號碼段(4) = Microsoft.VisualBasic.Right(卡號碼段(0), 1)
            卡號碼段(5) = Microsoft.VisualBasic.Left(卡號碼段(0), 1)
            卡號碼段(6) = Microsoft.VisualBasic.Right(卡號碼段(1), 1)
            卡號碼段(7) = Microsoft.VisualBasic.Left(卡號碼段(1), 1)
            卡號碼段(8) = Microsoft.VisualBasic.Right(卡號碼段(2), 1)
            卡號碼段(9) = Microsoft.VisualBasic.Left(卡號碼段(2), 1)
            卡號碼段(10) = Microsoft.VisualBasic.Right(卡號碼段(3), 1)
            卡號碼段(11) = Microsoft.VisualBasic.Left(卡號碼段(3), 1)

            ' Segments 4 to 11 take the last and first digit of segments 0 to 3; month plus 9
            ' gives 10 to 21, so segment 3 always has two digits. 轉換 runs with 轉換位置 set to 4, 5, 8
            ' and 9 in turn.
            For 第幾碼 = 4 To 11
                If 第幾碼 = 9 Or 第幾碼 = 5 Or 第幾碼 = 4 Or 第幾碼 = 8 Then
                    轉換位置 = 第幾碼
                    Call 轉換()
                End If
            Next

            ' The suffix starts at 1 to 4095 and loses 49 until it is 99 or less, giving 1 to 99:
            ' 4095 drops 82 times to 77. Setting n to 4096 ends the loop once the value is below
            ' 99, and exactly 99 stays unchanged.
            Dim rand_数 As Integer = 隨機整數(1, 4096)
            For n = 0 To 4096
                If rand_数 > 99 Then
                    rand_数 = rand_数 - 49
                ElseIf rand_数 < 99 Then
                    n = 4096
                End If
            Next
            新ID卡號 = (卡號碼段(9) & 卡號碼段(7) & 卡號碼段(5) & 卡號碼段(11) & 卡號碼段(4) & 卡號碼段(6) & 卡號碼段(8) & 卡號碼段(10) & rand_数)

            ' A candidate with no matching row ends the search by pushing Index to 999; if all
            ' 1000 exist, the last candidate is kept anyway.
            PA41 = 新ID卡號
            SQL_系統使用者ID卡號()
            If dr.Read Then
            Else
                Index = 999
            End If
            conn.Close()

        Next

        ' Only an empty password is filled: the first 9 characters of the card number plus RRR, 10
        ' characters when each segment holds one character.
        If 密碼_tb.Text = "" Then
            密碼_tb.Text = Microsoft.VisualBasic.Left(新ID卡號, 9) & RRR
        End If


    End Sub

    Private Shared Function 隨機整數(minValue As Integer, maxValue As Integer) As Integer
        ' The result runs from minValue to maxValue minus 1; equal bounds make range 0, and Mod
        ' then throws DivideByZeroException.
        Dim range As UInteger = maxValue - minValue
        ' limit is a multiple of range, and values at or above it are drawn again so each
        ' remainder is equally likely; for range 4, limit is UInteger.MaxValue minus 3.
        Dim limit As UInteger = UInteger.MaxValue - (UInteger.MaxValue Mod range)
        Dim buffer(3) As Byte
        Dim value As UInteger
        ' A new generator is created and disposed on every call.
        Using rng As New RNGCryptoServiceProvider()
            Do
                rng.GetBytes(buffer)
                value = BitConverter.ToUInt32(buffer, 0)
            Loop While value >= limit
        End Using
        Return minValue + CInt(value Mod range)
    End Function

End Class
