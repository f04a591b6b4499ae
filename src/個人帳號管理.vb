''' <summary>登入者修改自己的帳號與密碼；存檔時密碼日期記為今天。</summary>
Public Class 個人帳號管理

    ''' <summary>
    ''' The code reads dr right after SQL_使用者資料 runs and takes only the first row. Closing conn
    ''' afterward also ends that reader.
    ''' </summary>
    Private Sub 個人帳號管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SQL_登入與主程式.SQL_使用者資料()
        If dr.Read = True Then
            姓名_rtb.Text = dr("姓名").ToString
            帳號_rtb.Text = dr("帳號").ToString
            密碼_rtb.Text = dr("密碼").ToString
        End If
        conn.Close()
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        ' The date reaches 使用者資料修改 only through the global DTP, so DTP must be set before that
        ' call.
        DTP = Format(Today, "yyyy/MM/dd")
        SQL_登入與主程式.SQL_使用者資料修改()
        conn.Close()
        ' gUser帳號 changes only after the save, so the global account stays in step with the stored
        ' one.
        gUser帳號 = 帳號_rtb.Text
        MsgBox("存檔完成!!")
        DialogResult = DialogResult.OK
    End Sub
End Class
