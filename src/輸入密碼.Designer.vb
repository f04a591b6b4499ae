<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 輸入密碼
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
        Me.密碼_lb = New System.Windows.Forms.Label()
        Me.密碼_tb = New System.Windows.Forms.TextBox()
        Me.確定_bt = New System.Windows.Forms.Button()
        Me.取消_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        '密碼_lb
        '
        Me.密碼_lb.AutoSize = True
        Me.密碼_lb.Location = New System.Drawing.Point(12, 15)
        Me.密碼_lb.Name = "密碼_lb"
        Me.密碼_lb.Text = "請輸入密碼 :"
        '
        '密碼_tb
        '
        Me.密碼_tb.Location = New System.Drawing.Point(12, 38)
        Me.密碼_tb.Name = "密碼_tb"
        Me.密碼_tb.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.密碼_tb.Size = New System.Drawing.Size(260, 25)
        Me.密碼_tb.TabIndex = 0
        '
        '確定_bt
        '
        Me.確定_bt.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.確定_bt.Location = New System.Drawing.Point(116, 75)
        Me.確定_bt.Name = "確定_bt"
        Me.確定_bt.Size = New System.Drawing.Size(75, 28)
        Me.確定_bt.TabIndex = 1
        Me.確定_bt.Text = "確定"
        '
        '取消_bt
        '
        Me.取消_bt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.取消_bt.Location = New System.Drawing.Point(197, 75)
        Me.取消_bt.Name = "取消_bt"
        Me.取消_bt.Size = New System.Drawing.Size(75, 28)
        Me.取消_bt.TabIndex = 2
        Me.取消_bt.Text = "取消"
        '
        '輸入密碼
        '
        Me.AcceptButton = Me.確定_bt
        Me.CancelButton = Me.取消_bt
        Me.ClientSize = New System.Drawing.Size(284, 115)
        Me.Controls.Add(Me.取消_bt)
        Me.Controls.Add(Me.確定_bt)
        Me.Controls.Add(Me.密碼_tb)
        Me.Controls.Add(Me.密碼_lb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "輸入密碼"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "輸入密碼"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 密碼_lb As Label
    Friend WithEvents 密碼_tb As TextBox
    Friend WithEvents 確定_bt As Button
    Friend WithEvents 取消_bt As Button
End Class
