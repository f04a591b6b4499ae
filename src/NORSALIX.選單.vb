Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>子視窗開啟時隱藏按鈕面板；子視窗關閉時由 MyModule1.虛擬桌面開啟() 再顯示。</summary>
    Private Sub NORSALIX_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        ' When the last child closes this event can also fire with ActiveMdiChild set to Nothing;
        ' the handler then leaves the panel alone, so showing it again rests entirely on 虛擬桌面開啟.
        If ActiveMdiChild IsNot Nothing Then 流程空間_p.Visible = False
    End Sub

    ''' <summary>閒置 timeExit 秒後 (各畫面在滑鼠與鍵盤動作時把 timeNow 歸零) 要求重新登入。</summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The counter advances once per tick, so timeExit is measured in Timer1 intervals. The
        ' test is >=, so a limit that has already been passed still triggers.
        timeNow += 1
        If timeNow >= timeExit Then
            ' Timer1 stops and Timer2 starts together, so only one countdown runs; Timer2.Enabled
            ' is also the flag that VisibleChanged checks to recognise a return from this logout.
            Timer1.Enabled = False
            Timer2.Enabled = True
            ' The main form is hidden rather than closed, so it keeps its open child windows while
            ' LoginForm1 is up.
            Me.Hide()
            LoginForm1.Show()
        End If
    End Sub

    ''' <summary>要求重新登入後 timeExit2 秒內未登入，結束程式。</summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        timeNow2 += 1
        If timeNow2 >= timeExit2 Then
            Timer2.Enabled = False
            Me.Close()
        End If
    End Sub

    ''' <summary>閒置登出後重新登入 (Timer2 仍在計時)：主視窗再顯示時，依新登入者重做標題 (主頁標題) 與權限、閒置計時 (Shown)。</summary>
    Private Sub NORSALIX_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' On the first show Timer2 is off, so this block is skipped and the normal Shown event
        ' does the setup; only a show during the relogin countdown reruns it by calling
        ' NORSALIX_Shown directly.
        If Visible And Timer2.Enabled Then
            Text = "NORSALIX"
            主頁標題()
            NORSALIX_Shown(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Creates an empty generic child form. m_ChildFormNumber only grows, so numbers are not
    ''' reused: open 視窗 1 and 視窗 2, close both, and the next one is 視窗 3.
    ''' </summary>
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewWindowToolStripMenuItem.Click
        ' 建立子表單的新執行個體，在顯示之前使其成為此 MDI 表單的子表單。
        Dim ChildForm As New System.Windows.Forms.Form
        ChildForm.MdiParent = Me
        m_ChildFormNumber += 1
        ChildForm.Text = "視窗 " & m_ChildFormNumber
        ' The Closed handler lets 虛擬桌面開啟 bring the button panel back once this was the last child.
        AddHandler ChildForm.Closed, Sub() MyModule1.虛擬桌面開啟()
        ChildForm.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' MdiChildren is read once into an array before the loop, so closing children does not change
    ''' the sequence being walked.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' 關閉此表單的所有子表單。
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    ' 各畫面的選單項目與按鈕：開啟同一個畫面 (預設執行個體)。MDI 子視窗在 Show 之前就設定 MdiParent
    ' (畫面的 Load 也會設定)：在 Mono 上，Load 裡才設定的子視窗關閉後，主視窗會不停重繪。

    Private Sub 個人帳號管理_Click(sender As Object, e As EventArgs) Handles 個人帳號管理_tsm.Click, 個人帳號管理_bt.Click
        個人帳號管理.ShowDialog()
    End Sub

    Private Sub 系統對應電腦註冊_Click(sender As Object, e As EventArgs) Handles 系統對應電腦註冊_tsm.Click, 系統對應電腦註冊_bt.Click
        LoginForm1.PA設為本機識別碼() ' 其他畫面會把 PA1–PA4 用在自己的值上
        系統綁定電腦資訊.ShowDialog()
    End Sub

    ''' <summary>
    ''' These screens are default instances, so a second click shows the same window again rather
    ''' than opening a new one.
    ''' </summary>
    Private Sub 系統執行檔版本管理_Click(sender As Object, e As EventArgs) Handles 系統執行檔版本管理_tsm.Click, 系統執行檔版本管理_bt.Click
        FTP資料夾管理.MdiParent = Me
        FTP資料夾管理.Show()
    End Sub

    ''' <summary>
    ''' 公函, 太陽能資訊表, 客戶資料轉移 and 報修單 are shown without setting MdiParent first, unlike the screens
    ''' that assign it before Show.
    ''' </summary>
    Private Sub 公函_Click(sender As Object, e As EventArgs) Handles 公函_tsm.Click, 公函_bt.Click
        公函.Show()
    End Sub

    ''' <summary>公函審核：同一畫面，開在審核中的公函。</summary>
    Private Sub 公函審核_Click(sender As Object, e As EventArgs) Handles 公函審核_tsm.Click, 公函審核_bt.Click
        公函.Show()
        公函.審核中的公函_rb.Checked = True
    End Sub

    Private Sub 系統組織架構設定_Click(sender As Object, e As EventArgs) Handles 系統組織架構設定_tsm.Click, 系統組織架構設定_bt.Click
        系統組織架構設定.MdiParent = Me
        系統組織架構設定.Show()
    End Sub

    Private Sub 系統使用者管理_Click(sender As Object, e As EventArgs) Handles 系統使用者管理_tsm.Click, 系統使用者管理_bt.Click
        系統使用者管理.MdiParent = Me
        系統使用者管理.Show()
    End Sub

    ''' <summary>MDI 子視窗在顯示前就掛上主視窗 (Mono 上在 Load 裡才掛，關閉後訊息迴圈會卡住)。</summary>
    Private Sub 案件摘要表_Click(sender As Object, e As EventArgs) Handles 案件摘要表_tsm.Click, 案件摘要表_bt.Click
        案件摘要表.MdiParent = Me
        案件摘要表.Show()
    End Sub

    Private Sub 太陽能資訊表_Click(sender As Object, e As EventArgs) Handles 太陽能資訊表_tsm.Click, 太陽能資訊表_bt.Click
        太陽能資訊表.Show()
    End Sub

    Private Sub 客戶資料轉移_Click(sender As Object, e As EventArgs) Handles 客戶資料轉移_tsm.Click, 客戶資料轉移_bt.Click
        客戶資料轉移.Show()
    End Sub

    Private Sub 報修單_Click(sender As Object, e As EventArgs) Handles 報修單_tsm.Click, 報修單_bt.Click
        報修單.Show()
    End Sub

    Private Sub 休假歷史紀錄_Click(sender As Object, e As EventArgs) Handles 休假歷史紀錄_tsm.Click, 休假歷史紀錄_bt.Click
        休假歷史紀錄.MdiParent = Me
        休假歷史紀錄.Show()
    End Sub

    Private Sub 到離職管理_Click(sender As Object, e As EventArgs) Handles 到離職管理_tsm.Click, 到離職管理_bt.Click
        到離職管理.MdiParent = Me
        到離職管理.Show()
    End Sub

End Class
