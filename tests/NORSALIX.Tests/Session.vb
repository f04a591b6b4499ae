Imports NORSALIX.My

''' <summary>Test users, and the program's own start: LoginForm1 shown as the program shows it, this
''' computer registered through the program's own dialog (輸入密碼 with the admin code, then
''' 系統綁定電腦資訊), and a login through the form's fields and OK button.</summary>
Public NotInheritable Class Session
    Public Const AdminCode As String = "ADMIN-CODE-PLACEHOLDER"

    ''' <summary>Adds a user; permissions are CC indexes set on, the rest stay off.</summary>
    Public Shared Sub AddUser(account As String, password As String, name As String, level As String,
                              ParamArray permissions() As Integer)
        Db.Exec("INSERT INTO 使用者權限管理表 (帳號, 密碼, 密碼日期, 姓名, 部門, 處別, 課別, 組別, 職稱, 級別) " &
                "VALUES (@p0, @p1, @p2, @p3, N'管理部', N'管理處', N'資訊課', N'資訊組', N'專員', @p4)",
                account, password, Format(Today, "yyyy/MM/dd"), name, level)
        For Each p In permissions
            Db.Exec("UPDATE 使用者權限管理表 SET CC" & p.ToString("00") & " = 1 WHERE 帳號 = @p0", account)
        Next
    End Sub

    ''' <summary>Answers the next two dialogs: 輸入密碼 with the admin code, then 系統綁定電腦資訊's 註冊.</summary>
    Public Shared Sub AnswerRegistration()
        Ui.Answer(New Action(Of Form)(Sub(f)
                                          CType(f, 輸入密碼).密碼_tb.Text = AdminCode
                                          CType(f, 輸入密碼).確定_bt.PerformClick()
                                      End Sub),
                  New Action(Of Form)(Sub(f) CType(f, 系統綁定電腦資訊).註冊_bt.PerformClick()))
    End Sub

    ''' <summary>Shows LoginForm1 and waits until its start-up (server, versions, computer check) is done.</summary>
    Public Shared Function StartLogin() As LoginForm1
        Dim login = MyProject.Forms.LoginForm1
        login.Show()
        Ui.WaitUntil(Function() login.IsDisposed OrElse (login.執行檔版本號_lb.Text = "執行檔版本號 : " & 版本 AndAlso Not login.Timer1.Enabled))
        Return login
    End Function

    ''' <summary>Adds the user, registers this computer, logs in and returns the main window.</summary>
    Public Shared Function LogIn(account As String, level As String, ParamArray permissions() As Integer) As NORSALIX
        AddUser(account, "pw-" & account, "測試員" & account, level, permissions)
        AnswerRegistration()
        Dim form = StartLogin()
        form.帳號_rtb.Text = account
        form.密碼_rtb.Text = "pw-" & account
        form.OK.PerformClick()
        Assert.True(MyProject.Forms.NORSALIX.Visible, String.Join(" / ", Ui.Messages))
        Return MyProject.Forms.NORSALIX
    End Function
End Class
