<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 個人帳號管理
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.姓名_lb = New System.Windows.Forms.Label()
        Me.帳號_lb = New System.Windows.Forms.Label()
        Me.密碼_lb = New System.Windows.Forms.Label()
        Me.姓名_rtb = New System.Windows.Forms.TextBox()
        Me.帳號_rtb = New System.Windows.Forms.TextBox()
        Me.密碼_rtb = New System.Windows.Forms.TextBox()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.取消_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        '姓名_lb
        '
        Me.姓名_lb.AutoSize = True
        Me.姓名_lb.Location = New System.Drawing.Point(12, 15)
        Me.姓名_lb.Name = "姓名_lb"
        Me.姓名_lb.Text = "姓名"
        '
        '帳號_lb
        '
        Me.帳號_lb.AutoSize = True
        Me.帳號_lb.Location = New System.Drawing.Point(12, 47)
        Me.帳號_lb.Name = "帳號_lb"
        Me.帳號_lb.Text = "帳號"
        '
        '密碼_lb
        '
        Me.密碼_lb.AutoSize = True
        Me.密碼_lb.Location = New System.Drawing.Point(12, 79)
        Me.密碼_lb.Name = "密碼_lb"
        Me.密碼_lb.Text = "密碼"
        '
        '姓名_rtb
        '
        Me.姓名_rtb.Location = New System.Drawing.Point(70, 12)
        Me.姓名_rtb.Name = "姓名_rtb"
        Me.姓名_rtb.ReadOnly = True
        Me.姓名_rtb.Size = New System.Drawing.Size(200, 25)
        '
        '帳號_rtb
        '
        Me.帳號_rtb.Location = New System.Drawing.Point(70, 44)
        Me.帳號_rtb.Name = "帳號_rtb"
        Me.帳號_rtb.Size = New System.Drawing.Size(200, 25)
        Me.帳號_rtb.TabIndex = 0
        '
        '密碼_rtb
        '
        Me.密碼_rtb.Location = New System.Drawing.Point(70, 76)
        Me.密碼_rtb.Name = "密碼_rtb"
        Me.密碼_rtb.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.密碼_rtb.Size = New System.Drawing.Size(200, 25)
        Me.密碼_rtb.TabIndex = 1
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(114, 113)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(75, 28)
        Me.存檔_bt.TabIndex = 2
        Me.存檔_bt.Text = "存檔"
        '
        '取消_bt
        '
        Me.取消_bt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.取消_bt.Location = New System.Drawing.Point(195, 113)
        Me.取消_bt.Name = "取消_bt"
        Me.取消_bt.Size = New System.Drawing.Size(75, 28)
        Me.取消_bt.TabIndex = 3
        Me.取消_bt.Text = "取消"
        '
        '個人帳號管理
        '
        Me.CancelButton = Me.取消_bt
        Me.ClientSize = New System.Drawing.Size(284, 153)
        Me.Controls.Add(Me.取消_bt)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.密碼_rtb)
        Me.Controls.Add(Me.帳號_rtb)
        Me.Controls.Add(Me.姓名_rtb)
        Me.Controls.Add(Me.密碼_lb)
        Me.Controls.Add(Me.帳號_lb)
        Me.Controls.Add(Me.姓名_lb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "個人帳號管理"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "個人帳號管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 姓名_lb As Label
    Friend WithEvents 帳號_lb As Label
    Friend WithEvents 密碼_lb As Label
    Friend WithEvents 姓名_rtb As TextBox
    Friend WithEvents 帳號_rtb As TextBox
    Friend WithEvents 密碼_rtb As TextBox
    Friend WithEvents 存檔_bt As Button
    Friend WithEvents 取消_bt As Button
End Class
