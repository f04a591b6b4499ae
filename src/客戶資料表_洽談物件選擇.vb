''' <summary>
''' A dialog that loads combo box items from the shared reader after an SQL_客戶系統管理 query on 製錶_tb's
''' text, preselects the previous choice, and stores either the new or the old choice in a global
''' before closing.
''' </summary>
Public Class 客戶資料表_洽談物件選擇
    ''' <summary>
    ''' False while Load fills and presets the combo box, True afterward.
    ''' </summary>
    Dim 已開啟 As Boolean = False
    Private Sub Set_地址地號()
        ' When 製錶_tb reads "所有人", "%" is passed in place of the text.
        If 製錶_tb.Text = "所有人" Then
            SQL_客戶系統管理.SQL_地址地號類別("%")
        Else

            SQL_客戶系統管理.SQL_地址地號類別(製錶_tb.Text)
        End If
        地址地號_cb.Items.Clear()
        ' Adds column 0 of each row; clearing first keeps repeated calls from duplicating items.
        While SQL_Module.dr.Read
            地址地號_cb.Items.Add(SQL_Module.dr(0))
        End While
    End Sub
    Private Sub 客戶資料表_洽談物件選擇_Load(sender As Object, e As EventArgs) Handles Me.Load
        已開啟 = False
        Set_地址地號()
        地址地號_cb.Text = 舊洽談選擇_tb.Text
        已開啟 = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        全域變數.客戶_洽談選擇 = 地址地號_cb.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        全域變數.客戶_洽談選擇 = 舊洽談選擇_tb.Text
        Me.Close()
    End Sub
End Class
