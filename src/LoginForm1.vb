Imports System.IO
Imports System.Net.Security
Imports System.Data.SqlClient
Imports System.Environment
Imports System.Security.Cryptography.X509Certificates
Imports System.Management

Public Class LoginForm1

    ''' <summary>
    ''' Filled by MAC碼與硬碟資料 and copied into PA1–PA4 by PA設為本機識別碼. They stay Nothing until that WMI
    ''' read has run.
    ''' </summary>
    Dim MACKK, diskId, diskSerialNumber, diskModel As String
    Dim Str As String = Application.StartupPath
    ''' <summary>
    ''' FFGG is the number of days since the stored password date. GGHH is the number of days left
    ''' before the password limit.
    ''' </summary>
    Dim FFGG, GGHH As Integer
    ''' <summary>
    ''' IP比對 sets this to True when only the test route answered. 公司線路_rb_Click then refuses the
    ''' company route. If neither route answered, the value is left unchanged.
    ''' </summary>
    Dim 內網不通 As Boolean
    Dim FTPIP As String

    ''' <summary>
    ''' Loads the card-number list into the grid. It is reached only through the hidden label, after
    ''' the admin code has been entered.
    ''' </summary>
    Private Sub Set_清單2()
        Dim rec1 As New DataSet

        系統登入_dgv.DataSource = Nothing
        rec1.Clear()

        系統登入_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        系統登入_dgv.ColumnHeadersHeight = 25

        系統登入_dgv.AllowUserToAddRows = False

        SQL_登入與主程式.SQL_系統使用者卡號讀取()
        ' Fill reads through the shared da, so the query call above must run first. The shared
        ' conn is closed once the table is bound.
        da.Fill(rec1)
        系統登入_dgv.DataSource = rec1.Tables(0)
        conn.Close()

        系統登入_dgv.Columns(0).FillWeight = 120
        系統登入_dgv.Columns(1).FillWeight = 30
        系統登入_dgv.Columns(2).Visible = False
        系統登入_dgv.Columns(3).FillWeight = 50
        系統登入_dgv.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)

    End Sub

    ''' <summary>
    ''' Declared here first. On systems without this export, the call raises
    ''' EntryPointNotFoundException and Load falls back to User32.GetDpiForWindow.
    ''' </summary>
    <Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function GetDpiForWindow(ByVal hWnd As IntPtr) As UInteger
    End Function

    Private Sub LoginForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dpi As UInteger
        Try
            dpi = GetDpiForWindow(Me.Handle)
        Catch ex As EntryPointNotFoundException
            dpi = User32.GetDpiForWindow(Me.Handle)
        End Try
        ' With 144 dpi, sca is 1.5 and formats to 150%, so the warning shows. Only 96 dpi gives
        ' 100% and no message.
        Dim sca As Single = dpi / 96.0F
        Dim csca As String = sca.ToString("P0")
        If Not csca = "100%" Then
            MsgBox("請先調整您螢幕的比例，在不是100%的情況下，會造成部分系統畫面混亂!!")
        End If
    End Sub

    Private Sub LoginForm1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The narrow 420-wide size keeps the grid area out of view. The form is centred on the
        ' primary screen before the connection checks start.
        Me.Size = New Size(420, 289)
        Dim p As Rectangle = Screen.PrimaryScreen.Bounds
        Me.Left = (p.Width - Me.Width) / 2
        Me.Top = (p.Height - Me.Height) / 2
        系統登入_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6F)

        計算分流.Enabled = True
    End Sub

    ''' <summary>
    ''' The timer switches itself off, so the route test and version read run only once after the
    ''' form is shown. Timer1 starts afterwards.
    ''' </summary>
    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        計算分流.Enabled = False

        IP比對()


        SQL_登入與主程式.SQL_系統版本號驗證()
        ' dr is a shared reader. When it returns no row, 資料庫版本 and 版本號 keep their earlier values.
        If dr.Read = True Then
            資料庫版本 = dr.Item("系統認證版本號")
            版本號 = dr.Item("系統認證版本號")
        End If
        conn.Close()

        Timer1.Enabled = True
    End Sub

    Private Sub 後續動作()
        執行檔版本號_lb.Text = "執行檔版本號 : " & 版本
        資料庫版本號_lb.Text = "資料庫版本號 : " & 資料庫版本

        ' Both labels share a prefix, so only the last ten characters are compared. That is the
        ' tail of each version string.
        If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) <> Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10) Then
            登入()
            自動更新2()
        Else
            登入()
        End If

        MAC碼與硬碟資料()

        PA設為本機識別碼()

        ' A row here means this computer's identifiers, just copied into PA1–PA4, are registered.
        SQL_登入與主程式.SQL_電腦綁定()
        If dr.Read = True Then

        Else
            '2021/10/8 採用新的方式防止別人使用系統。
            輸入密碼.ShowDialog()
            ' Only the admin code opens 系統綁定電腦資訊. The binding is then checked again, and the form
            ' closes if it is still missing.
            If PA = "ADMIN-CODE-PLACEHOLDER" Then
                系統綁定電腦資訊.ShowDialog()
                SQL_登入與主程式.SQL_電腦綁定()
                If dr.Read = True Then

                Else
                    MsgBox("該電腦尚未進行認證，無法使用系統!!")
                    Me.Close()
                End If
            Else
                MsgBox("該電腦尚未進行認證，無法使用系統!!")
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>PA1–PA4 = 這台電腦的識別碼 (MAC碼與硬碟資料 讀的)，給電腦綁定的查詢與註冊。</summary>
    Friend Sub PA設為本機識別碼()
        PA1 = MACKK
        PA2 = diskId
        PA3 = diskSerialNumber
        PA4 = diskModel
    End Sub

    Private Sub MAC碼與硬碟資料()
        ' Each IP-enabled adapter overwrites MACKK, so the last enabled adapter in WMI order wins.
        Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
        Dim collection As ManagementObjectCollection = searcher.Get()

        For Each mc As ManagementObject In collection
            If CBool(mc("IPEnabled")) Then
                MACKK = CStr(mc("MACAddress"))
            End If
        Next

        Dim searcherHD As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        Dim collectionHD As ManagementObjectCollection = searcherHD.Get()
        ' Exit For keeps only the first disk drive. diskId holds that drive's size rather than an
        ' identifier.
        For Each drive As ManagementObject In collectionHD
            diskId = CStr(drive("size"))
            diskSerialNumber = CStr(drive("serialnumber"))
            diskModel = CStr(drive("Model"))
            Exit For
        Next
    End Sub


    Private Sub IP比對()
        ' The company address is tried first with a 1.5 timeout, then the test address with 1.
        ' 連線字串 runs even when both fail, using whichever radio button is already checked.
        If SQL_連線狀態模組1.ConnectTest1(My.Settings.公司線路位址, 1.5D) Then
            公司線路_rb.Checked = True
            測試線路_rb.Checked = False
            內網不通 = False
        ElseIf SQL_連線狀態模組2.ConnectTest2(My.Settings.測試線路位址, 1D) Then
            公司線路_rb.Checked = False
            測試線路_rb.Checked = True
            內網不通 = True
        Else
            MsgBox("無法連線到任何伺服器，請聯繫系館管理員!!")
        End If

        連線字串()
    End Sub

    ''' <summary>
    ''' PA is also where the entered admin code is compared, so this call overwrites any earlier
    ''' value of PA.
    ''' </summary>
    Private Sub 連線字串()
        If 公司線路_rb.Checked = True Then
            登入人IP = My.Settings.公司線路位址
            g_conn_type = "公司伺服器"
            PA = "公司"
        Else
            登入人IP = My.Settings.測試線路位址
            g_conn_type = "測試伺服器"
            PA = "測試"
        End If

        SQL_連線字串.SQL_連線字串_主機()
    End Sub

    ''' <summary>
    ''' Keeps ticking while a SYS-UPDATE process is running. Once the updater exe exists but no such
    ''' process is found, the timer stops, the copy in the startup folder is removed, and 後續動作 runs.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim newP As Boolean = False
        Dim MMs As String = Application.StartupPath

        If System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.Desktop & "\SYS-UPDATE.exe") = True OrElse System.IO.File.Exists(MMs & "\SYS-UPDATE.exe") = True Then
            Dim processes() As Process = Process.GetProcesses()

            For Each tempProcess As Process In processes
                Try
                    If "SYS-UPDATE".Equals(tempProcess.ProcessName) Then
                        newP = True
                    End If
                Catch ex As InvalidOperationException ' exited since the list was taken: not SYS-UPDATE
                End Try
            Next
            If newP = False Then
                Timer1.Enabled = False
                If File.Exists(Str & "\SYS-UPDATE.exe") Then
                    File.Delete(Str & "\SYS-UPDATE.exe")
                End If
                後續動作()
            End If
        Else
            Timer1.Enabled = False
            後續動作()
        End If
    End Sub

    ''' <summary>
    ''' Besides the version, this reads the password limit in days and the update base address that
    ''' 自動更新2 joins with the file name.
    ''' </summary>
    Private Sub 登入()
        SQL_登入與主程式.SQL_系統版本號驗證()
        If dr.Read = True Then
            資料庫版本 = dr.Item("系統認證版本號")
            版本號 = dr.Item("系統認證版本號")
        End If
        conn.Close()
        SQL_登入與主程式.SQL_系統預設值()
        If dr.Read = True Then
            密碼時限 = dr.Item("密碼重設天數")
        End If
        conn.Close()
        Target = My.Settings.更新位址
    End Sub

    ''' <summary>
    ''' A NOTAUTO.txt file in the startup folder turns updating off. Otherwise the updater is
    ''' downloaded, started, and this form closes.
    ''' </summary>
    Private Sub 自動更新2()
        Dim filePath As String = System.Windows.Forms.Application.StartupPath

        If System.IO.File.Exists(filePath & "\NOTAUTO.txt") = True Then

        Else
            My.Computer.Network.DownloadFile(Target & "SYS-UPDATE.exe", filePath & "\SYS-UPDATE.exe")
            Shell(filePath & "\SYS-UPDATE.exe", AppWinStyle.NormalFocus)
            Me.Close()
        End If
    End Sub

    Private Sub 登入第一層()

        ' 登入程序 still runs after 自動更新2 returns. When NOTAUTO.txt is present, the form does not
        ' close and login simply continues.
        If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) <> Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10) Then
            自動更新2()
            登入程序()
        Else
            登入程序()
        End If
    End Sub

    ''' <summary>
    ''' Reads the user level first, then the account row. The password, name, units and the
    ''' permission flags are taken from that row.
    ''' </summary>
    Private Sub 登入程序()
        If 帳號_rtb.Text = "" Then
            MsgBox("沒有輸入帳號!!")
        ElseIf 帳號_rtb.Text <> "" Then
            SQL_登入與主程式.SQL_使用者級別宣告()

            If dr.Read = True Then
                登入人級別 = dr("級別").ToString
            End If

            SQL_登入與主程式.SQL_使用者權限宣告()

            If dr.Read = True Then
                密碼驗證_tb.Text = dr("密碼").ToString
                密碼日期_tb.Text = dr("密碼日期").ToString
                gUserName = dr("姓名").ToString
                登入人部門 = dr("部門").ToString
                登入人課別 = dr("課別").ToString
                登入人組別 = dr("組別").ToString
                gUser帳號 = 帳號_rtb.Text

                For j As Integer = 1 To 權限數量
                    ' CC(j) takes column j+7. For example, CC(1) comes from dr(7) and CC(63) from
                    ' dr(70).
                    CC(j) = dr(j + 8 - 1)
                Next

                ' Example: with 密碼時限 90 and a password set 85 days ago, GGHH is 5 and login
                ' continues. At 90 days GGHH is 0 and the reset dialog opens instead.
                FFGG = DateDiff("d", 密碼日期_tb.Text, Format(Today, "yyyy/MM/dd"))

                ' A true CC(63) blocks login entirely. CC(45) decides whether the password age
                ' check applies at all.
                If CC(63) = True Then
                    MsgBox("人員已離職，帳號無法再登入!!")
                Else
                    If CC(45) = True Then
                        GGHH = 密碼時限 - FFGG
                        If GGHH <= 0 Then
                            MsgBox("密碼過期，請重新設定!!")
                            個人帳號管理.ShowDialog()
                        Else
                            登入第二層()
                        End If
                    Else
                        登入第二層()
                    End If
                End If
            Else
                MsgBox("帳號有誤，請重新輸入!!")
            End If
            dr.Close()
        End If
        ' dr.Close runs only for a non-empty account, but conn.Close runs on every path.
        conn.Close()
    End Sub

    Private Sub 登入第二層()
        ' A stored empty password is refused even when the typed one is also empty. Any other
        ' mismatch shows the wrong-password message.
        If 密碼_rtb.Text = 密碼驗證_tb.Text Then
            If 密碼驗證_tb.Text = "" Then
                MsgBox("沒有輸入密碼!!")
                Exit Sub
            Else
                ' Timer1 is stopped so the update check cannot run again while the main window
                ' NORSALIX is open.
                Me.Hide()
                Timer1.Enabled = False
                NORSALIX.Show()
                密碼_rtb.Text = ""
                帳號_rtb.Text = ""
            End If
        ElseIf 密碼_rtb.Text <> 密碼驗證_tb.Text Then
            MsgBox("密碼錯誤!!")
            Exit Sub
        End If
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click

        ' With binding checked, an unregistered computer closes the form unless the account is
        ' u00001 or U00001.
        If 登入綁定_ch.Checked = True Then
            PA設為本機識別碼()

            SQL_登入與主程式.SQL_電腦綁定()
            If dr.Read = True Then
                conn.Close()
                登入第一層()
            Else
                If 帳號_rtb.Text = "u00001" Or 帳號_rtb.Text = "U00001" Then
                    conn.Close()
                    登入第一層()
                Else
                    conn.Close()
                    MsgBox("該電腦沒有註冊，無法使用系統!!")
                    Me.Close()
                End If
            End If
        Else
            conn.Close()
            登入第一層()
        End If
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub 系統登入_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 系統登入_dgv.CellClick
        ' A header click has RowIndex -1 and is ignored. Any row click fills in the card number
        ' and triggers the OK button.
        If e.RowIndex = -1 Then

        Else
            帳號_rtb.Text = 系統登入_dgv.Item("ID卡號", e.RowIndex).Value.ToString()
            OK.PerformClick()
        End If
    End Sub

    Private Sub 帳號_rtb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 帳號_rtb.KeyPress
        ' The Enter key submits from the account box.
        If e.KeyChar = ChrW(13) Then
            OK.PerformClick()
        End If
    End Sub

    Private Sub 密碼_rtb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 密碼_rtb.KeyPress
        If e.KeyChar = ChrW(13) Then
            OK.PerformClick()
        End If
    End Sub

    Private Sub 帳號_rtb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 帳號_rtb.TextChanged
        ' A 10-character numeric entry is treated as a card swipe. Writing the looked-up account
        ' back re-raises this event, but a non-numeric account exits at once.
        If IsNumeric(帳號_rtb.Text) Then
            If 帳號_rtb.Text.Length = 10 Then
                SQL_登入與主程式.SQL_刷卡登入()
                If dr.Read = True Then
                    帳號_rtb.Text = dr("帳號").ToString
                    密碼_rtb.Text = dr("密碼").ToString
                    conn.Close()
                Else
                    帳號_rtb.Text = ""
                    密碼_rtb.Text = ""
                    conn.Close()
                End If
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub 公司線路_rb_Click(sender As Object, e As EventArgs) Handles 公司線路_rb.Click
        ' When the company network could not be reached at startup, the radio buttons are switched
        ' back to the test route.
        If 內網不通 = False Then
            公司線路_rb.Checked = True
            測試線路_rb.Checked = False
            連線字串()
        Else
            MsgBox("目前無法連線到公司內部網路，請確認你的所在位置，如果您在公司內無法連線到伺服器請聯繫系統管理員!!")
            公司線路_rb.Checked = False
            測試線路_rb.Checked = True
            連線字串()
        End If
    End Sub


    ''' <summary>
    ''' The admin code widens the form to 671 so the grid is visible, then fills it. Any other entry
    ''' restores the narrow size.
    ''' </summary>
    Private Sub 隱藏開關_lb_Click(sender As Object, e As EventArgs) Handles 隱藏開關_lb.Click
        輸入密碼.ShowDialog()
        If PA = "ADMIN-CODE-PLACEHOLDER" Then
            Me.Size = New Size(671, 289)
            Dim p As Rectangle = Screen.PrimaryScreen.Bounds
            Me.Left = (p.Width - Me.Width) / 2
            Me.Top = (p.Height - Me.Height) / 2

            Set_清單2()

        Else
            Me.Size = New Size(420, 289)
            Dim p As Rectangle = Screen.PrimaryScreen.Bounds
            Me.Left = (p.Width - Me.Width) / 2
            Me.Top = (p.Height - Me.Height) / 2
        End If
    End Sub

    ''' <summary>
    ''' Starts the updater on demand. With NOTAUTO.txt present, it does nothing.
    ''' </summary>
    Private Sub 執行更新_bt_Click(sender As Object, e As EventArgs) Handles 執行更新_bt.Click
        自動更新2()
    End Sub

    ''' <summary>
    ''' The test route is always allowed; there is no reachability check here.
    ''' </summary>
    Private Sub 測試線路_rb_Click(sender As Object, e As EventArgs) Handles 測試線路_rb.Click
        公司線路_rb.Checked = False
        測試線路_rb.Checked = True
        連線字串()
    End Sub
End Class
