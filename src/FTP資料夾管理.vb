''' <summary>
''' Form that shows the rows returned by SQL_FTP資料夾路徑分配 in a grid and copies a clicked row into four
''' text boxes. The add, edit and delete buttons call shared SQL helpers, close conn and then reload
''' the grid through Set_資料夾清單. Mouse and key activity sets timeNow to 0 and restarts the parent
''' form's Timer1. Closing the form calls 虛擬桌面開啟.
''' </summary>
Public Class FTP資料夾管理

    ReadOnly ds As New DataSet

    Private Sub Set_資料夾清單()
        '資料庫查詢
        資料夾清單_dgv.DataSource = Nothing
        ds.Clear()

        資料夾清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        資料夾清單_dgv.ColumnHeadersHeight = 25
        資料夾清單_dgv.AllowUserToAddRows = False

        SQL_FTP資料夾路徑分配()
        da.Fill(ds)
        資料夾清單_dgv.DataSource = ds.Tables(0)
        conn.Close()

        資料夾清單_dgv.Columns(0).FillWeight = 70
        資料夾清單_dgv.Columns(1).FillWeight = 200
        資料夾清單_dgv.Columns(2).FillWeight = 200
        資料夾清單_dgv.Columns(3).FillWeight = 70

    End Sub


    Private Sub FTP資料夾管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.NORSALIX
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True

        Target1 = Target
        ' New Uri throws if Target is not a valid absolute URI.
        WebBrowser1.Url = New Uri(Target1)
        Set_資料夾清單()
    End Sub

    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        SQL_Module.MyModule1.虛擬桌面開啟()
    End Sub

    Private Sub 登入閒置控制_MouseMove(sender As Object, e As EventArgs) Handles MyBase.MouseMove
        timeNow = 0
        My.Forms.NORSALIX.Timer1.Enabled = False
        ' Turning Timer1 off and on again restarts its interval count.
        My.Forms.NORSALIX.Timer1.Enabled = True
    End Sub

    Private Sub 登入閒置控制_KeyPress(sender As Object, e As EventArgs) Handles MyBase.KeyPress
        timeNow = 0
        My.Forms.NORSALIX.Timer1.Enabled = False
        My.Forms.NORSALIX.Timer1.Enabled = True
    End Sub

    Private Sub 資料夾清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 資料夾清單_dgv.CellClick
        ' Header clicks give RowIndex -1 and are ignored.
        If e.RowIndex = -1 Then
        Else
            資料夾名稱_tb.Text = 資料夾清單_dgv(0, e.RowIndex).Value.ToString
            指定頁面_tb.Text = 資料夾清單_dgv(1, e.RowIndex).Value.ToString
            備註_tb.Text = 資料夾清單_dgv(2, e.RowIndex).Value.ToString
            指定_tb.Text = 資料夾清單_dgv(3, e.RowIndex).Value.ToString
        End If
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        SQL_FTP資料夾管理表_新增()
        conn.Close()
        Set_資料夾清單()
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        SQL_FTP資料夾管理表_修改()
        conn.Close()
        Set_資料夾清單()
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        Dim msgResult As DialogResult = MessageBox.Show("確定要刪除該筆資料??", "請選擇", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Nothing is deleted unless the user answers Yes.
        If msgResult = DialogResult.Yes Then
            SQL_FTP資料夾管理表_刪除()
            conn.Close()
            Set_資料夾清單()
        End If
    End Sub

End Class
