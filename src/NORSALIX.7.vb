Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ' 各畫面的選單項目與按鈕：開啟同一個畫面 (預設執行個體)。

    Private Sub 個人帳號管理_Click(sender As Object, e As EventArgs) Handles 個人帳號管理_tsm.Click, 個人帳號管理_bt.Click
        個人帳號管理.ShowDialog()
    End Sub

    Private Sub 系統對應電腦註冊_Click(sender As Object, e As EventArgs) Handles 系統對應電腦註冊_tsm.Click, 系統對應電腦註冊_bt.Click
        系統綁定電腦資訊.ShowDialog()
    End Sub

    Private Sub 系統使用者管理_Click(sender As Object, e As EventArgs) Handles 系統使用者管理_tsm.Click, 系統使用者管理_bt.Click
        系統使用者管理.Show()
    End Sub

End Class
