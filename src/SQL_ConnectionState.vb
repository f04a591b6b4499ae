Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Threading

Module SQL_連線狀態模組1
    Private BgWorker1 As New BackgroundWorker
    ''' <summary>
    ''' Set only by the worker thread after a successful open, and polled by ConnectTest1 on the
    ''' calling thread. It is reset to False before each worker starts, so an earlier result is not
    ''' reported.
    ''' </summary>
    Private bConnect As Boolean
    ''' <summary>
    ''' Passes the host from ConnectTest1 to the worker. It is assigned before RunWorkerAsync, so
    ''' ConnectMSSQLServer builds its string with the current host.
    ''' </summary>
    Private ServerIP As String
    Public Function ConnectTest1(varServerIP As String, Optional varTimeout As Decimal = 1.5) As Boolean
        BgWorker1 = New BackgroundWorker                                     '每次用新的 BgWorker 物件：上一次的連線若仍在嘗試 (Connection Timeout=0) 無法停止，就讓它自行結束；事件常式也只加一次
        AddHandler BgWorker1.DoWork, AddressOf BgWorker1_DoWork              '處理事件常式給 BgWorker 物件
        Try
            ' With an empty host the function returns False, the Boolean default, and the new
            ' worker is never started.
            If varServerIP = "" Then Exit Function                               '無輸入 serverIP，結束程式
            ServerIP = varServerIP
            If varTimeout <= 0 Then varTimeout = 1.5                                    '無輸入 Timeout，但是值是 0，因此自行設定 Timeout = 1.5
            Dim counter As Integer, int_timeout As Integer                   '宣告區
            ' This is the number of 100 ms polls. 1.5 gives Int(15) = 15 polls, about 1.5 s, and
            ' 0.25 gives Int(2.5) = 2 polls. Any value below 0.1 gives 0, so the loop is skipped
            ' and False comes back at once.
            int_timeout = Int(varTimeout * 10)
            bConnect = False
            BgWorker1.WorkerSupportsCancellation = True                      '設定 BgWorker 可以被中止
            BgWorker1.RunWorkerAsync()                                       '讓 BgWorker 以另一個執行緒開始執行，執行它的事件處理常式：doWork() 事件中的指令
            ' The flag is checked only after each sleep, so even an immediate connection returns
            ' True no sooner than 100 ms.
            For counter = 1 To int_timeout                                   '在 Timeout 內，一直檢查是否建立了連線
                Thread.Sleep(100)                                            'Thread.Sleep(100)表示延遲 100ms
                If bConnect = True Then
                    ConnectTest1 = True                               '已建立連線
                    Exit Function
                End If
            Next
            ConnectTest1 = False                                 '發生 Timeout 停止連線
            BgWorker1.CancelAsync()
        Catch Err As Exception
            ' After any exception the message is shown and the function returns False, because its
            ' result was never set. The OK/Cancel choice is not read.
            MsgBox(Err.Message, MsgBoxStyle.OkCancel)                                                   '顯示錯誤訊息
        End Try
    End Function
    Private Sub BgWorker1_DoWork(sender As Object, e As DoWorkEventArgs)
        ' The Boolean result is discarded, and success reaches the caller only through bConnect.
        ConnectMSSQLServer()                                                    '用 BgWorker 另一個執行緒執行 SQL Server 連線
    End Sub
    Private Function ConnectMSSQLServer() As Boolean
        Dim SQLConnect As New SqlConnection
        ' Connection Timeout=0 lets Open wait without limit, so the polling loop in ConnectTest1
        ' is the only bound on how long the caller waits.
        SQLConnect.ConnectionString = "Data Source=" & ServerIP & ";Initial Catalog=NORSALIX;Persist Security Info=True;User ID=<DB_USER>;Password=<DB_PASSWORD>;Max pool size = 200;Connection Timeout=0"
        Try
            SQLConnect.Open()
            SQLConnect.Close()
            ' This is reached only when Open and Close both succeed. An exception is swallowed and
            ' leaves the flag False, so the caller sees a timeout rather than an error.
            bConnect = True
        Catch Err As Exception
            '錯誤處理……
        End Try
    End Function
End Module

''' <summary>
''' Runs the same test as SQL_連線狀態模組1 with its own private worker, flag and host, so ConnectTest1
''' and ConnectTest2 can run at once without overwriting each other's state.
''' </summary>
Module SQL_連線狀態模組2
    Private BgWorker2 As New BackgroundWorker
    Private bConnect As Boolean
    Private ServerIP As String
    ''' <summary>
    ''' The default of 1 gives 10 polls, about 1 s, but a non-positive timeout falls back to 1.5 (15
    ''' polls), not to this default.
    ''' </summary>
    Public Function ConnectTest2(varServerIP As String, Optional varTimeout As Decimal = 1) As Boolean
        BgWorker2 = New BackgroundWorker                                     '每次用新的 BgWorker 物件：上一次的連線若仍在嘗試 (Connection Timeout=0) 無法停止，就讓它自行結束；事件常式也只加一次
        AddHandler BgWorker2.DoWork, AddressOf BgWorker2_DoWork              '處理事件常式給 BgWorker 物件
        Try
            If varServerIP = "" Then Exit Function                               '無輸入 serverIP，結束程式
            ServerIP = varServerIP
            If varTimeout <= 0 Then varTimeout = 1.5                                    '無輸入 Timeout，但是值是 0，因此自行設定 Timeout = 1.5
            Dim counter As Integer, int_timeout As Integer                   '宣告區
            int_timeout = Int(varTimeout * 10)
            bConnect = False
            BgWorker2.WorkerSupportsCancellation = True                      '設定 BgWorker 可以被中止
            BgWorker2.RunWorkerAsync()                                       '讓 BgWorker 以另一個執行緒開始執行，執行它的事件處理常式：doWork() 事件中的指令
            For counter = 1 To int_timeout                                   '在 Timeout 內，一直檢查是否建立了連線
                Thread.Sleep(100)                                            'Thread.Sleep(100)表示延遲 100ms
                If bConnect = True Then
                    ConnectTest2 = True                               '已建立連線
                    Exit Function
                End If
            Next
            ConnectTest2 = False                                 '發生 Timeout 停止連線
            BgWorker2.CancelAsync()
        Catch Err As Exception
            MsgBox(Err.Message, MsgBoxStyle.OkCancel)                                                   '顯示錯誤訊息
        End Try
    End Function
    Private Sub BgWorker2_DoWork(sender As Object, e As DoWorkEventArgs)
        ConnectMSSQLServer()                                                    '用 BgWorker 另一個執行緒執行 SQL Server 連線
    End Sub
    Private Function ConnectMSSQLServer() As Boolean
        Dim SQLConnect As New SqlConnection
        SQLConnect.ConnectionString = "Data Source=" & ServerIP & ";Initial Catalog=NORSALIX;Persist Security Info=True;User ID=<DB_USER>;Password=<DB_PASSWORD>;Max pool size = 200;Connection Timeout=0"
        Try
            SQLConnect.Open()
            SQLConnect.Close()
            bConnect = True
        Catch Err As Exception
            '錯誤處理……
        End Try
    End Function
End Module
