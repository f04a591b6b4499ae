Imports NORSALIX.My

Public Class MainWindowTests
    <Fact>
    Public Sub TitleAndMenusFollowTheUsersLevelAndPermissions()
        Ui.Run(Sub()
                   Db.Reset()
                   ' LogIn takes the account, the level code 05 and permissions 5, 19 and 51; the
                   ' title shows the user as 測試員 plus the account.
                   Dim main = Session.LogIn("u50", "05", 5, 19, 51)
                   Assert.Equal("NORSALIX  --  公司伺服器  --  測試員u50  --  系統版本  :" & 版本, main.Text)
                   ' Menu entries are checked through Available and buttons through Enabled, so
                   ' missing permissions hide menus but only disable buttons.
                   Assert.True(main.業務管理系統_tsm.Available And main.客戶資料表_tsm.Available And main.案件摘要表_tsm.Available)
                   Assert.True(main.客戶資料表_bt.Enabled And main.案件摘要表_bt.Enabled)
                   Assert.False(main.案件管理系統_tsm.Available Or main.公函_tsm.Available Or main.系統設定_tsm.Available)
                   Assert.False(main.公函_bt.Enabled Or main.系統使用者管理_bt.Enabled)
               End Sub)
        Ui.Run(Sub()
                   Db.Reset()
                   Dim main = Session.LogIn("u51", "00")
                   ' Level code 00 adds the server address to the end of the title.
                   Assert.EndsWith(" -- IP : " & Db.Server, main.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PasswordEqualToTheAccountOpensOwnAccount()
        Ui.Run(Sub()
                   Db.Reset()
                   ' The password equals the account name, which is what sends this login to the
                   ' own-account screen.
                   Session.AddUser("u52", "u52", "趙同碼", "05")
                   Session.AnswerRegistration()
                   Dim login = Session.StartLogin()
                   Dim opened As Form = Nothing
                   Ui.Answer(New Action(Of Form)(Sub(f)
                                                     opened = f
                                                     f.Close()
                                                 End Sub))
                   login.帳號_rtb.Text = "u52"
                   login.密碼_rtb.Text = "u52"
                   login.OK.PerformClick()
                   ' The own-account dialog may open after OK returns, hence the wait until the
                   ' answer has run.
                   Ui.WaitUntil(Function() opened IsNot Nothing)
                   Assert.IsType(Of 個人帳號管理)(opened)
               End Sub)
    End Sub

    <Fact>
    Public Sub ButtonsAndMenuItemsOpenTheirScreens()
        Ui.Run(Sub()
                   Db.Reset()
                   ' Permissions 4 and 44 are granted so the screens below can open; 4 is the one
                   ' the FTP screen needs.
                   Dim main = Session.LogIn("u53", "05", 4, 44)
                   Dim opened As New List(Of Type)
                   For Each open As Action In {New Action(AddressOf main.個人帳號管理_bt.PerformClick),
                                               New Action(AddressOf main.系統對應電腦註冊_bt.PerformClick)}
                       ' A fresh answer is set before each click, so each dialog's type is
                       ' recorded and the dialog closed before the next one opens.
                       Ui.Answer(New Action(Of Form)(Sub(f)
                                                         opened.Add(f.GetType())
                                                         f.Close()
                                                     End Sub))
                       open()
                   Next
                   Assert.Equal({GetType(個人帳號管理), GetType(系統綁定電腦資訊)}, opened)

                   ' An MDI screen opens maximised inside the main window, which hides its panel meanwhile.
                   main.系統執行檔版本管理_tsm.PerformClick()
                   Dim child = main.ActiveMdiChild
                   Assert.IsType(Of FTP資料夾管理)(child)
                   Assert.Equal(FormWindowState.Maximized, child.WindowState)
                   Assert.False(main.流程空間_p.Visible)
                   child.Close()
                   ' The panel may come back only after Close returns, hence the wait.
                   Ui.WaitUntil(Function() main.流程空間_p.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ComputerRegistrationShowsThisComputerWhateverScreenRanBefore()
        Ui.Run(Sub()
                   Db.Reset()
                   Dim main = Session.LogIn("u58", "05", 44)
                   Dim registered = Db.Query("SELECT MAC碼, 硬碟ID FROM 系統綁定電腦資訊").Rows.Cast(Of DataRow).Single()
                   ' Whatever PA1 and PA2 hold, the dialog must still show this computer's
                   ' registered MAC and disk ID.
                   PA1 = "2026" ' as 休假歷史紀錄 sets year and month
                   PA2 = "12"
                   Dim shown As String() = Nothing
                   Ui.Answer(New Action(Of Form)(Sub(f)
                                                     Dim dialog = CType(f, 系統綁定電腦資訊)
                                                     shown = {dialog.MAC碼_tb.Text, dialog.硬碟ID_tb.Text}
                                                     f.Close()
                                                 End Sub))
                   main.系統對應電腦註冊_tsm.PerformClick()
                   Assert.Equal({registered("MAC碼").ToString(), registered("硬碟ID").ToString()}, shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub WindowsMenuArrangesAndClosesNumberedChildren()
        Ui.Run(Sub()
                   Db.Reset()
                   Dim main = Session.LogIn("u54", "05")
                   main.NewWindowToolStripMenuItem.PerformClick()
                   main.NewWindowToolStripMenuItem.PerformClick()
                   ' New windows are numbered in turn; titles are sorted so the check does not
                   ' rely on MdiChildren's order.
                   Assert.Equal({"視窗 1", "視窗 2"}, main.MdiChildren.Select(Function(f) f.Text).OrderBy(Function(t) t))
                   Assert.False(main.流程空間_p.Visible)
                   main.TileVerticalToolStripMenuItem.PerformClick()
                   ' Vertical tiling puts the two windows side by side, giving two distinct Left
                   ' values; horizontal tiling below gives two distinct Top values.
                   Assert.Equal(2, main.MdiChildren.Select(Function(f) f.Left).Distinct().Count())
                   main.TileHorizontalToolStripMenuItem.PerformClick()
                   Assert.Equal(2, main.MdiChildren.Select(Function(f) f.Top).Distinct().Count())
                   main.CascadeToolStripMenuItem.PerformClick()
                   Assert.Equal(2, main.MdiChildren.Select(Function(f) f.Location).Distinct().Count())
                   main.ArrangeIconsToolStripMenuItem.PerformClick()
                   main.CloseAllToolStripMenuItem.PerformClick()
                   ' Close All removes every child, and the panel shows again once none are left.
                   Ui.WaitUntil(Function() main.MdiChildren.Length = 0 And main.流程空間_p.Visible)
                   Dim login = MyProject.Forms.LoginForm1
                   main.ExitToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
                   ' Exit disposes both the main window and the login form.
                   Assert.True(login.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub ButtonsKeepTheirPlacesInProportionWhenTheWindowIsResized()
        Ui.Run(Sub()
                   Db.Reset()
                   Dim main = Session.LogIn("u55", "05")
                   Dim panel = main.流程空間_p.Size
                   Dim button = main.公函_bt.Bounds
                   ' After growing the window by 400 by 200, each button's bounds scale by the
                   ' panel's ratios: a panel going from 1000 to 1400 wide gives sx 1.4 and moves a
                   ' button at X=100 to X=140, rounded by CInt.
                   main.Size = New Size(main.Width + 400, main.Height + 200)
                   Dim sx = main.流程空間_p.Width / panel.Width, sy = main.流程空間_p.Height / panel.Height
                   Assert.True(sx > 1.2 And sy > 1.2)
                   Assert.Equal(New Rectangle(CInt(button.X * sx), CInt(button.Y * sy), CInt(button.Width * sx), CInt(button.Height * sy)), main.公函_bt.Bounds)
               End Sub)
    End Sub

    <Fact>
    Public Sub IdleTimeAsksToLogInAgainAndThenEndsTheProgram()
        Ui.Run(Sub()
                   Db.Reset()
                   ' timeExit = 2 makes the first idle limit run out soon, so the wait below does
                   ' not take long.
                   Db.Exec("UPDATE 系統閒置時間設定 SET timeExit = 2, timeExit2 = 30")
                   Dim main = Session.LogIn("u56", "00", 2)
                   Dim login = MyProject.Forms.LoginForm1
                   Ui.WaitUntil(Function() Not main.Visible)
                   ' After the idle time the main window is hidden, the login is shown again and
                   ' Timer2 is running.
                   Assert.True(login.Visible And main.Timer2.Enabled)
                   ' Whoever logs in next gets their own title and permissions, and the idle count restarts.
                   Session.AddUser("u57", "pw-u57", "測試員u57", "05")
                   login.帳號_rtb.Text = "u57"
                   login.密碼_rtb.Text = "pw-u57"
                   login.OK.PerformClick()
                   ' Logging in again shows the main window with Timer1 running again and Timer2
                   ' stopped.
                   Assert.True(main.Visible And main.Timer1.Enabled And Not main.Timer2.Enabled)
                   Assert.Equal("NORSALIX  --  公司伺服器  --  測試員u57  --  系統版本  :" & 版本, main.Text)
                   ' u57 was given no permissions, so this button stays disabled.
                   Assert.False(main.系統使用者管理_bt.Enabled)

                   Db.Exec("UPDATE 系統閒置時間設定 SET timeExit2 = 1")
                   ' Both the table and the timeExit2 variable are set to 1, so with no new login
                   ' the program hides the main window again and then disposes both forms.
                   timeExit2 = 1
                   Ui.WaitUntil(Function() Not main.Visible)
                   Ui.WaitUntil(Function() main.IsDisposed And login.IsDisposed)
               End Sub)
    End Sub
End Class
