''' <summary>把這台電腦 (PA1–PA4：MAC碼、硬碟ID、硬碟序列、磁盘型態) 註冊到 系統綁定電腦資訊。</summary>
Public Class 系統綁定電腦資訊

    ''' <summary>
    ''' Fills the four boxes from PA1 to PA4, the values this dialog registers.
    ''' </summary>
    Private Sub 系統綁定電腦資訊_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MAC碼_tb.Text = PA1
        硬碟ID_tb.Text = PA2
        硬碟序列_tb.Text = PA3
        磁盘型態_tb.Text = PA4
    End Sub

    Private Sub 註冊_bt_Click(sender As Object, e As EventArgs) Handles 註冊_bt.Click
        ' The insert runs through SQL_登入與主程式; the shared conn is then closed before the success
        ' message.
        SQL_登入與主程式.SQL_電腦綁定新增()
        conn.Close()
        MsgBox("電腦註冊完成!!")
        ' Closes the modal dialog with OK.
        DialogResult = DialogResult.OK
    End Sub
End Class
