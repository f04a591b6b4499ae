Imports System.Data.SqlClient

''' <summary>
''' 所有 SQL 共用的連線、命令與讀取物件：ConnOpen() 開啟連線，設定 SQL1，再以 CmdSet_For_dr() 或
''' CmdSet_For_DGV() 執行，最後 conn.Close()。新的 SQL 以 參數() 傳入值，由下一個 CmdSet_ 帶入命令。
''' </summary>
Module SQL_Module
    ''' <summary>
    ''' One connection object serves the whole program; each ConnOpen variant closes it and reopens
    ''' it with a different connection string, so only one database is open at a time.
    ''' </summary>
    Friend conn As New SqlConnection
    Friend da As SqlDataAdapter
    Friend dr As SqlDataReader
    Friend SQL1 As String
    Friend SQL2 As String
    Friend ConString As String
    Friend ConString2 As String
    Friend ConString4 As String
    ''' <summary>
    ''' Queued parameters wait here for the next 命令. 連線開啟 empties the list, so values must be queued
    ''' after ConnOpen and before the CmdSet_ call.
    ''' </summary>
    Private ReadOnly 待用參數 As New List(Of SqlParameter)

    Friend Sub ConnOpen()
        連線開啟(ConString)
    End Sub

    Friend Sub ConnOpen_圖庫SQL()
        連線開啟(ConString2)
    End Sub

    Friend Sub ConnOpenFTP()
        連線開啟(ConString4)
    End Sub

    Private Sub 連線開啟(連線字串 As String)
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        conn.Close()
        待用參數.Clear()
        conn.ConnectionString = 連線字串
        conn.Open()
    End Sub

    ''' <summary>為下一個 CmdSet_ 執行的 SQL1 加入參數值 (名稱如 "@帳號")。</summary>
    Friend Sub 參數(名稱 As String, 值 As Object)
        待用參數.RemoveAll(Function(p) p.ParameterName = 名稱)
        待用參數.Add(New SqlParameter(名稱, If(值, DBNull.Value)))
    End Sub

    ''' <summary>
    ''' Binds whatever SQL1 holds now and moves all queued parameters onto the command, then clears
    ''' the queue so each value is used once. A name queued twice keeps only its last value, because
    ''' 參數 removes the earlier one.
    ''' </summary>
    Private Function 命令() As SqlCommand
        Dim cmd As New SqlCommand(SQL1, conn)
        cmd.Parameters.AddRange(待用參數.ToArray())
        待用參數.Clear()
        Return cmd
    End Function

    Friend Sub CmdSet_For_dr()
        dr = 命令().ExecuteReader()
    End Sub

    Friend Sub CmdSet_For_DGV()
        da = New SqlDataAdapter(命令())
    End Sub

    Friend Sub CmdSet_For_dr_pic()
        Dim cmd As SqlCommand = 命令()
        cmd.Parameters.Add("@binary_file", SqlDbType.Image).Value = IO.File.ReadAllBytes(PA49)
        dr = cmd.ExecuteReader()
    End Sub

    Friend Class MyModule1
        ''' <summary>子視窗關閉時呼叫：沒有子視窗留下時，再顯示主視窗的按鈕面板。關閉中的子視窗
        ''' 此時仍在 MdiChildren 裡，所以在關閉完成後再看。</summary>
        Shared Sub 虛擬桌面開啟()
            ' BeginInvoke needs a window handle, so nothing is queued before the form has one.
            If NORSALIX.IsHandleCreated Then
                NORSALIX.BeginInvoke(New MethodInvoker(Sub() NORSALIX.流程空間_p.Visible = NORSALIX.MdiChildren.Length = 0))
            End If
        End Sub
    End Class
End Module
