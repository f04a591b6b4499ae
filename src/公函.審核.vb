' Handles the review workflow buttons on the 公函 form: submit, return, void and approve. Each
' handler first asks for Yes/No confirmation. It then calls the matching SQL_公函_控制表 routine for
' the current 單號_tb record and calls Set_清單1.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic
Partial Public Class 公函
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes Missing.Value for all four optional Add arguments, so Excel uses its default
    ''' placement and count.
    ''' </summary>
    Private Shared Function 新增工作表(xlBook As Workbook) As Worksheet
        Return xlBook.Worksheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value)
    End Function
    Private Sub 送審確認_bt_Click(sender As Object, e As EventArgs) Handles 送審確認_bt.Click
        Dim mResult As DialogResult = MessageBox.Show("請確定是否要將該公函送審?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mResult = DialogResult.Yes Then
            ' Requires a second confirmation: only the exact uppercase text YES submits, and any
            ' other input leaves the record unchanged.
            PA11 = InputBox("請輸入大寫 [YES]，並按下確認來要公函送審!!")
            If PA11 = "YES" Then
                ' The submit date is sent as yyyy/MM/dd text, for example 2024/03/05.
                SQL_公函_控制表送審(Today.ToString("yyyy/MM/dd"), 單號_tb.Text)
                Set_清單1()
                MsgBox("公函已送審!!")
            End If
        End If
    End Sub
    Private Sub 公函退件_bt_Click(sender As Object, e As EventArgs) Handles 公函退件_bt.Click
        Dim mResult As DialogResult = MessageBox.Show("請確定是否要將該公函退件?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mResult = DialogResult.Yes Then
            ''回寫資料庫	
            SQL_公函_控制表退件(單號_tb.Text)
            Set_清單1()
            MsgBox("公函已退件!!")
        End If
    End Sub
    Private Sub 作廢2_bt_Click(sender As Object, e As EventArgs) Handles 作廢2_bt.Click, 作廢_bt.Click
        Dim mResult As DialogResult = MessageBox.Show("請確定該公函使否要作廢?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mResult = DialogResult.Yes Then
            ''回寫資料庫	
            SQL_公函_控制表作廢()
            ' Only the void handler closes the shared conn after its SQL call.
            conn.Close()
            MsgBox("作廢成功!!")
            Set_清單1()

            ' After voiding, users whose 登入人級別 is not "00" lose delete, save and void access.
            If 登入人級別 <> "00" Then
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = False
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            End If
        End If
    End Sub
    Private Sub 審核通過_bt_Click(sender As Object, e As EventArgs) Handles 審核通過_bt.Click
        Dim mResult As DialogResult = MessageBox.Show("請確定該公函使否審核通過?", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mResult = DialogResult.Yes Then
            ''回寫資料庫	
            SQL_公函_控制表過審(單號_tb.Text, Today.ToString("yyyy/MM/dd"), gUserName)
            Set_清單1()
            MsgBox("公函已過審!!")
        End If
    End Sub
End Class
