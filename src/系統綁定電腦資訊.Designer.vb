<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 系統綁定電腦資訊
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
        Me.MAC碼_lb = New System.Windows.Forms.Label()
        Me.硬碟ID_lb = New System.Windows.Forms.Label()
        Me.硬碟序列_lb = New System.Windows.Forms.Label()
        Me.磁盘型態_lb = New System.Windows.Forms.Label()
        Me.MAC碼_tb = New System.Windows.Forms.TextBox()
        Me.硬碟ID_tb = New System.Windows.Forms.TextBox()
        Me.硬碟序列_tb = New System.Windows.Forms.TextBox()
        Me.磁盘型態_tb = New System.Windows.Forms.TextBox()
        Me.註冊_bt = New System.Windows.Forms.Button()
        Me.取消_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MAC碼_lb
        '
        Me.MAC碼_lb.AutoSize = True
        Me.MAC碼_lb.Location = New System.Drawing.Point(12, 15)
        Me.MAC碼_lb.Name = "MAC碼_lb"
        Me.MAC碼_lb.Text = "MAC碼"
        '
        '硬碟ID_lb
        '
        Me.硬碟ID_lb.AutoSize = True
        Me.硬碟ID_lb.Location = New System.Drawing.Point(12, 47)
        Me.硬碟ID_lb.Name = "硬碟ID_lb"
        Me.硬碟ID_lb.Text = "硬碟ID"
        '
        '硬碟序列_lb
        '
        Me.硬碟序列_lb.AutoSize = True
        Me.硬碟序列_lb.Location = New System.Drawing.Point(12, 79)
        Me.硬碟序列_lb.Name = "硬碟序列_lb"
        Me.硬碟序列_lb.Text = "硬碟序列"
        '
        '磁盘型態_lb
        '
        Me.磁盘型態_lb.AutoSize = True
        Me.磁盘型態_lb.Location = New System.Drawing.Point(12, 111)
        Me.磁盘型態_lb.Name = "磁盘型態_lb"
        Me.磁盘型態_lb.Text = "磁盘型態"
        '
        'MAC碼_tb
        '
        Me.MAC碼_tb.Location = New System.Drawing.Point(90, 12)
        Me.MAC碼_tb.Name = "MAC碼_tb"
        Me.MAC碼_tb.ReadOnly = True
        Me.MAC碼_tb.Size = New System.Drawing.Size(300, 25)
        '
        '硬碟ID_tb
        '
        Me.硬碟ID_tb.Location = New System.Drawing.Point(90, 44)
        Me.硬碟ID_tb.Name = "硬碟ID_tb"
        Me.硬碟ID_tb.ReadOnly = True
        Me.硬碟ID_tb.Size = New System.Drawing.Size(300, 25)
        '
        '硬碟序列_tb
        '
        Me.硬碟序列_tb.Location = New System.Drawing.Point(90, 76)
        Me.硬碟序列_tb.Name = "硬碟序列_tb"
        Me.硬碟序列_tb.ReadOnly = True
        Me.硬碟序列_tb.Size = New System.Drawing.Size(300, 25)
        '
        '磁盘型態_tb
        '
        Me.磁盘型態_tb.Location = New System.Drawing.Point(90, 108)
        Me.磁盘型態_tb.Name = "磁盘型態_tb"
        Me.磁盘型態_tb.ReadOnly = True
        Me.磁盘型態_tb.Size = New System.Drawing.Size(300, 25)
        '
        '註冊_bt
        '
        Me.註冊_bt.Location = New System.Drawing.Point(234, 145)
        Me.註冊_bt.Name = "註冊_bt"
        Me.註冊_bt.Size = New System.Drawing.Size(75, 28)
        Me.註冊_bt.TabIndex = 0
        Me.註冊_bt.Text = "註冊"
        '
        '取消_bt
        '
        Me.取消_bt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.取消_bt.Location = New System.Drawing.Point(315, 145)
        Me.取消_bt.Name = "取消_bt"
        Me.取消_bt.Size = New System.Drawing.Size(75, 28)
        Me.取消_bt.TabIndex = 1
        Me.取消_bt.Text = "取消"
        '
        '系統綁定電腦資訊
        '
        Me.CancelButton = Me.取消_bt
        Me.ClientSize = New System.Drawing.Size(404, 185)
        Me.Controls.Add(Me.取消_bt)
        Me.Controls.Add(Me.註冊_bt)
        Me.Controls.Add(Me.磁盘型態_tb)
        Me.Controls.Add(Me.硬碟序列_tb)
        Me.Controls.Add(Me.硬碟ID_tb)
        Me.Controls.Add(Me.MAC碼_tb)
        Me.Controls.Add(Me.磁盘型態_lb)
        Me.Controls.Add(Me.硬碟序列_lb)
        Me.Controls.Add(Me.硬碟ID_lb)
        Me.Controls.Add(Me.MAC碼_lb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "系統綁定電腦資訊"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "系統綁定電腦資訊"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MAC碼_lb As Label
    Friend WithEvents 硬碟ID_lb As Label
    Friend WithEvents 硬碟序列_lb As Label
    Friend WithEvents 磁盘型態_lb As Label
    Friend WithEvents MAC碼_tb As TextBox
    Friend WithEvents 硬碟ID_tb As TextBox
    Friend WithEvents 硬碟序列_tb As TextBox
    Friend WithEvents 磁盘型態_tb As TextBox
    Friend WithEvents 註冊_bt As Button
    Friend WithEvents 取消_bt As Button
End Class
