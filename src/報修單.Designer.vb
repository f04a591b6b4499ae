<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 報修單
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

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.清單_dgv = New System.Windows.Forms.DataGridView()
        Me.報修人_tb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.未維修變已維修_bt = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.維修人員_tb = New System.Windows.Forms.TextBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.維修狀況_tb = New System.Windows.Forms.TextBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.維修日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.原因_tb = New System.Windows.Forms.TextBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.門牌_cb = New System.Windows.Forms.ComboBox()
        Me.鄰近地址_cb = New System.Windows.Forms.ComboBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.案場_tb = New System.Windows.Forms.TextBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.承租客_cb = New System.Windows.Forms.ComboBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.接洽人員_tb = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.連絡電話_tb = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.報修日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.未維修_ch = New System.Windows.Forms.CheckBox()
        Me.已維修_ch = New System.Windows.Forms.CheckBox()
        Me.報修單號_tb = New System.Windows.Forms.TextBox()
        Me.申請日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.列印_bt = New System.Windows.Forms.Button()
        CType(Me.清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '清單_dgv
        '
        Me.清單_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.清單_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.清單_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.清單_dgv.Location = New System.Drawing.Point(0, 57)
        Me.清單_dgv.Name = "清單_dgv"
        Me.清單_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.清單_dgv.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.清單_dgv.RowTemplate.Height = 24
        Me.清單_dgv.Size = New System.Drawing.Size(171, 405)
        Me.清單_dgv.TabIndex = 1881
        '
        '報修人_tb
        '
        Me.報修人_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.報修人_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.報修人_tb.Location = New System.Drawing.Point(3, 4)
        Me.報修人_tb.Name = "報修人_tb"
        Me.報修人_tb.Size = New System.Drawing.Size(245, 23)
        Me.報修人_tb.TabIndex = 1882
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 1883
        Me.Label1.Text = "報修人"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 16)
        Me.Label2.TabIndex = 1885
        Me.Label2.Text = "連絡電話"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 1887
        Me.Label3.Text = "報修日期"
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Font = New System.Drawing.Font("微軟正黑體", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label13.Location = New System.Drawing.Point(477, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 40)
        Me.Label13.TabIndex = 1906
        Me.Label13.Text = "報修單"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel23)
        Me.Panel1.Controls.Add(Me.Panel24)
        Me.Panel1.Controls.Add(Me.Panel25)
        Me.Panel1.Controls.Add(Me.Panel22)
        Me.Panel1.Controls.Add(Me.Panel21)
        Me.Panel1.Controls.Add(Me.Panel20)
        Me.Panel1.Controls.Add(Me.Panel19)
        Me.Panel1.Controls.Add(Me.Panel16)
        Me.Panel1.Controls.Add(Me.Panel17)
        Me.Panel1.Controls.Add(Me.Panel18)
        Me.Panel1.Controls.Add(Me.Panel13)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.Panel15)
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.Panel11)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(177, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(753, 458)
        Me.Panel1.TabIndex = 1907
        '
        'Panel23
        '
        Me.Panel23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.未維修變已維修_bt)
        Me.Panel23.Controls.Add(Me.Label12)
        Me.Panel23.Location = New System.Drawing.Point(411, 425)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(341, 32)
        Me.Panel23.TabIndex = 1909
        '
        '未維修變已維修_bt
        '
        Me.未維修變已維修_bt.Location = New System.Drawing.Point(6, 3)
        Me.未維修變已維修_bt.Name = "未維修變已維修_bt"
        Me.未維修變已維修_bt.Size = New System.Drawing.Size(228, 24)
        Me.未維修變已維修_bt.TabIndex = 1919
        Me.未維修變已維修_bt.Text = "未維修 -> 已維修"
        Me.未維修變已維修_bt.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(240, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "*報修人簽名確認"
        '
        'Panel24
        '
        Me.Panel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.Label11)
        Me.Panel24.Location = New System.Drawing.Point(330, 425)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(82, 32)
        Me.Panel24.TabIndex = 1908
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 16)
        Me.Label11.TabIndex = 1887
        Me.Label11.Text = "報修人確認"
        '
        'Panel25
        '
        Me.Panel25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.維修人員_tb)
        Me.Panel25.Location = New System.Drawing.Point(75, 425)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(256, 32)
        Me.Panel25.TabIndex = 1907
        '
        '維修人員_tb
        '
        Me.維修人員_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.維修人員_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.維修人員_tb.Location = New System.Drawing.Point(3, 4)
        Me.維修人員_tb.Name = "維修人員_tb"
        Me.維修人員_tb.Size = New System.Drawing.Size(245, 23)
        Me.維修人員_tb.TabIndex = 1882
        '
        'Panel22
        '
        Me.Panel22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.維修狀況_tb)
        Me.Panel22.Location = New System.Drawing.Point(75, 300)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(677, 126)
        Me.Panel22.TabIndex = 1906
        '
        '維修狀況_tb
        '
        Me.維修狀況_tb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.維修狀況_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.維修狀況_tb.Location = New System.Drawing.Point(3, 4)
        Me.維修狀況_tb.Multiline = True
        Me.維修狀況_tb.Name = "維修狀況_tb"
        Me.維修狀況_tb.Size = New System.Drawing.Size(669, 117)
        Me.維修狀況_tb.TabIndex = 1883
        '
        'Panel21
        '
        Me.Panel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.維修日期_dtp)
        Me.Panel21.Location = New System.Drawing.Point(75, 269)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(146, 32)
        Me.Panel21.TabIndex = 1905
        '
        '維修日期_dtp
        '
        Me.維修日期_dtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.維修日期_dtp.Checked = False
        Me.維修日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.維修日期_dtp.Location = New System.Drawing.Point(6, 4)
        Me.維修日期_dtp.Name = "維修日期_dtp"
        Me.維修日期_dtp.Size = New System.Drawing.Size(135, 23)
        Me.維修日期_dtp.TabIndex = 0
        '
        'Panel20
        '
        Me.Panel20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.原因_tb)
        Me.Panel20.Location = New System.Drawing.Point(75, 123)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(677, 147)
        Me.Panel20.TabIndex = 1904
        '
        '原因_tb
        '
        Me.原因_tb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.原因_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.原因_tb.Location = New System.Drawing.Point(3, 4)
        Me.原因_tb.Multiline = True
        Me.原因_tb.Name = "原因_tb"
        Me.原因_tb.Size = New System.Drawing.Size(669, 138)
        Me.原因_tb.TabIndex = 1883
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.門牌_cb)
        Me.Panel19.Controls.Add(Me.鄰近地址_cb)
        Me.Panel19.Location = New System.Drawing.Point(75, 92)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(677, 32)
        Me.Panel19.TabIndex = 1903
        '
        '門牌_cb
        '
        Me.門牌_cb.FormattingEnabled = True
        Me.門牌_cb.Location = New System.Drawing.Point(474, 3)
        Me.門牌_cb.Name = "門牌_cb"
        Me.門牌_cb.Size = New System.Drawing.Size(198, 24)
        Me.門牌_cb.TabIndex = 1885
        '
        '鄰近地址_cb
        '
        Me.鄰近地址_cb.FormattingEnabled = True
        Me.鄰近地址_cb.Location = New System.Drawing.Point(3, 3)
        Me.鄰近地址_cb.Name = "鄰近地址_cb"
        Me.鄰近地址_cb.Size = New System.Drawing.Size(469, 24)
        Me.鄰近地址_cb.TabIndex = 1884
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.案場_tb)
        Me.Panel16.Location = New System.Drawing.Point(395, 61)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(357, 32)
        Me.Panel16.TabIndex = 1902
        '
        '案場_tb
        '
        Me.案場_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.案場_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.案場_tb.Enabled = False
        Me.案場_tb.Location = New System.Drawing.Point(6, 4)
        Me.案場_tb.Name = "案場_tb"
        Me.案場_tb.Size = New System.Drawing.Size(346, 23)
        Me.案場_tb.TabIndex = 1884
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Label10)
        Me.Panel17.Location = New System.Drawing.Point(330, 61)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(66, 32)
        Me.Panel17.TabIndex = 1901
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 16)
        Me.Label10.TabIndex = 1887
        Me.Label10.Text = "案場"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.承租客_cb)
        Me.Panel18.Location = New System.Drawing.Point(75, 61)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(256, 32)
        Me.Panel18.TabIndex = 1900
        '
        '承租客_cb
        '
        Me.承租客_cb.FormattingEnabled = True
        Me.承租客_cb.Location = New System.Drawing.Point(3, 3)
        Me.承租客_cb.Name = "承租客_cb"
        Me.承租客_cb.Size = New System.Drawing.Size(245, 24)
        Me.承租客_cb.TabIndex = 0
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.接洽人員_tb)
        Me.Panel13.Location = New System.Drawing.Point(395, 30)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(357, 32)
        Me.Panel13.TabIndex = 1899
        '
        '接洽人員_tb
        '
        Me.接洽人員_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.接洽人員_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.接洽人員_tb.Location = New System.Drawing.Point(6, 4)
        Me.接洽人員_tb.Name = "接洽人員_tb"
        Me.接洽人員_tb.Size = New System.Drawing.Size(346, 23)
        Me.接洽人員_tb.TabIndex = 1883
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label9)
        Me.Panel14.Location = New System.Drawing.Point(330, 30)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(66, 32)
        Me.Panel14.TabIndex = 1898
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 16)
        Me.Label9.TabIndex = 1887
        Me.Label9.Text = "接洽人員"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.連絡電話_tb)
        Me.Panel15.Location = New System.Drawing.Point(75, 30)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(256, 32)
        Me.Panel15.TabIndex = 1897
        '
        '連絡電話_tb
        '
        Me.連絡電話_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.連絡電話_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.連絡電話_tb.Location = New System.Drawing.Point(3, 4)
        Me.連絡電話_tb.Name = "連絡電話_tb"
        Me.連絡電話_tb.Size = New System.Drawing.Size(245, 23)
        Me.連絡電話_tb.TabIndex = 1882
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label8)
        Me.Panel12.Location = New System.Drawing.Point(-1, 425)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(77, 32)
        Me.Panel12.TabIndex = 1896
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 16)
        Me.Label8.TabIndex = 1885
        Me.Label8.Text = "維修人員"
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label7)
        Me.Panel11.Location = New System.Drawing.Point(-1, 300)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(77, 126)
        Me.Panel11.TabIndex = 1895
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 16)
        Me.Label7.TabIndex = 1885
        Me.Label7.Text = "維修狀況"
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Location = New System.Drawing.Point(-1, 269)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(77, 32)
        Me.Panel10.TabIndex = 1894
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 1885
        Me.Label6.Text = "維修日期"
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Location = New System.Drawing.Point(-1, 123)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(77, 147)
        Me.Panel9.TabIndex = 1893
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 16)
        Me.Label5.TabIndex = 1885
        Me.Label5.Text = "原因"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Location = New System.Drawing.Point(-1, 92)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(77, 32)
        Me.Panel8.TabIndex = 1892
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 1885
        Me.Label4.Text = "門牌地址"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Location = New System.Drawing.Point(-1, 61)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(77, 32)
        Me.Panel7.TabIndex = 1891
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 16)
        Me.Label14.TabIndex = 1885
        Me.Label14.Text = "承租客"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Location = New System.Drawing.Point(-1, 30)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(77, 32)
        Me.Panel6.TabIndex = 1890
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.報修日期_dtp)
        Me.Panel5.Location = New System.Drawing.Point(395, -1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(357, 32)
        Me.Panel5.TabIndex = 1889
        '
        '報修日期_dtp
        '
        Me.報修日期_dtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.報修日期_dtp.Checked = False
        Me.報修日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.報修日期_dtp.Location = New System.Drawing.Point(6, 4)
        Me.報修日期_dtp.Name = "報修日期_dtp"
        Me.報修日期_dtp.Size = New System.Drawing.Size(346, 23)
        Me.報修日期_dtp.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(330, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(66, 32)
        Me.Panel4.TabIndex = 1888
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.報修人_tb)
        Me.Panel3.Location = New System.Drawing.Point(75, -1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(256, 32)
        Me.Panel3.TabIndex = 1885
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(-1, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(77, 32)
        Me.Panel2.TabIndex = 1884
        '
        '未維修_ch
        '
        Me.未維修_ch.AutoSize = True
        Me.未維修_ch.Location = New System.Drawing.Point(6, 32)
        Me.未維修_ch.Name = "未維修_ch"
        Me.未維修_ch.Size = New System.Drawing.Size(62, 20)
        Me.未維修_ch.TabIndex = 1911
        Me.未維修_ch.Text = "未維修"
        Me.未維修_ch.UseVisualStyleBackColor = True
        '
        '已維修_ch
        '
        Me.已維修_ch.AutoSize = True
        Me.已維修_ch.Location = New System.Drawing.Point(74, 31)
        Me.已維修_ch.Name = "已維修_ch"
        Me.已維修_ch.Size = New System.Drawing.Size(62, 20)
        Me.已維修_ch.TabIndex = 1912
        Me.已維修_ch.Text = "已維修"
        Me.已維修_ch.UseVisualStyleBackColor = True
        '
        '報修單號_tb
        '
        Me.報修單號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.報修單號_tb.Enabled = False
        Me.報修單號_tb.Location = New System.Drawing.Point(6, 3)
        Me.報修單號_tb.Name = "報修單號_tb"
        Me.報修單號_tb.Size = New System.Drawing.Size(165, 23)
        Me.報修單號_tb.TabIndex = 1914
        '
        '申請日期_dtp
        '
        Me.申請日期_dtp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.申請日期_dtp.Checked = False
        Me.申請日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.申請日期_dtp.Enabled = False
        Me.申請日期_dtp.Location = New System.Drawing.Point(794, 32)
        Me.申請日期_dtp.Name = "申請日期_dtp"
        Me.申請日期_dtp.Size = New System.Drawing.Size(132, 23)
        Me.申請日期_dtp.TabIndex = 1915
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(733, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 16)
        Me.Label16.TabIndex = 1916
        Me.Label16.Text = "申請日期"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.White
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.YSLOGO2
        Me.PictureBox1.Location = New System.Drawing.Point(0, 463)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(171, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1919
        Me.PictureBox1.TabStop = False
        '
        '刪除_bt
        '
        Me.刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        Me.刪除_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.刪除_bt.Location = New System.Drawing.Point(348, 5)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(51, 46)
        Me.刪除_bt.TabIndex = 1918
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '存檔_bt
        '
        Me.存檔_bt.BackgroundImage = My.Resources.Resources.SAVER
        Me.存檔_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.存檔_bt.Location = New System.Drawing.Point(234, 5)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(51, 46)
        Me.存檔_bt.TabIndex = 1917
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        '新增_bt
        '
        Me.新增_bt.BackgroundImage = My.Resources.Resources.add_2
        Me.新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.新增_bt.Location = New System.Drawing.Point(177, 5)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(51, 46)
        Me.新增_bt.TabIndex = 1909
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '列印_bt
        '
        Me.列印_bt.BackgroundImage = My.Resources.Resources.print
        Me.列印_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.列印_bt.Location = New System.Drawing.Point(291, 5)
        Me.列印_bt.Name = "列印_bt"
        Me.列印_bt.Size = New System.Drawing.Size(51, 46)
        Me.列印_bt.TabIndex = 1908
        Me.列印_bt.UseVisualStyleBackColor = True
        '
        '報修單
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(933, 517)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.申請日期_dtp)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.報修單號_tb)
        Me.Controls.Add(Me.已維修_ch)
        Me.Controls.Add(Me.未維修_ch)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.列印_bt)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.清單_dgv)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "報修單"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "報修單"
        CType(Me.清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 清單_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 報修人_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents 報修日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents 接洽人員_tb As System.Windows.Forms.TextBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents 連絡電話_tb As System.Windows.Forms.TextBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents 維修人員_tb As System.Windows.Forms.TextBox
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents 維修狀況_tb As System.Windows.Forms.TextBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents 維修日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents 原因_tb As System.Windows.Forms.TextBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents 列印_bt As System.Windows.Forms.Button
    Friend WithEvents 新增_bt As System.Windows.Forms.Button
    Friend WithEvents 承租客_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 未維修_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 已維修_ch As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents 報修單號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 案場_tb As System.Windows.Forms.TextBox
    Friend WithEvents 申請日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents 存檔_bt As System.Windows.Forms.Button
    Friend WithEvents 刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 未維修變已維修_bt As System.Windows.Forms.Button
    Friend WithEvents 鄰近地址_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 門牌_cb As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
