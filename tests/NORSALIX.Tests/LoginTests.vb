Imports System.IO
Imports NORSALIX.My

Public Class LoginTests
    ''' <summary>
    ''' Tests change values of this shared settings instance inside Ui.Run and put them back in
    ''' Finally blocks, so later tests see the defaults again.
    ''' </summary>
    Private Shared ReadOnly Settings As MySettings = MySettings.Default

    Private Shared Sub PressEnter(box As TextBox)
        ' ChrW(13) is the carriage return, so this raises the Enter key as a KeyPress reaches the
        ' box.
        Ui.Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    <Fact>
    Public Sub CompanyLineAnswersAndBothVersionsShowWithoutUpdate()
        Ui.Run(Sub()
                   Db.Reset()
                   ' Without this answer, starting the login asks for the admin code, as
                   ' UnregisteredComputerNeedsTheAdminCodeToRegister shows.
                   Session.AnswerRegistration()
                   Dim login = Session.StartLogin()
                   Assert.True(login.公司線路_rb.Checked)
                   ' With the company line answering, it is the line chosen at start and
                   ' g_conn_type names it 公司伺服器.
                   Assert.Equal("公司伺服器", g_conn_type)
                   ' Both labels show 版本, so program and database versions agree.
                   Assert.Equal("執行檔版本號 : " & 版本, login.執行檔版本號_lb.Text)
                   Assert.Equal("資料庫版本號 : " & 版本, login.資料庫版本號_lb.Text)
                   Assert.True(login.Visible)
                   ' No SYS-UPDATE.exe beside the program shows nothing was downloaded when the
                   ' versions agree.
                   Assert.False(File.Exists(Path.Combine(Windows.Forms.Application.StartupPath, "SYS-UPDATE.exe")))
               End Sub)
    End Sub

    <Fact>
    Public Sub TestLineIsTakenWhenTheCompanyLineDoesNotAnswerAndTheCompanyLineIsThenRefused()
        ' The working address is kept first so Finally can restore the company line even if an
        ' assertion fails.
        Dim company = Db.Server
        Try
            Ui.Run(Sub()
                       ' The company line is pointed at port 1 on the loopback address, which is
                       ' expected not to answer; this equals Db.Server's fallback, so the test
                       ' needs NORSALIX_SQL to name another server.
                       Settings("公司線路位址") = "127.0.0.1,1"
                       Db.Reset()
                       Session.AnswerRegistration()
                       Dim login = Session.StartLogin()
                       Assert.True(login.測試線路_rb.Checked)
                       Assert.Equal("測試伺服器", g_conn_type)
                       ' Choosing the company line while it is unreachable must show the
                       ' no-connection message and leave the test line selected.
                       login.公司線路_rb.PerformClick()
                       Assert.StartsWith("目前無法連線到公司內部網路", Ui.Messages.Last())
                       Assert.True(login.測試線路_rb.Checked And Not login.公司線路_rb.Checked)

                       ' The next start takes the company line once it answers, while the test of the dead
                       ' line still retries in the background (Connection Timeout=0).
                       Settings("公司線路位址") = company
                       ' Clearing the default instance makes the next StartLogin build a fresh
                       ' LoginForm1, which picks its line again.
                       MyProject.Forms.LoginForm1 = Nothing
                       Ui.Messages.Clear()
                       Assert.True(Session.StartLogin().公司線路_rb.Checked)
                       Assert.Empty(Ui.Messages)
                   End Sub)
        Finally
            Settings("公司線路位址") = company
        End Try
    End Sub

    <Fact>
    Public Sub DifferentVersionDownloadsAndStartsTheUpdaterUnlessNotAutoIsBesideTheProgram()
        ' A folder in the temp directory serves as the update address; the SYS-UPDATE.exe put
        ' there is a copy of SysUpdateStandIn.exe.
        Dim updates = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "norsalix-updates")).FullName
        Dim updater = Path.Combine(Windows.Forms.Application.StartupPath, "SYS-UPDATE.exe")
        Dim notAuto = Path.Combine(Windows.Forms.Application.StartupPath, "NOTAUTO.txt")
        ' target is read here and again inside Ui.Run, so Finally has a value to restore even if
        ' Ui.Run fails early.
        Dim target = Settings.更新位址
        Try
            File.Copy(Path.Combine(Windows.Forms.Application.StartupPath, "SysUpdateStandIn.exe"), Path.Combine(updates, "SYS-UPDATE.exe"), True)
            Ui.Run(Sub()
                       target = Settings.更新位址
                       ' AbsoluteUri turns the folder path into a file URI, and the trailing slash
                       ' lets file names be appended to it.
                       Settings("更新位址") = New Uri(updates & "/").AbsoluteUri
                       Db.Reset()
                       ' This database version differs from the program's 版本, which is what starts
                       ' the update path.
                       Db.Exec("UPDATE 版本號管理 SET 系統認證版本號 = N'2099010101'")
                       ' An empty NOTAUTO.txt beside the program holds back the update at start,
                       ' so the login stays open and the update button can be tried.
                       File.WriteAllText(notAuto, "")
                       Session.AnswerRegistration()
                       Dim login = Session.StartLogin()
                       Assert.Equal("資料庫版本號 : 2099010101", login.資料庫版本號_lb.Text)
                       login.執行更新_bt.PerformClick()
                       Assert.True(login.Visible)
                       ' While NOTAUTO.txt is present, the button leaves the login visible and no
                       ' SYS-UPDATE.exe appears beside the program.
                       Assert.False(File.Exists(updater))

                       File.Delete(notAuto)
                       MyProject.Forms.LoginForm1 = Nothing
                       Session.AnswerRegistration()
                       ' Without NOTAUTO.txt, the start itself fetches and runs the updater and
                       ' disposes the login.
                       login = Session.StartLogin()
                       Assert.True(login.IsDisposed)
                       ' A SYS-UPDATE.ran file beside the program is taken as proof that the
                       ' copied updater really ran, not just that it was copied.
                       Ui.WaitUntil(Function() File.Exists(Path.ChangeExtension(updater, ".ran")))
                   End Sub)
        Finally
            Settings("更新位址") = target
            File.Delete(notAuto)
            ' The downloaded updater and its marker are removed so
            ' CompanyLineAnswersAndBothVersionsShowWithoutUpdate, which checks SYS-UPDATE.exe is
            ' absent, still passes.
            File.Delete(updater)
            File.Delete(Path.ChangeExtension(updater, ".ran"))
        End Try
    End Sub

    <Fact>
    Public Sub UnregisteredComputerNeedsTheAdminCodeToRegister()
        Ui.Run(Sub()
                   Db.Reset()
                   ' The answer runs on the next dialog: it types a wrong code into 輸入密碼 and
                   ' confirms.
                   Ui.Answer(New Action(Of Form)(Sub(f)
                                                     CType(f, 輸入密碼).密碼_tb.Text = "wrong"
                                                     CType(f, 輸入密碼).確定_bt.PerformClick()
                                                 End Sub))
                   Dim login = Session.StartLogin()
                   Assert.Equal("該電腦尚未進行認證，無法使用系統!!", Ui.Messages.Last())
                   Assert.True(login.IsDisposed)
                   ' A wrong code refuses this computer: the login closes and no row is written to
                   ' 系統綁定電腦資訊.
                   Assert.Equal(0, Db.Query("SELECT * FROM 系統綁定電腦資訊").Rows.Count)

                   MyProject.Forms.LoginForm1 = Nothing
                   Session.AnswerRegistration()
                   login = Session.StartLogin()
                   Assert.True(login.Visible)
                   ' Single fails unless registering wrote exactly one row.
                   Dim row = Db.Query("SELECT MAC碼, 硬碟ID FROM 系統綁定電腦資訊").Rows.Cast(Of DataRow).Single()
                   Assert.NotEqual("", row("硬碟ID").ToString())

                   ' Registered now: the next start asks nothing.
                   MyProject.Forms.LoginForm1 = Nothing
                   Ui.Messages.Clear()
                   ' A fresh login for the registered computer stays visible and shows no message.
                   Assert.True(Session.StartLogin().Visible)
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoginChecksAccountPasswordAndResignationThenShowsTheMainWindow()
        Ui.Run(Sub()
                   Db.Reset()
                   ' Three accounts cover the refusals below: u10 with permissions 5 and 19, u11
                   ' with an empty stored password, and u12, which is refused as resigned.
                   Session.AddUser("u10", "pw10", "王小明", "05", 5, 19)
                   Session.AddUser("u11", "", "李小華", "05")
                   Session.AddUser("u12", "pw12", "陳離職", "05", 63)
                   Session.AnswerRegistration()
                   Dim login = Session.StartLogin()
                   ' tryLogin returns the last message shown so far, so each call checks the
                   ' message its own attempt added.
                   Dim tryLogin = Function(account As String, password As String)
                                      login.帳號_rtb.Text = account
                                      login.密碼_rtb.Text = password
                                      login.OK.PerformClick()
                                      Return Ui.Messages.LastOrDefault()
                                  End Function
                   Assert.Equal("沒有輸入帳號!!", tryLogin("", "x"))
                   Assert.Equal("帳號有誤，請重新輸入!!", tryLogin("nobody", "x"))
                   Assert.Equal("密碼錯誤!!", tryLogin("u10", "bad"))
                   ' An empty password entry is reported as missing even when the stored password
                   ' is empty too.
                   Assert.Equal("沒有輸入密碼!!", tryLogin("u11", ""))
                   ' u12 gives the right password and is still refused.
                   Assert.Equal("人員已離職，帳號無法再登入!!", tryLogin("u12", "pw12"))
                   Assert.False(MyProject.Forms.NORSALIX.Visible)

                   Ui.Messages.Clear()
                   login.帳號_rtb.Text = "u10"
                   login.密碼_rtb.Text = "pw10"
                   ' Enter in the password box logs in just as the OK button does.
                   PressEnter(login.密碼_rtb)
                   Assert.Empty(Ui.Messages)
                   Assert.False(login.Visible)
                   Assert.True(MyProject.Forms.NORSALIX.Visible)
                   Assert.Equal("王小明", gUserName)
                   ' CC(5) and CC(19) come out True and CC(6) and CC(63) False, matching the 5 and
                   ' 19 given to u10.
                   Assert.True(CC(5) And CC(19))
                   Assert.False(CC(6) Or CC(63))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExpiredPasswordOpensOwnAccountWhoseNewPasswordIsUsedNextTime()
        Ui.Run(Sub()
                   Db.Reset()
                   Session.AddUser("u20", "old", "張O'Neil", "05", 45)
                   ' A password date 91 days back is old enough for the login to call the password
                   ' expired; the yyyy/MM/dd form is the one checked again after saving.
                   Db.Exec("UPDATE 使用者權限管理表 SET 密碼日期 = @p0", Format(Today.AddDays(-91), "yyyy/MM/dd"))
                   Session.AnswerRegistration()
                   Dim login = Session.StartLogin()
                   Ui.Messages.Clear()
                   ' The own-account dialog must arrive with the name loaded, apostrophe included;
                   ' it is then renamed to u21 with password new and saved.
                   Ui.Answer(New Action(Of Form)(Sub(f)
                                                     Dim own = CType(f, 個人帳號管理)
                                                     Assert.Equal("張O'Neil", own.姓名_rtb.Text)
                                                     own.帳號_rtb.Text = "u21"
                                                     own.密碼_rtb.Text = "new"
                                                     own.存檔_bt.PerformClick()
                                                 End Sub))
                   login.帳號_rtb.Text = "u20"
                   login.密碼_rtb.Text = "old"
                   login.OK.PerformClick()
                   ' Only these two messages appear and the main window stays hidden, so the
                   ' expired login does not go through even after saving.
                   Assert.Equal({"密碼過期，請重新設定!!", "存檔完成!!"}, Ui.Messages.ToArray())
                   Assert.False(MyProject.Forms.NORSALIX.Visible)
                   Dim row = Db.Query("SELECT 帳號, 密碼, 密碼日期 FROM 使用者權限管理表").Rows(0)
                   ' Saving also sets 密碼日期 to today, so the new password is not expired at once.
                   Assert.Equal({"u21", "new", Format(Today, "yyyy/MM/dd")}, {row(0), row(1), row(2)})

                   login.帳號_rtb.Text = "u21"
                   login.密碼_rtb.Text = "new"
                   ' The renamed account and its new password now log straight in.
                   login.OK.PerformClick()
                   Assert.True(MyProject.Forms.NORSALIX.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub CardNumberFillsAccountAndPasswordAndAnUnknownCardClearsThem()
        Ui.Run(Sub()
                   Db.Reset()
                   Session.AddUser("u30", "pw30", "林刷卡", "05")
                   Db.Exec("UPDATE 使用者權限管理表 SET ID卡號 = N'0012345678'")
                   Session.AnswerRegistration()
                   Dim login = Session.StartLogin()
                   ' Only the account box is set and no button is pressed, so both boxes are
                   ' filled when the text changes to a known card number.
                   login.帳號_rtb.Text = "0012345678"
                   Assert.Equal({"u30", "pw30"}, {login.帳號_rtb.Text, login.密碼_rtb.Text})
                   login.帳號_rtb.Text = "0099999999"
                   ' An unknown card number clears both boxes instead of leaving the number in
                   ' place.
                   Assert.Equal({"", ""}, {login.帳號_rtb.Text, login.密碼_rtb.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub HiddenUserListNeedsTheAdminCodeAndLogsInThePickedUser()
        Ui.Run(Sub()
                   Db.Reset()
                   Session.AddUser("u40", "pw40", "周一", "03")
                   Session.AddUser("u41", "pw41", "吳二", "05")
                   ' Each card number becomes 00000000 plus the account's last two characters, for
                   ' example u40 gives 0000000040.
                   Db.Exec("UPDATE 使用者權限管理表 SET ID卡號 = N'00000000' + RIGHT(帳號, 2)")
                   Session.AnswerRegistration()
                   Dim login = Session.StartLogin()
                   ' Cancelling the admin-code dialog must leave the login at its narrow width of
                   ' 420.
                   Ui.Answer(New Action(Of Form)(Sub(f) CType(f, 輸入密碼).取消_bt.PerformClick()))
                   Ui.Raise(login.隱藏開關_lb, "OnClick", EventArgs.Empty)
                   Assert.Equal(420, login.Width)

                   Ui.Answer(New Action(Of Form)(Sub(f)
                                                     CType(f, 輸入密碼).密碼_tb.Text = Session.AdminCode
                                                     CType(f, 輸入密碼).確定_bt.PerformClick()
                                                 End Sub))
                   Ui.Raise(login.隱藏開關_lb, "OnClick", EventArgs.Empty)
                   ' The right code widens the login to 671, showing the hidden user list.
                   Assert.Equal(671, login.Width)
                   Dim grid = login.系統登入_dgv
                   Assert.Equal({"周一", "吳二"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("姓名").Value.ToString()))
                   ' Clicking row 1, 吳二, logs that user in directly, with no password typed.
                   Ui.Raise(grid, "OnCellClick", New DataGridViewCellEventArgs(0, 1))
                   Assert.True(MyProject.Forms.NORSALIX.Visible)
                   Assert.Equal("吳二", gUserName)
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelClosesTheLogin()
        Ui.Run(Sub()
                   Db.Reset()
                   Session.AnswerRegistration()
                   Dim login = Session.StartLogin()
                   login.Cancel.PerformClick()
                   ' Cancel disposes the login, not just hides it.
                   Assert.True(login.IsDisposed)
               End Sub)
    End Sub
End Class
