''' <summary>
''' 程式共用的全域變數。PA 系列在畫面與 SQL 模組之間傳值；CC(1..權限數量) 為登入者的權限，
''' 由 登入權限 所列的欄位讀入 (前八欄之後依序為 CC01…CC128)。
''' </summary>
Module 全域變數
    Public PA, PA1, PA2, PA3, PA4, PA5, PA6, PA9, PA11, PA20, PA32 As String
    Public PA37, PA38, PA39, PA40, PA41, PA42, PA43, PA44, PA46, PA47, PA48, PA49, PA56 As String

    Public Const 權限數量 As Integer = 128
    ''' <summary>
    ''' CC(權限數量) declares 129 elements, indices 0 through 128, and the permission columns map to 1
    ''' through 128.
    ''' </summary>
    Public CC(權限數量) As Boolean
    ''' <summary>
    ''' ToString("00") pads to at least two digits, so 1 gives CC01, 99 gives CC99 and 128 gives
    ''' CC128. The list has 8 + 128 = 136 columns.
    ''' </summary>
    Public ReadOnly 登入權限 As String = "帳號, 密碼, 密碼日期, 姓名, 部門, 處別, 課別, 組別, " &
        String.Join(", ", Enumerable.Range(1, 權限數量).Select(Function(i) "CC" & i.ToString("00")))

    Public gUserName, gUser帳號 As String
    Public 登入人級別, 登入人部門, 登入人課別, 登入人組別, 登入人IP, g_conn_type As String
    ' 本執行檔的版本號，與 版本號管理.系統認證版本號 同樣的 10 個字元。
    Public 版本 As String = "2024100101"
    Public 版本號, 資料庫版本 As String
    Public 密碼時限 As Integer
    Public Target, Target1 As String
    Public timeNow, timeNow2, timeExit, timeExit2 As Integer
    Public 主頁開啟 As Boolean
    Public 圖片庫 As String
    Public DTP, DTP1 As String
    ''' <summary>
    ''' DTPS(4) holds five entries, indices 0 through 4.
    ''' </summary>
    Public DTPS(4) As String
    Public NN1 As Integer
    Public 工人 As Boolean
    Public 客戶_洽談選擇 As String
    Public 在職 As Boolean
    Public 資料數, 最終數 As Integer
    Public 圖片傳遞 As Image
    Public PDF路徑 As String
    Public 太陽能列印選項 As String
End Module
