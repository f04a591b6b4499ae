''' <summary>輸入管理密碼的對話框：輸入的文字放入 PA，取消則 PA 為空。</summary>
Public Class 輸入密碼

    ''' <summary>
    ''' Emptied on each showing.
    ''' </summary>
    Private Sub 輸入密碼_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        密碼_tb.Text = ""
        密碼_tb.Focus()
    End Sub

    Private Sub 輸入密碼_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Any close other than OK, the title-bar close box included, leaves PA empty.
        PA = If(DialogResult = DialogResult.OK, 密碼_tb.Text, "")
    End Sub
End Class
