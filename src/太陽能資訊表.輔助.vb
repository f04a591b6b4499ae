' Event handlers for the solar information form, all acting on its own controls. Date pickers are
' blanked with a single-space custom format and show yyyy/MM/dd again once clicked, and one button
' copies the lessor name into the landowner box. Changing the selected employee, only once 已開啟 is
' true, empties every text box, blanks both dates, then calls Set_清單.
Imports System.Data.OleDb

Partial Public Class 太陽能資訊表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Format stays Custom after blanking, so swapping the format string alone brings the date back
    ''' into view.
    ''' </summary>
    Private Sub 太陽開始_dtp_MouseDown(sender As Object, e As EventArgs) Handles 太陽開始_dtp.MouseDown
        太陽開始_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 太陽結束_dtp_MouseDown(sender As Object, e As EventArgs) Handles 太陽結束_dtp.MouseDown
        太陽結束_dtp.CustomFormat = "yyyy/MM/dd"
    End Sub

    Private Sub 同出租方_bt_Click(sender As Object, e As EventArgs) Handles 同出租方_bt.Click
        地主_tb.Text = 太_出租_tb.Text
    End Sub

    Private Sub 清除5_bt_Click(sender As Object, e As EventArgs) Handles 清除5_bt.Click
        太陽開始_dtp.Format = DateTimePickerFormat.Custom
        太陽開始_dtp.CustomFormat = " "
        太陽結束_dtp.Format = DateTimePickerFormat.Custom
        太陽結束_dtp.CustomFormat = " "
    End Sub

    Private Sub YS員工_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles YS員工_cb.SelectedIndexChanged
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
End Class
