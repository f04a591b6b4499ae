<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents 帳號_rtb As System.Windows.Forms.TextBox
    Friend WithEvents 密碼_rtb As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm1))
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.帳號_rtb = New System.Windows.Forms.TextBox()
        Me.密碼_rtb = New System.Windows.Forms.TextBox()
        Me.伺服器區域_lb = New System.Windows.Forms.Label()
        Me.測試線路_rb = New System.Windows.Forms.RadioButton()
        Me.公司線路_rb = New System.Windows.Forms.RadioButton()
        Me.執行檔版本號_lb = New System.Windows.Forms.Label()
        Me.資料庫版本號_lb = New System.Windows.Forms.Label()
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ftp清單_dgv = New System.Windows.Forms.DataGridView()
        Me.登入綁定_ch = New System.Windows.Forms.CheckBox()
        Me.密碼驗證_tb = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.密碼日期_tb = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.執行更新_bt = New System.Windows.Forms.Button()
        Me.系統登入_dgv = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.隱藏開關_lb = New System.Windows.Forms.Label()
        Me.計算分流 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ftp清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.系統登入_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.BackColor = System.Drawing.Color.Transparent
        Me.UsernameLabel.ForeColor = System.Drawing.Color.White
        Me.UsernameLabel.Location = New System.Drawing.Point(208, 83)
        Me.UsernameLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(84, 16)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "使用者名稱(&U)"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.ForeColor = System.Drawing.Color.White
        Me.PasswordLabel.Location = New System.Drawing.Point(209, 125)
        Me.PasswordLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(46, 16)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "密碼(&P)"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '帳號_rtb
        '
        Me.帳號_rtb.Location = New System.Drawing.Point(201, 101)
        Me.帳號_rtb.Margin = New System.Windows.Forms.Padding(4)
        Me.帳號_rtb.Name = "帳號_rtb"
        Me.帳號_rtb.Size = New System.Drawing.Size(164, 23)
        Me.帳號_rtb.TabIndex = 1
        '
        '密碼_rtb
        '
        Me.密碼_rtb.Location = New System.Drawing.Point(201, 142)
        Me.密碼_rtb.Margin = New System.Windows.Forms.Padding(4)
        Me.密碼_rtb.Name = "密碼_rtb"
        Me.密碼_rtb.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.密碼_rtb.Size = New System.Drawing.Size(164, 23)
        Me.密碼_rtb.TabIndex = 3
        '
        '伺服器區域_lb
        '
        Me.伺服器區域_lb.AutoSize = True
        Me.伺服器區域_lb.BackColor = System.Drawing.Color.Transparent
        Me.伺服器區域_lb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.伺服器區域_lb.ForeColor = System.Drawing.Color.Maroon
        Me.伺服器區域_lb.Location = New System.Drawing.Point(48, 87)
        Me.伺服器區域_lb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.伺服器區域_lb.Name = "伺服器區域_lb"
        Me.伺服器區域_lb.Size = New System.Drawing.Size(67, 16)
        Me.伺服器區域_lb.TabIndex = 632
        Me.伺服器區域_lb.Text = "伺服器區域"
        '
        '測試線路_rb
        '
        Me.測試線路_rb.AutoSize = True
        Me.測試線路_rb.BackColor = System.Drawing.Color.Transparent
        Me.測試線路_rb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.測試線路_rb.ForeColor = System.Drawing.Color.Maroon
        Me.測試線路_rb.Location = New System.Drawing.Point(51, 133)
        Me.測試線路_rb.Margin = New System.Windows.Forms.Padding(4)
        Me.測試線路_rb.Name = "測試線路_rb"
        Me.測試線路_rb.Size = New System.Drawing.Size(73, 20)
        Me.測試線路_rb.TabIndex = 636
        Me.測試線路_rb.TabStop = True
        Me.測試線路_rb.Text = "測試線路"
        Me.測試線路_rb.UseVisualStyleBackColor = False
        '
        '公司線路_rb
        '
        Me.公司線路_rb.AutoSize = True
        Me.公司線路_rb.BackColor = System.Drawing.Color.Transparent
        Me.公司線路_rb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.公司線路_rb.ForeColor = System.Drawing.Color.Maroon
        Me.公司線路_rb.Location = New System.Drawing.Point(51, 108)
        Me.公司線路_rb.Margin = New System.Windows.Forms.Padding(4)
        Me.公司線路_rb.Name = "公司線路_rb"
        Me.公司線路_rb.Size = New System.Drawing.Size(73, 20)
        Me.公司線路_rb.TabIndex = 635
        Me.公司線路_rb.TabStop = True
        Me.公司線路_rb.Text = "公司線路"
        Me.公司線路_rb.UseVisualStyleBackColor = False
        '
        '執行檔版本號_lb
        '
        Me.執行檔版本號_lb.AutoSize = True
        Me.執行檔版本號_lb.BackColor = System.Drawing.Color.Transparent
        Me.執行檔版本號_lb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.執行檔版本號_lb.ForeColor = System.Drawing.Color.White
        Me.執行檔版本號_lb.Location = New System.Drawing.Point(10, 223)
        Me.執行檔版本號_lb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.執行檔版本號_lb.Name = "執行檔版本號_lb"
        Me.執行檔版本號_lb.Size = New System.Drawing.Size(158, 16)
        Me.執行檔版本號_lb.TabIndex = 637
        Me.執行檔版本號_lb.Text = "執行檔版本號 : 2018110801"
        '
        '資料庫版本號_lb
        '
        Me.資料庫版本號_lb.AutoSize = True
        Me.資料庫版本號_lb.BackColor = System.Drawing.Color.Transparent
        Me.資料庫版本號_lb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.資料庫版本號_lb.ForeColor = System.Drawing.Color.White
        Me.資料庫版本號_lb.Location = New System.Drawing.Point(10, 206)
        Me.資料庫版本號_lb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.資料庫版本號_lb.Name = "資料庫版本號_lb"
        Me.資料庫版本號_lb.Size = New System.Drawing.Size(158, 16)
        Me.資料庫版本號_lb.TabIndex = 638
        Me.資料庫版本號_lb.Text = "資料庫版本號 : 2018110801"
        '
        'OK
        '
        Me.OK.BackgroundImage = Global.NORSALIX.My.Resources.Resources._Select
        Me.OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.OK.Location = New System.Drawing.Point(202, 180)
        Me.OK.Margin = New System.Windows.Forms.Padding(4)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 38)
        Me.OK.TabIndex = 4
        '
        'Cancel
        '
        Me.Cancel.BackgroundImage = Global.NORSALIX.My.Resources.Resources.Close
        Me.Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(289, 180)
        Me.Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 38)
        Me.Cancel.TabIndex = 5
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoPictureBox.BackgroundImage = Global.NORSALIX.My.Resources.Resources.YSLOGO3
        Me.LogoPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.LogoPictureBox.Location = New System.Drawing.Point(258, 28)
        Me.LogoPictureBox.Margin = New System.Windows.Forms.Padding(4)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(51, 48)
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'ftp清單_dgv
        '
        Me.ftp清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ftp清單_dgv.Location = New System.Drawing.Point(3, 4)
        Me.ftp清單_dgv.Name = "ftp清單_dgv"
        Me.ftp清單_dgv.RowHeadersWidth = 5
        Me.ftp清單_dgv.RowTemplate.Height = 24
        Me.ftp清單_dgv.Size = New System.Drawing.Size(67, 23)
        Me.ftp清單_dgv.TabIndex = 639
        '
        '登入綁定_ch
        '
        Me.登入綁定_ch.AutoSize = True
        Me.登入綁定_ch.BackColor = System.Drawing.Color.White
        Me.登入綁定_ch.Location = New System.Drawing.Point(76, 6)
        Me.登入綁定_ch.Name = "登入綁定_ch"
        Me.登入綁定_ch.Size = New System.Drawing.Size(74, 20)
        Me.登入綁定_ch.TabIndex = 640
        Me.登入綁定_ch.Text = "登入綁定"
        Me.登入綁定_ch.UseVisualStyleBackColor = False
        '
        '密碼驗證_tb
        '
        Me.密碼驗證_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.密碼驗證_tb.Location = New System.Drawing.Point(3, 31)
        Me.密碼驗證_tb.Margin = New System.Windows.Forms.Padding(5)
        Me.密碼驗證_tb.Name = "密碼驗證_tb"
        Me.密碼驗證_tb.Size = New System.Drawing.Size(67, 23)
        Me.密碼驗證_tb.TabIndex = 641
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.密碼日期_tb)
        Me.Panel1.Controls.Add(Me.密碼驗證_tb)
        Me.Panel1.Controls.Add(Me.ftp清單_dgv)
        Me.Panel1.Controls.Add(Me.登入綁定_ch)
        Me.Panel1.Location = New System.Drawing.Point(432, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(155, 70)
        Me.Panel1.TabIndex = 642
        '
        '密碼日期_tb
        '
        Me.密碼日期_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.密碼日期_tb.Location = New System.Drawing.Point(76, 31)
        Me.密碼日期_tb.Margin = New System.Windows.Forms.Padding(5)
        Me.密碼日期_tb.Name = "密碼日期_tb"
        Me.密碼日期_tb.Size = New System.Drawing.Size(67, 23)
        Me.密碼日期_tb.TabIndex = 642
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = Global.NORSALIX.My.Resources.Resources._29
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.公司線路_rb)
        Me.Panel2.Controls.Add(Me.伺服器區域_lb)
        Me.Panel2.Controls.Add(Me.測試線路_rb)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(655, 250)
        Me.Panel2.TabIndex = 643
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.執行更新_bt)
        Me.Panel3.Controls.Add(Me.系統登入_dgv)
        Me.Panel3.Location = New System.Drawing.Point(404, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(247, 241)
        Me.Panel3.TabIndex = 638
        '
        '執行更新_bt
        '
        Me.執行更新_bt.Location = New System.Drawing.Point(4, 216)
        Me.執行更新_bt.Name = "執行更新_bt"
        Me.執行更新_bt.Size = New System.Drawing.Size(240, 23)
        Me.執行更新_bt.TabIndex = 644
        Me.執行更新_bt.Text = "執行更新"
        Me.執行更新_bt.UseVisualStyleBackColor = True
        '
        '系統登入_dgv
        '
        Me.系統登入_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.系統登入_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.系統登入_dgv.BackgroundColor = System.Drawing.Color.White
        Me.系統登入_dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.系統登入_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.系統登入_dgv.Location = New System.Drawing.Point(4, 2)
        Me.系統登入_dgv.Name = "系統登入_dgv"
        Me.系統登入_dgv.RowHeadersWidth = 5
        Me.系統登入_dgv.RowTemplate.Height = 24
        Me.系統登入_dgv.Size = New System.Drawing.Size(240, 212)
        Me.系統登入_dgv.TabIndex = 643
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(81, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 24)
        Me.Label1.TabIndex = 637
        Me.Label1.Text = "示範企業"
        '
        '隱藏開關_lb
        '
        Me.隱藏開關_lb.AutoEllipsis = True
        Me.隱藏開關_lb.BackColor = System.Drawing.Color.Transparent
        Me.隱藏開關_lb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.隱藏開關_lb.Location = New System.Drawing.Point(4, 3)
        Me.隱藏開關_lb.Name = "隱藏開關_lb"
        Me.隱藏開關_lb.Size = New System.Drawing.Size(75, 15)
        Me.隱藏開關_lb.TabIndex = 644
        Me.隱藏開關_lb.Text = "               "
        '
        '計算分流
        '
        Me.計算分流.Interval = 300
        '
        'LoginForm1
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BackgroundImage = Global.NORSALIX.My.Resources.Resources._29
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(655, 250)
        Me.Controls.Add(Me.隱藏開關_lb)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.執行檔版本號_lb)
        Me.Controls.Add(Me.資料庫版本號_lb)
        Me.Controls.Add(Me.密碼_rtb)
        Me.Controls.Add(Me.帳號_rtb)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginForm1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA-ERP-SYS"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ftp清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.系統登入_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 伺服器區域_lb As Label
    Friend WithEvents 測試線路_rb As RadioButton
    Friend WithEvents 公司線路_rb As RadioButton
    Friend WithEvents 執行檔版本號_lb As Label
    Friend WithEvents 資料庫版本號_lb As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ftp清單_dgv As DataGridView
    Friend WithEvents 登入綁定_ch As CheckBox
    Friend WithEvents 密碼驗證_tb As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents 密碼日期_tb As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents 系統登入_dgv As DataGridView
    Friend WithEvents 隱藏開關_lb As Label
    Friend WithEvents 執行更新_bt As Button
    Friend WithEvents 計算分流 As Timer
End Class
