Partial Class 太陽能資訊表
    Inherits System.Windows.Forms.Form

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New DataGridViewCellStyle()
        太陽新增_bt = New Button()
        太陽刪除_bt = New Button()
        太陽_dgv = New DataGridView()
        饋線狀態_tb = New TextBox()
        Label66 = New Label()
        太_租金比_tb = New TextBox()
        太陽開始_dtp = New DateTimePicker()
        Label16 = New Label()
        Label15 = New Label()
        Label12 = New Label()
        太_承租_tb = New TextBox()
        Label13 = New Label()
        太_出租_tb = New TextBox()
        Label14 = New Label()
        太_承租_聯_tb = New TextBox()
        太陽結束_dtp = New DateTimePicker()
        太_承租_聯_lb = New Label()
        太_出租_聯_tb = New TextBox()
        Label51 = New Label()
        Label65 = New Label()
        Label64 = New Label()
        清除5_bt = New Button()
        KW數_tb = New TextBox()
        並聯起組_tb = New TextBox()
        包含摘要資料_ch = New CheckBox()
        列印_bt = New Button()
        太陽流水號_tb = New TextBox()
        Label1 = New Label()
        地主_tb = New TextBox()
        Label2 = New Label()
        地址_tb = New TextBox()
        Label3 = New Label()
        存檔_bt = New Button()
        同出租方_bt = New Button()
        YS員工_cb = New ComboBox()
        Label4 = New Label()
        CType(太陽_dgv, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' 太陽新增_bt
        ' 
        太陽新增_bt.BackgroundImage = My.Resources.Resources.add_2
        太陽新增_bt.BackgroundImageLayout = ImageLayout.Zoom
        太陽新增_bt.Font = New Font("微軟正黑體", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        太陽新增_bt.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        太陽新增_bt.Location = New Point(135, 2)
        太陽新增_bt.Name = "太陽新增_bt"
        太陽新增_bt.Size = New Size(44, 39)
        太陽新增_bt.TabIndex = 1955
        太陽新增_bt.UseVisualStyleBackColor = True
        ' 
        ' 太陽刪除_bt
        ' 
        太陽刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        太陽刪除_bt.BackgroundImageLayout = ImageLayout.Zoom
        太陽刪除_bt.ForeColor = Color.Red
        太陽刪除_bt.Location = New Point(235, 2)
        太陽刪除_bt.Name = "太陽刪除_bt"
        太陽刪除_bt.Size = New Size(44, 39)
        太陽刪除_bt.TabIndex = 1956
        太陽刪除_bt.UseVisualStyleBackColor = True
        ' 
        ' 太陽_dgv
        ' 
        太陽_dgv.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        太陽_dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        太陽_dgv.BackgroundColor = Color.White
        DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = SystemColors.Control
        DataGridViewCellStyle5.Font = New Font("微軟正黑體", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        DataGridViewCellStyle5.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = SystemColors.HighlightText
        太陽_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        太陽_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        太陽_dgv.Location = New Point(2, 32)
        太陽_dgv.Name = "太陽_dgv"
        太陽_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle6.WrapMode = DataGridViewTriState.[True]
        太陽_dgv.RowsDefaultCellStyle = DataGridViewCellStyle6
        太陽_dgv.RowTemplate.Height = 24
        太陽_dgv.Size = New Size(127, 463)
        太陽_dgv.TabIndex = 1957
        ' 
        ' 饋線狀態_tb
        ' 
        饋線狀態_tb.BorderStyle = BorderStyle.FixedSingle
        饋線狀態_tb.Location = New Point(135, 108)
        饋線狀態_tb.Name = "饋線狀態_tb"
        饋線狀態_tb.Size = New Size(310, 23)
        饋線狀態_tb.TabIndex = 1965
        ' 
        ' Label66
        ' 
        Label66.AutoSize = True
        Label66.Location = New Point(132, 89)
        Label66.Name = "Label66"
        Label66.Size = New Size(64, 16)
        Label66.TabIndex = 1964
        Label66.Text = "饋 線 狀 態"
        ' 
        ' 太_租金比_tb
        ' 
        太_租金比_tb.BorderStyle = BorderStyle.FixedSingle
        太_租金比_tb.Location = New Point(135, 335)
        太_租金比_tb.Name = "太_租金比_tb"
        太_租金比_tb.Size = New Size(310, 23)
        太_租金比_tb.TabIndex = 16
        ' 
        ' 太陽開始_dtp
        ' 
        太陽開始_dtp.CustomFormat = "yyyy/MM/dd"
        太陽開始_dtp.Format = DateTimePickerFormat.Custom
        太陽開始_dtp.Location = New Point(135, 290)
        太陽開始_dtp.Name = "太陽開始_dtp"
        太陽開始_dtp.Size = New Size(116, 23)
        太陽開始_dtp.TabIndex = 1945
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Location = New Point(132, 316)
        Label16.Name = "Label16"
        Label16.Size = New Size(74, 16)
        Label16.TabIndex = 15
        Label16.Text = "租金條件(%)"
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Location = New Point(132, 271)
        Label15.Name = "Label15"
        Label15.Size = New Size(49, 16)
        Label15.TabIndex = 13
        Label15.Text = "租      期"
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Location = New Point(132, 134)
        Label12.Name = "Label12"
        Label12.Size = New Size(49, 16)
        Label12.TabIndex = 7
        Label12.Text = "出 租 方"
        ' 
        ' 太_承租_tb
        ' 
        太_承租_tb.BorderStyle = BorderStyle.FixedSingle
        太_承租_tb.Location = New Point(135, 200)
        太_承租_tb.Name = "太_承租_tb"
        太_承租_tb.Size = New Size(116, 23)
        太_承租_tb.TabIndex = 10
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Location = New Point(132, 179)
        Label13.Name = "Label13"
        Label13.Size = New Size(49, 16)
        Label13.TabIndex = 9
        Label13.Text = "承 租 方"
        ' 
        ' 太_出租_tb
        ' 
        太_出租_tb.BorderStyle = BorderStyle.FixedSingle
        太_出租_tb.Location = New Point(135, 153)
        太_出租_tb.Name = "太_出租_tb"
        太_出租_tb.Size = New Size(116, 23)
        太_出租_tb.TabIndex = 8
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Location = New Point(132, 226)
        Label14.Name = "Label14"
        Label14.Size = New Size(44, 16)
        Label14.TabIndex = 11
        Label14.Text = "KW  數"
        ' 
        ' 太_承租_聯_tb
        ' 
        太_承租_聯_tb.BorderStyle = BorderStyle.FixedSingle
        太_承租_聯_tb.Location = New Point(312, 200)
        太_承租_聯_tb.Name = "太_承租_聯_tb"
        太_承租_聯_tb.Size = New Size(133, 23)
        太_承租_聯_tb.TabIndex = 1961
        ' 
        ' 太陽結束_dtp
        ' 
        太陽結束_dtp.CustomFormat = "yyyy/MM/dd"
        太陽結束_dtp.Format = DateTimePickerFormat.Custom
        太陽結束_dtp.Location = New Point(312, 290)
        太陽結束_dtp.Name = "太陽結束_dtp"
        太陽結束_dtp.Size = New Size(133, 23)
        太陽結束_dtp.TabIndex = 1946
        ' 
        ' 太_承租_聯_lb
        ' 
        太_承租_聯_lb.AutoSize = True
        太_承租_聯_lb.Location = New Point(257, 202)
        太_承租_聯_lb.Name = "太_承租_聯_lb"
        太_承租_聯_lb.Size = New Size(49, 16)
        太_承租_聯_lb.TabIndex = 1960
        太_承租_聯_lb.Text = "聯 絡 人"
        ' 
        ' 太_出租_聯_tb
        ' 
        太_出租_聯_tb.BorderStyle = BorderStyle.FixedSingle
        太_出租_聯_tb.Location = New Point(312, 153)
        太_出租_聯_tb.Name = "太_出租_聯_tb"
        太_出租_聯_tb.Size = New Size(133, 23)
        太_出租_聯_tb.TabIndex = 1959
        ' 
        ' Label51
        ' 
        Label51.AutoSize = True
        Label51.Location = New Point(257, 294)
        Label51.Name = "Label51"
        Label51.Size = New Size(19, 16)
        Label51.TabIndex = 1947
        Label51.Text = "至"
        ' 
        ' Label65
        ' 
        Label65.AutoSize = True
        Label65.Location = New Point(132, 361)
        Label65.Name = "Label65"
        Label65.Size = New Size(55, 16)
        Label65.TabIndex = 1962
        Label65.Text = "並聯起組"
        ' 
        ' Label64
        ' 
        Label64.AutoSize = True
        Label64.Location = New Point(257, 156)
        Label64.Name = "Label64"
        Label64.Size = New Size(49, 16)
        Label64.TabIndex = 1958
        Label64.Text = "聯 絡 人"
        ' 
        ' 清除5_bt
        ' 
        清除5_bt.BackgroundImage = My.Resources.Resources.renew
        清除5_bt.BackgroundImageLayout = ImageLayout.Zoom
        清除5_bt.ForeColor = Color.Red
        清除5_bt.Location = New Point(281, 289)
        清除5_bt.Name = "清除5_bt"
        清除5_bt.Size = New Size(25, 24)
        清除5_bt.TabIndex = 1948
        清除5_bt.UseVisualStyleBackColor = True
        ' 
        ' KW數_tb
        ' 
        KW數_tb.BorderStyle = BorderStyle.FixedSingle
        KW數_tb.Location = New Point(135, 245)
        KW數_tb.Name = "KW數_tb"
        KW數_tb.Size = New Size(310, 23)
        KW數_tb.TabIndex = 12
        ' 
        ' 並聯起組_tb
        ' 
        並聯起組_tb.BorderStyle = BorderStyle.FixedSingle
        並聯起組_tb.Location = New Point(135, 380)
        並聯起組_tb.Name = "並聯起組_tb"
        並聯起組_tb.Size = New Size(310, 23)
        並聯起組_tb.TabIndex = 1963
        ' 
        ' 包含摘要資料_ch
        ' 
        包含摘要資料_ch.AutoSize = True
        包含摘要資料_ch.Location = New Point(335, 12)
        包含摘要資料_ch.Name = "包含摘要資料_ch"
        包含摘要資料_ch.Size = New Size(110, 20)
        包含摘要資料_ch.TabIndex = 1958
        包含摘要資料_ch.Text = "包含摘要表資料"
        包含摘要資料_ch.UseVisualStyleBackColor = True
        ' 
        ' 列印_bt
        ' 
        列印_bt.BackgroundImage = My.Resources.Resources.print
        列印_bt.BackgroundImageLayout = ImageLayout.Stretch
        列印_bt.Font = New Font("微軟正黑體", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        列印_bt.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        列印_bt.Location = New Point(285, 2)
        列印_bt.Name = "列印_bt"
        列印_bt.Size = New Size(44, 39)
        列印_bt.TabIndex = 1966
        列印_bt.UseVisualStyleBackColor = True
        ' 
        ' 太陽流水號_tb
        ' 
        太陽流水號_tb.BorderStyle = BorderStyle.FixedSingle
        太陽流水號_tb.Enabled = False
        太陽流水號_tb.Location = New Point(135, 63)
        太陽流水號_tb.Name = "太陽流水號_tb"
        太陽流水號_tb.Size = New Size(310, 23)
        太陽流水號_tb.TabIndex = 1968
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(132, 44)
        Label1.Name = "Label1"
        Label1.Size = New Size(43, 16)
        Label1.TabIndex = 1967
        Label1.Text = "流水號"
        ' 
        ' 地主_tb
        ' 
        地主_tb.BorderStyle = BorderStyle.FixedSingle
        地主_tb.Location = New Point(135, 425)
        地主_tb.Name = "地主_tb"
        地主_tb.Size = New Size(230, 23)
        地主_tb.TabIndex = 1970
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(132, 406)
        Label2.Name = "Label2"
        Label2.Size = New Size(31, 16)
        Label2.TabIndex = 1969
        Label2.Text = "地主"
        ' 
        ' 地址_tb
        ' 
        地址_tb.BorderStyle = BorderStyle.FixedSingle
        地址_tb.Location = New Point(135, 470)
        地址_tb.Name = "地址_tb"
        地址_tb.Size = New Size(310, 23)
        地址_tb.TabIndex = 1972
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(132, 451)
        Label3.Name = "Label3"
        Label3.Size = New Size(31, 16)
        Label3.TabIndex = 1971
        Label3.Text = "地址"
        ' 
        ' 存檔_bt
        ' 
        存檔_bt.BackgroundImage = My.Resources.Resources.SAVER
        存檔_bt.BackgroundImageLayout = ImageLayout.Zoom
        存檔_bt.Font = New Font("微軟正黑體", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        存檔_bt.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        存檔_bt.Location = New Point(185, 2)
        存檔_bt.Name = "存檔_bt"
        存檔_bt.Size = New Size(44, 39)
        存檔_bt.TabIndex = 1974
        存檔_bt.UseVisualStyleBackColor = True
        ' 
        ' 同出租方_bt
        ' 
        同出租方_bt.Location = New Point(371, 422)
        同出租方_bt.Name = "同出租方_bt"
        同出租方_bt.Size = New Size(74, 27)
        同出租方_bt.TabIndex = 1975
        同出租方_bt.Text = "同出租方"
        同出租方_bt.UseVisualStyleBackColor = True
        ' 
        ' YS員工_cb
        ' 
        YS員工_cb.FormattingEnabled = True
        YS員工_cb.Location = New Point(53, 2)
        YS員工_cb.Name = "YS員工_cb"
        YS員工_cb.Size = New Size(76, 24)
        YS員工_cb.TabIndex = 1976
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(2, 5)
        Label4.Name = "Label4"
        Label4.Size = New Size(45, 16)
        Label4.TabIndex = 1977
        Label4.Text = "YS員工"
        ' 
        ' 太陽能資訊表
        ' 
        AutoScaleDimensions = New SizeF(7F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(452, 496)
        Controls.Add(Label4)
        Controls.Add(YS員工_cb)
        Controls.Add(同出租方_bt)
        Controls.Add(存檔_bt)
        Controls.Add(地址_tb)
        Controls.Add(Label3)
        Controls.Add(地主_tb)
        Controls.Add(Label2)
        Controls.Add(太陽流水號_tb)
        Controls.Add(Label1)
        Controls.Add(列印_bt)
        Controls.Add(並聯起組_tb)
        Controls.Add(Label65)
        Controls.Add(太_租金比_tb)
        Controls.Add(太陽結束_dtp)
        Controls.Add(Label16)
        Controls.Add(Label14)
        Controls.Add(Label51)
        Controls.Add(太陽開始_dtp)
        Controls.Add(饋線狀態_tb)
        Controls.Add(清除5_bt)
        Controls.Add(太_承租_聯_tb)
        Controls.Add(Label15)
        Controls.Add(Label66)
        Controls.Add(KW數_tb)
        Controls.Add(包含摘要資料_ch)
        Controls.Add(太_承租_聯_lb)
        Controls.Add(太_承租_tb)
        Controls.Add(太_出租_聯_tb)
        Controls.Add(Label13)
        Controls.Add(Label12)
        Controls.Add(太_出租_tb)
        Controls.Add(Label64)
        Controls.Add(太陽刪除_bt)
        Controls.Add(太陽新增_bt)
        Controls.Add(太陽_dgv)
        Font = New Font("微軟正黑體", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        Margin = New Padding(4)
        Name = "太陽能資訊表"
        StartPosition = FormStartPosition.CenterScreen
        Text = "太陽能資訊表"
        CType(太陽_dgv, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label65 As Label
    Friend WithEvents 並聯起組_tb As TextBox
    Friend WithEvents 太陽新增_bt As Button
    Friend WithEvents 太陽刪除_bt As Button
    Friend WithEvents 太陽_dgv As DataGridView
    Friend WithEvents 饋線狀態_tb As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents 太_租金比_tb As TextBox
    Friend WithEvents 太陽開始_dtp As DateTimePicker
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents 太_承租_tb As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents 太_出租_tb As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents 太_承租_聯_tb As TextBox
    Friend WithEvents 太陽結束_dtp As DateTimePicker
    Friend WithEvents 太_承租_聯_lb As Label
    Friend WithEvents 太_出租_聯_tb As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label64 As Label
End Class
