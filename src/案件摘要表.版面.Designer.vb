Partial Class 案件摘要表
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        租金_nud.Size = New System.Drawing.Size(90, 23)
        租金_nud.TabIndex = 1937
        租金_nud.ThousandsSeparator = True
        Label40.AutoSize = True
        Label40.Location = New System.Drawing.Point(153, 340)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(70, 16)
        Label40.TabIndex = 1936
        Label40.Text = "租             金"
        Label39.AutoSize = True
        Label39.Location = New System.Drawing.Point(153, 316)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(73, 16)
        Label39.TabIndex = 1934
        Label39.Text = "免     租     期"
        租期結束1_dtp.CustomFormat = "yyyy/MM/dd"
        租期結束1_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租期結束1_dtp.Location = New System.Drawing.Point(331, 288)
        租期結束1_dtp.Name = "租期結束1_dtp"
        租期結束1_dtp.Size = New System.Drawing.Size(86, 23)
        租期結束1_dtp.TabIndex = 1932
        租期開始1_dtp.CustomFormat = "yyyy/MM/dd"
        租期開始1_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租期開始1_dtp.Location = New System.Drawing.Point(227, 288)
        租期開始1_dtp.Name = "租期開始1_dtp"
        租期開始1_dtp.Size = New System.Drawing.Size(86, 23)
        租期開始1_dtp.TabIndex = 1931
        Label37.AutoSize = True
        Label37.Location = New System.Drawing.Point(153, 291)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(73, 16)
        Label37.TabIndex = 1930
        Label37.Text = "租  期  期  間"
        面積_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        面積_tb.Location = New System.Drawing.Point(226, 262)
        面積_tb.Name = "面積_tb"
        面積_tb.ReadOnly = True
        面積_tb.Size = New System.Drawing.Size(278, 23)
        面積_tb.TabIndex = 1929
        Label36.AutoSize = True
        Label36.Location = New System.Drawing.Point(153, 266)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(72, 16)
        Label36.TabIndex = 1928
        Label36.Text = "區 塊 / 面 積"
        店長_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        店長_tb.Location = New System.Drawing.Point(226, 237)
        店長_tb.Name = "店長_tb"
        店長_tb.Size = New System.Drawing.Size(278, 23)
        店長_tb.TabIndex = 1927
        Label35.AutoSize = True
        Label35.Location = New System.Drawing.Point(153, 241)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(72, 16)
        Label35.TabIndex = 1926
        Label35.Text = "店長/店經理"
        開發窗口_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        開發窗口_tb.Location = New System.Drawing.Point(226, 212)
        開發窗口_tb.Name = "開發窗口_tb"
        開發窗口_tb.Size = New System.Drawing.Size(278, 23)
        開發窗口_tb.TabIndex = 1925
        Label34.AutoSize = True
        Label34.Location = New System.Drawing.Point(153, 216)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(73, 16)
        Label34.TabIndex = 1924
        Label34.Text = "開  發  窗  口"
        電話3_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        電話3_tb.Location = New System.Drawing.Point(396, 187)
        電話3_tb.Name = "電話3_tb"
        電話3_tb.Size = New System.Drawing.Size(108, 23)
        電話3_tb.TabIndex = 1923
        Label32.AutoSize = True
        Label32.Location = New System.Drawing.Point(363, 191)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(31, 16)
        Label32.TabIndex = 1922
        Label32.Text = "電話"
        聯絡人3_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        聯絡人3_tb.Location = New System.Drawing.Point(226, 187)
        聯絡人3_tb.Name = "聯絡人3_tb"
        聯絡人3_tb.Size = New System.Drawing.Size(135, 23)
        聯絡人3_tb.TabIndex = 1921
        Label33.AutoSize = True
        Label33.Location = New System.Drawing.Point(153, 191)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(73, 16)
        Label33.TabIndex = 1920
        Label33.Text = "聯     絡     人"
        電話2_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        電話2_tb.Location = New System.Drawing.Point(396, 162)
        電話2_tb.Name = "電話2_tb"
        電話2_tb.Size = New System.Drawing.Size(108, 23)
        電話2_tb.TabIndex = 1919
        Label30.AutoSize = True
        Label30.Location = New System.Drawing.Point(363, 166)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(31, 16)
        Label30.TabIndex = 1918
        Label30.Text = "電話"
        聯絡人2_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        聯絡人2_tb.Location = New System.Drawing.Point(226, 162)
        聯絡人2_tb.Name = "聯絡人2_tb"
        聯絡人2_tb.Size = New System.Drawing.Size(135, 23)
        聯絡人2_tb.TabIndex = 1917
        Label31.AutoSize = True
        Label31.Location = New System.Drawing.Point(153, 166)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(73, 16)
        Label31.TabIndex = 1916
        Label31.Text = "聯     絡     人"
        電話1_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        電話1_tb.Location = New System.Drawing.Point(396, 137)
        電話1_tb.Name = "電話1_tb"
        電話1_tb.Size = New System.Drawing.Size(108, 23)
        電話1_tb.TabIndex = 1915
        Label29.AutoSize = True
        Label29.Location = New System.Drawing.Point(363, 141)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(31, 16)
        Label29.TabIndex = 1914
        Label29.Text = "電話"
        聯絡人1_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        聯絡人1_tb.Location = New System.Drawing.Point(226, 137)
        聯絡人1_tb.Name = "聯絡人1_tb"
        聯絡人1_tb.Size = New System.Drawing.Size(135, 23)
        聯絡人1_tb.TabIndex = 1913
        Label28.AutoSize = True
        Label28.Location = New System.Drawing.Point(153, 141)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(73, 16)
        Label28.TabIndex = 1912
        Label28.Text = "聯     絡     人"
        承租客_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        承租客_tb.Location = New System.Drawing.Point(226, 112)
        承租客_tb.Name = "承租客_tb"
        承租客_tb.ReadOnly = True
        承租客_tb.Size = New System.Drawing.Size(278, 23)
        承租客_tb.TabIndex = 1911
        Label27.AutoSize = True
        Label27.ForeColor = System.Drawing.Color.Red
        Label27.Location = New System.Drawing.Point(153, 116)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(73, 16)
        Label27.TabIndex = 1910
        Label27.Text = "承      租    客"
        坪數_nud.DecimalPlaces = 2
        坪數_nud.Location = New System.Drawing.Point(420, 87)
        坪數_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        坪數_nud.Name = "坪數_nud"
        坪數_nud.Size = New System.Drawing.Size(83, 23)
        坪數_nud.TabIndex = 1909
        坪數_nud.ThousandsSeparator = True
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(386, 90)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(31, 16)
        Label26.TabIndex = 1908
        Label26.Text = "坪數"
        Label25.AutoSize = True
        Label25.ForeColor = System.Drawing.Color.Red
        Label25.Location = New System.Drawing.Point(153, 91)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(70, 16)
        Label25.TabIndex = 1906
        Label25.Text = "區             塊"
        承租_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        承租_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        承租_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        承租_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        承租_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        承租_dgv.Location = New System.Drawing.Point(2, 50)
        承租_dgv.Name = "承租_dgv"
        承租_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        承租_dgv.RowsDefaultCellStyle = DataGridViewCellStyle18
        承租_dgv.RowTemplate.Height = 24
        承租_dgv.Size = New System.Drawing.Size(149, 511)
        承租_dgv.TabIndex = 1905
        客戶資料表_bt.BackgroundImage = My.Resources.Resources.business_64x64
        客戶資料表_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        客戶資料表_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        客戶資料表_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        客戶資料表_bt.Location = New System.Drawing.Point(154, 51)
        客戶資料表_bt.Name = "客戶資料表_bt"
        客戶資料表_bt.Size = New System.Drawing.Size(35, 35)
        客戶資料表_bt.TabIndex = 1898
        客戶資料表_bt.UseVisualStyleBackColor = True
        承租存檔_bt.BackgroundImage = My.Resources.Resources.SAVER
        承租存檔_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        承租存檔_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        承租存檔_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        承租存檔_bt.Location = New System.Drawing.Point(228, 51)
        承租存檔_bt.Name = "承租存檔_bt"
        承租存檔_bt.Size = New System.Drawing.Size(35, 35)
        承租存檔_bt.TabIndex = 1897
        承租存檔_bt.UseVisualStyleBackColor = True
        承租區塊編號_lb.AutoSize = True
        承租區塊編號_lb.Location = New System.Drawing.Point(831, 54)
        承租區塊編號_lb.Name = "承租區塊編號_lb"
        承租區塊編號_lb.Size = New System.Drawing.Size(109, 16)
        承租區塊編號_lb.TabIndex = 1956
        承租區塊編號_lb.Text = "xxxxxxxxxxxxxxxxx"
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(311, 316)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(19, 16)
        Label21.TabIndex = 1944
        Label21.Text = "至"
        Label38.AutoSize = True
        Label38.Location = New System.Drawing.Point(311, 291)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(19, 16)
        Label38.TabIndex = 1933
        Label38.Text = "至"
        Label41.AutoSize = True
        Label41.Location = New System.Drawing.Point(318, 340)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(43, 16)
        Label41.TabIndex = 1938
        Label41.Text = "保證金"
        用途_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        用途_cb.FormattingEnabled = True
        用途_cb.Location = New System.Drawing.Point(94, 483)
        用途_cb.Name = "用途_cb"
        用途_cb.Size = New System.Drawing.Size(510, 24)
        用途_cb.TabIndex = 1887
        SplitContainer8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        SplitContainer8.Location = New System.Drawing.Point(4, 535)
        SplitContainer8.Name = "SplitContainer8"
        '
        'SplitContainer8.Panel1
        '
        SplitContainer8.Panel1.Controls.Add(Label102)
        SplitContainer8.Panel1.Controls.Add(門牌_tb)
        '
        'SplitContainer8.Panel2
        '
        SplitContainer8.Panel2.Controls.Add(建號_tb)
        SplitContainer8.Panel2.Controls.Add(Label103)
        SplitContainer8.Size = New System.Drawing.Size(603, 25)
        SplitContainer8.SplitterDistance = 316
        SplitContainer8.SplitterWidth = 1
        SplitContainer8.TabIndex = 2046
        Label102.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label102.AutoSize = True
        Label102.Location = New System.Drawing.Point(5, 4)
        Label102.Name = "Label102"
        Label102.Size = New System.Drawing.Size(82, 16)
        Label102.TabIndex = 2018
        Label102.Text = "門                 牌"
        門牌_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        門牌_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        門牌_tb.Location = New System.Drawing.Point(91, 1)
        門牌_tb.Name = "門牌_tb"
        門牌_tb.Size = New System.Drawing.Size(223, 23)
        門牌_tb.TabIndex = 2019
        建號_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        建號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        建號_tb.Location = New System.Drawing.Point(78, 1)
        建號_tb.Name = "建號_tb"
        建號_tb.Size = New System.Drawing.Size(210, 23)
        建號_tb.TabIndex = 2021
        Label103.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label103.AutoSize = True
        Label103.Location = New System.Drawing.Point(-2, 5)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(79, 16)
        Label103.TabIndex = 2020
        Label103.Text = "建                號"
        SplitContainer7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        SplitContainer7.Location = New System.Drawing.Point(4, 509)
        SplitContainer7.Name = "SplitContainer7"
        '
        'SplitContainer7.Panel1
        '
        SplitContainer7.Panel1.Controls.Add(Label100)
        SplitContainer7.Panel1.Controls.Add(建照號碼_tb)
        '
        'SplitContainer7.Panel2
        '
        SplitContainer7.Panel2.Controls.Add(使用執照號碼_tb)
        SplitContainer7.Panel2.Controls.Add(Label101)
        SplitContainer7.Size = New System.Drawing.Size(603, 25)
        SplitContainer7.SplitterDistance = 316
        SplitContainer7.SplitterWidth = 1
        SplitContainer7.TabIndex = 2045
        Label100.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label100.AutoSize = True
        Label100.Location = New System.Drawing.Point(6, 5)
        Label100.Name = "Label100"
        Label100.Size = New System.Drawing.Size(82, 16)
        Label100.TabIndex = 2014
        Label100.Text = "建   照   號   碼"
        建照號碼_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        建照號碼_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        建照號碼_tb.Location = New System.Drawing.Point(91, 1)
        建照號碼_tb.Name = "建照號碼_tb"
        建照號碼_tb.Size = New System.Drawing.Size(223, 23)
        建照號碼_tb.TabIndex = 2015
        使用執照號碼_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        使用執照號碼_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        使用執照號碼_tb.Location = New System.Drawing.Point(78, 1)
        使用執照號碼_tb.Name = "使用執照號碼_tb"
        使用執照號碼_tb.Size = New System.Drawing.Size(210, 23)
        使用執照號碼_tb.TabIndex = 2017
        Label101.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label101.AutoSize = True
        Label101.Location = New System.Drawing.Point(-1, 5)
        Label101.Name = "Label101"
        Label101.Size = New System.Drawing.Size(79, 16)
        Label101.TabIndex = 2016
        Label101.Text = "使用執照號碼"
        SplitContainer6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        SplitContainer6.Location = New System.Drawing.Point(4, 432)
        SplitContainer6.Name = "SplitContainer6"
        '
        'SplitContainer6.Panel1
        '
        SplitContainer6.Panel1.Controls.Add(Label104)
        SplitContainer6.Panel1.Controls.Add(面積建物_tb)
        '
        'SplitContainer6.Panel2
        '
        SplitContainer6.Panel2.Controls.Add(滴水高度_tb)
        SplitContainer6.Panel2.Controls.Add(Label116)
        SplitContainer6.Size = New System.Drawing.Size(602, 25)
        SplitContainer6.SplitterDistance = 316
        SplitContainer6.SplitterWidth = 1
        SplitContainer6.TabIndex = 2044
        Label104.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label104.AutoSize = True
        Label104.Location = New System.Drawing.Point(5, 5)
        Label104.Name = "Label104"
        Label104.Size = New System.Drawing.Size(84, 16)
        Label104.TabIndex = 2028
        Label104.Text = "面 積   -   建 物"
        面積建物_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        面積建物_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        面積建物_tb.Location = New System.Drawing.Point(90, 1)
        面積建物_tb.Name = "面積建物_tb"
        面積建物_tb.Size = New System.Drawing.Size(223, 23)
        面積建物_tb.TabIndex = 2029
        滴水高度_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        滴水高度_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        滴水高度_tb.Location = New System.Drawing.Point(78, 1)
        滴水高度_tb.Name = "滴水高度_tb"
        滴水高度_tb.Size = New System.Drawing.Size(210, 23)
        滴水高度_tb.TabIndex = 2034
        Label116.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label116.AutoSize = True
        Label116.Location = New System.Drawing.Point(-2, 4)
        Label116.Name = "Label116"
        Label116.Size = New System.Drawing.Size(82, 16)
        Label116.TabIndex = 2033
        Label116.Text = "滴   水   高   度"
        SplitContainer5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        SplitContainer5.Location = New System.Drawing.Point(4, 406)
        SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        SplitContainer5.Panel1.Controls.Add(Label99)
        SplitContainer5.Panel1.Controls.Add(面積土地_tb)
        '
        'SplitContainer5.Panel2
        '
        SplitContainer5.Panel2.Controls.Add(Label115)
        SplitContainer5.Panel2.Controls.Add(高度_tb)
        SplitContainer5.Size = New System.Drawing.Size(602, 25)
        SplitContainer5.SplitterDistance = 316
        SplitContainer5.SplitterWidth = 1
        SplitContainer5.TabIndex = 2043
        Label99.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label99.AutoSize = True
        Label99.Location = New System.Drawing.Point(5, 5)
        Label99.Name = "Label99"
        Label99.Size = New System.Drawing.Size(84, 16)
        Label99.TabIndex = 2026
        Label99.Text = "面 積   -   土 地"
        面積土地_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        面積土地_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        面積土地_tb.Location = New System.Drawing.Point(90, 1)
        面積土地_tb.Name = "面積土地_tb"
        面積土地_tb.Size = New System.Drawing.Size(223, 23)
        面積土地_tb.TabIndex = 2027
        Label115.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label115.AutoSize = True
        Label115.Location = New System.Drawing.Point(-2, 4)
        Label115.Name = "Label115"
        Label115.Size = New System.Drawing.Size(79, 16)
        Label115.TabIndex = 2031
        Label115.Text = "高                度"
        高度_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        高度_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        高度_tb.Location = New System.Drawing.Point(78, 1)
        高度_tb.Name = "高度_tb"
        高度_tb.Size = New System.Drawing.Size(210, 23)
        高度_tb.TabIndex = 2032
        SplitContainer4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        SplitContainer4.Location = New System.Drawing.Point(4, 354)
        SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        SplitContainer4.Panel1.Controls.Add(簽約日_dtp)
        SplitContainer4.Panel1.Controls.Add(Label97)
        SplitContainer4.Panel1.Controls.Add(清除17_bt)
        '
        'SplitContainer4.Panel2
        '
        SplitContainer4.Panel2.Controls.Add(總坪數1_tb)
        SplitContainer4.Panel2.Controls.Add(總評2_lb)
        SplitContainer4.Size = New System.Drawing.Size(602, 25)
        SplitContainer4.SplitterDistance = 312
        SplitContainer4.SplitterWidth = 1
        SplitContainer4.TabIndex = 2042
        簽約日_dtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        簽約日_dtp.CustomFormat = "yyyy/MM/dd"
        簽約日_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        簽約日_dtp.Location = New System.Drawing.Point(90, 0)
        簽約日_dtp.Name = "簽約日_dtp"
        簽約日_dtp.Size = New System.Drawing.Size(193, 23)
        簽約日_dtp.TabIndex = 2023
        Label97.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label97.AutoSize = True
        Label97.Location = New System.Drawing.Point(6, 4)
        Label97.Name = "Label97"
        Label97.Size = New System.Drawing.Size(79, 16)
        Label97.TabIndex = 2022
        Label97.Text = "簽      約      日"
        清除17_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        清除17_bt.BackgroundImage = My.Resources.Resources.renew
        清除17_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除17_bt.ForeColor = System.Drawing.Color.Red
        清除17_bt.Location = New System.Drawing.Point(287, 1)
        清除17_bt.Name = "清除17_bt"
        清除17_bt.Size = New System.Drawing.Size(23, 23)
        清除17_bt.TabIndex = 2030
        清除17_bt.UseVisualStyleBackColor = True
        總坪數1_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        總坪數1_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        總坪數1_tb.Location = New System.Drawing.Point(80, 2)
        總坪數1_tb.Name = "總坪數1_tb"
        總坪數1_tb.ReadOnly = True
        總坪數1_tb.Size = New System.Drawing.Size(212, 23)
        總坪數1_tb.TabIndex = 2041
        總評2_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        總評2_lb.AutoSize = True
        總評2_lb.Location = New System.Drawing.Point(2, 4)
        總評2_lb.Name = "總評2_lb"
        總評2_lb.Size = New System.Drawing.Size(79, 16)
        總評2_lb.TabIndex = 2040
        總評2_lb.Text = "總      坪      數"
        Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(10, 488)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(82, 16)
        Label3.TabIndex = 1888
        Label3.Text = "使   用   用   途"
        建物存檔_bt.BackgroundImage = My.Resources.Resources.SAVER
        建物存檔_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        建物存檔_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        建物存檔_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        建物存檔_bt.Location = New System.Drawing.Point(548, 48)
        建物存檔_bt.Name = "建物存檔_bt"
        建物存檔_bt.Size = New System.Drawing.Size(28, 28)
        建物存檔_bt.TabIndex = 2037
        建物存檔_bt.UseVisualStyleBackColor = True
        屋面方向_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        屋面方向_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        屋面方向_tb.Location = New System.Drawing.Point(94, 458)
        屋面方向_tb.Name = "屋面方向_tb"
        屋面方向_tb.Size = New System.Drawing.Size(510, 23)
        屋面方向_tb.TabIndex = 2036
        Label117.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label117.AutoSize = True
        Label117.Location = New System.Drawing.Point(10, 463)
        Label117.Name = "Label117"
        Label117.Size = New System.Drawing.Size(82, 16)
        Label117.TabIndex = 2035
        Label117.Text = "屋   面   方   向"
        區塊刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        區塊刪除_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        區塊刪除_bt.ForeColor = System.Drawing.Color.Red
        區塊刪除_bt.Location = New System.Drawing.Point(576, 48)
        區塊刪除_bt.Name = "區塊刪除_bt"
        區塊刪除_bt.Size = New System.Drawing.Size(28, 28)
        區塊刪除_bt.TabIndex = 1903
        區塊刪除_bt.UseVisualStyleBackColor = True
        區塊新增_bt.BackgroundImage = My.Resources.Resources.add_2
        區塊新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        區塊新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        區塊新增_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        區塊新增_bt.Location = New System.Drawing.Point(521, 48)
        區塊新增_bt.Name = "區塊新增_bt"
        區塊新增_bt.Size = New System.Drawing.Size(28, 28)
        區塊新增_bt.TabIndex = 1902
        區塊新增_bt.UseVisualStyleBackColor = True
        Label98.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label98.AutoSize = True
        Label98.Location = New System.Drawing.Point(9, 384)
        Label98.Name = "Label98"
        Label98.Size = New System.Drawing.Size(79, 16)
        Label98.TabIndex = 2024
        Label98.Text = "其他約定事項"
        區塊_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        區塊_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        區塊_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        區塊_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        區塊_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        區塊_dgv.Location = New System.Drawing.Point(5, 76)
        區塊_dgv.Name = "區塊_dgv"
        區塊_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        區塊_dgv.RowsDefaultCellStyle = DataGridViewCellStyle20
        區塊_dgv.RowTemplate.Height = 24
        區塊_dgv.Size = New System.Drawing.Size(599, 272)
        區塊_dgv.TabIndex = 1904
        Label17.AutoSize = True
        Label17.Location = New System.Drawing.Point(4, 59)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(140, 16)
        Label17.TabIndex = 1908
        Label17.Text = "區塊/建築坪數(建物資訊)"
        其他約定事項_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        其他約定事項_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        其他約定事項_tb.Location = New System.Drawing.Point(94, 381)
        其他約定事項_tb.Name = "其他約定事項_tb"
        其他約定事項_tb.Size = New System.Drawing.Size(510, 23)
        其他約定事項_tb.TabIndex = 2025
        太陽新增_bt.BackgroundImage = My.Resources.Resources.add_2
        太陽新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        太陽新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        太陽新增_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        太陽新增_bt.Location = New System.Drawing.Point(7, 48)
        太陽新增_bt.Name = "太陽新增_bt"
        太陽新增_bt.Size = New System.Drawing.Size(35, 35)
        太陽新增_bt.TabIndex = 1955
        太陽新增_bt.UseVisualStyleBackColor = True
        太陽刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        太陽刪除_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        太陽刪除_bt.ForeColor = System.Drawing.Color.Red
        太陽刪除_bt.Location = New System.Drawing.Point(68, 49)
        太陽刪除_bt.Name = "太陽刪除_bt"
        太陽刪除_bt.Size = New System.Drawing.Size(35, 35)
        太陽刪除_bt.TabIndex = 1956
        太陽刪除_bt.UseVisualStyleBackColor = True
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(109, 175)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(44, 16)
        Label14.TabIndex = 11
        Label14.Text = "KW  數"
        太陽_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        太陽_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        太陽_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        太陽_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        太陽_dgv.Location = New System.Drawing.Point(3, 85)
        太陽_dgv.Name = "太陽_dgv"
        太陽_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        太陽_dgv.RowsDefaultCellStyle = DataGridViewCellStyle22
        太陽_dgv.RowTemplate.Height = 24
        太陽_dgv.Size = New System.Drawing.Size(100, 182)
        太陽_dgv.TabIndex = 1957
        太_承租_聯_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        太_承租_聯_tb.Location = New System.Drawing.Point(179, 220)
        太_承租_聯_tb.Name = "太_承租_聯_tb"
        太_承租_聯_tb.Size = New System.Drawing.Size(426, 23)
        太_承租_聯_tb.TabIndex = 1961
        饋線狀態_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        饋線狀態_tb.Location = New System.Drawing.Point(178, 51)
        饋線狀態_tb.Name = "饋線狀態_tb"
        饋線狀態_tb.Size = New System.Drawing.Size(427, 23)
        饋線狀態_tb.TabIndex = 1965
        太陽結束_dtp.CustomFormat = "yyyy/MM/dd"
        太陽結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        太陽結束_dtp.Location = New System.Drawing.Point(355, 124)
        太陽結束_dtp.Name = "太陽結束_dtp"
        太陽結束_dtp.Size = New System.Drawing.Size(144, 23)
        太陽結束_dtp.TabIndex = 1946
        太_承租_聯_lb.AutoSize = True
        太_承租_聯_lb.Location = New System.Drawing.Point(109, 222)
        太_承租_聯_lb.Name = "太_承租_聯_lb"
        太_承租_聯_lb.Size = New System.Drawing.Size(49, 16)
        太_承租_聯_lb.TabIndex = 1960
        太_承租_聯_lb.Text = "聯 絡 人"
        Label66.AutoSize = True
        Label66.Location = New System.Drawing.Point(108, 54)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(64, 16)
        Label66.TabIndex = 1964
        Label66.Text = "饋 線 狀 態"
        太_出租_聯_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        太_出租_聯_tb.Location = New System.Drawing.Point(179, 196)
        太_出租_聯_tb.Name = "太_出租_聯_tb"
        太_出租_聯_tb.Size = New System.Drawing.Size(426, 23)
        太_出租_聯_tb.TabIndex = 1959
        太_租金比_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        太_租金比_tb.Location = New System.Drawing.Point(179, 148)
        太_租金比_tb.Name = "太_租金比_tb"
        太_租金比_tb.Size = New System.Drawing.Size(426, 23)
        太_租金比_tb.TabIndex = 16
        Label51.AutoSize = True
        Label51.Location = New System.Drawing.Point(331, 127)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(19, 16)
        Label51.TabIndex = 1947
        Label51.Text = "至"
        Label64.AutoSize = True
        Label64.Location = New System.Drawing.Point(108, 197)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(49, 16)
        Label64.TabIndex = 1958
        Label64.Text = "聯 絡 人"
        太陽開始_dtp.CustomFormat = "yyyy/MM/dd"
        太陽開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        太陽開始_dtp.Location = New System.Drawing.Point(179, 124)
        太陽開始_dtp.Name = "太陽開始_dtp"
        太陽開始_dtp.Size = New System.Drawing.Size(146, 23)
        太陽開始_dtp.TabIndex = 1945
        清除5_bt.BackgroundImage = My.Resources.Resources.renew
        清除5_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除5_bt.ForeColor = System.Drawing.Color.Red
        清除5_bt.Location = New System.Drawing.Point(501, 124)
        清除5_bt.Name = "清除5_bt"
        清除5_bt.Size = New System.Drawing.Size(23, 23)
        清除5_bt.TabIndex = 1948
        清除5_bt.UseVisualStyleBackColor = True
        KW數_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        KW數_tb.Location = New System.Drawing.Point(179, 172)
        KW數_tb.Name = "KW數_tb"
        KW數_tb.Size = New System.Drawing.Size(426, 23)
        KW數_tb.TabIndex = 12
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(106, 152)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(74, 16)
        Label16.TabIndex = 15
        Label16.Text = "租金條件(%)"
        並聯起組_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        並聯起組_tb.Location = New System.Drawing.Point(179, 244)
        並聯起組_tb.Name = "並聯起組_tb"
        並聯起組_tb.Size = New System.Drawing.Size(426, 23)
        並聯起組_tb.TabIndex = 1963
        Label65.AutoSize = True
        Label65.Location = New System.Drawing.Point(108, 246)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(55, 16)
        Label65.TabIndex = 1962
        Label65.Text = "並聯起組"
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(108, 128)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(49, 16)
        Label15.TabIndex = 13
        Label15.Text = "租      期"
        太_出租_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        太_出租_tb.Location = New System.Drawing.Point(178, 75)
        太_出租_tb.Name = "太_出租_tb"
        太_出租_tb.Size = New System.Drawing.Size(427, 23)
        太_出租_tb.TabIndex = 8
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(108, 78)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(49, 16)
        Label12.TabIndex = 7
        Label12.Text = "出 租 方"
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(108, 103)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(49, 16)
        Label13.TabIndex = 9
        Label13.Text = "承 租 方"
        太_承租_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        太_承租_tb.Location = New System.Drawing.Point(178, 100)
        太_承租_tb.Name = "太_承租_tb"
        太_承租_tb.Size = New System.Drawing.Size(427, 23)
        太_承租_tb.TabIndex = 10
        Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel6.Controls.Add(PDF_lb)
        Panel6.Controls.Add(附件編碼1_lb)
        Panel6.Controls.Add(Label45)
        Panel6.Controls.Add(附件1_pb)
        Panel6.Location = New System.Drawing.Point(98, 306)
        Panel6.Name = "Panel6"
        Panel6.Size = New System.Drawing.Size(508, 254)
        Panel6.TabIndex = 1917
        PDF_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        PDF_lb.AutoSize = True
        PDF_lb.Location = New System.Drawing.Point(471, 234)
        PDF_lb.Name = "PDF_lb"
        PDF_lb.Size = New System.Drawing.Size(29, 16)
        PDF_lb.TabIndex = 1958
        PDF_lb.Text = "PDF"
        附件編碼1_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        附件編碼1_lb.AutoSize = True
        附件編碼1_lb.Location = New System.Drawing.Point(391, 0)
        附件編碼1_lb.Name = "附件編碼1_lb"
        附件編碼1_lb.Size = New System.Drawing.Size(109, 16)
        附件編碼1_lb.TabIndex = 1918
        附件編碼1_lb.Text = "xxxxxxxxxxxxxxxxx"
        Label45.AutoSize = True
        Label45.Location = New System.Drawing.Point(3, 2)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(55, 16)
        Label45.TabIndex = 1916
        Label45.Text = "圖片附件"
        附件1_pb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        附件1_pb.BackgroundImage = My.Resources.Resources.Picture
        附件1_pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        附件1_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        附件1_pb.Location = New System.Drawing.Point(-1, -1)
        附件1_pb.Name = "附件1_pb"
        附件1_pb.Size = New System.Drawing.Size(508, 254)
        附件1_pb.TabIndex = 16
        附件1_pb.TabStop = False
        案件附件_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        案件附件_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        案件附件_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        案件附件_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        案件附件_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        案件附件_dgv.Location = New System.Drawing.Point(4, 332)
        案件附件_dgv.Name = "案件附件_dgv"
        案件附件_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        案件附件_dgv.RowsDefaultCellStyle = DataGridViewCellStyle24
        案件附件_dgv.RowTemplate.Height = 24
        案件附件_dgv.Size = New System.Drawing.Size(93, 228)
        案件附件_dgv.TabIndex = 1882
        讀取資料夾路徑1_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        讀取資料夾路徑1_bt.BackgroundImage = My.Resources.Resources.Add_Image
        讀取資料夾路徑1_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        讀取資料夾路徑1_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        讀取資料夾路徑1_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        讀取資料夾路徑1_bt.Location = New System.Drawing.Point(4, 305)
        讀取資料夾路徑1_bt.Name = "讀取資料夾路徑1_bt"
        讀取資料夾路徑1_bt.Size = New System.Drawing.Size(60, 26)
        讀取資料夾路徑1_bt.TabIndex = 1897
        讀取資料夾路徑1_bt.UseVisualStyleBackColor = True
        刪除附件1_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        刪除附件1_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        刪除附件1_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        刪除附件1_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        刪除附件1_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        刪除附件1_bt.Location = New System.Drawing.Point(63, 305)
        刪除附件1_bt.Name = "刪除附件1_bt"
        刪除附件1_bt.Size = New System.Drawing.Size(35, 26)
        刪除附件1_bt.TabIndex = 1896
        刪除附件1_bt.UseVisualStyleBackColor = True
        SplitContainer3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SplitContainer3.Location = New System.Drawing.Point(5, 52)
        SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        SplitContainer3.Panel1.Controls.Add(承租公司名_tb)
        SplitContainer3.Panel1.Controls.Add(Label69)
        '
        'SplitContainer3.Panel2
        '
        SplitContainer3.Panel2.Controls.Add(郵遞區號_tb)
        SplitContainer3.Panel2.Controls.Add(Label72)
        SplitContainer3.Size = New System.Drawing.Size(602, 25)
        SplitContainer3.SplitterDistance = 292
        SplitContainer3.SplitterWidth = 1
        SplitContainer3.TabIndex = 2041
        承租公司名_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        承租公司名_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        承租公司名_tb.Location = New System.Drawing.Point(65, 1)
        承租公司名_tb.Name = "承租公司名_tb"
        承租公司名_tb.Size = New System.Drawing.Size(225, 23)
        承租公司名_tb.TabIndex = 1975
        Label69.AutoSize = True
        Label69.Location = New System.Drawing.Point(-1, 4)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(67, 16)
        Label69.TabIndex = 1974
        Label69.Text = "承租公司名"
        郵遞區號_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        郵遞區號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        郵遞區號_tb.Location = New System.Drawing.Point(61, 1)
        郵遞區號_tb.Name = "郵遞區號_tb"
        郵遞區號_tb.Size = New System.Drawing.Size(254, 23)
        郵遞區號_tb.TabIndex = 1981
        Label72.AutoSize = True
        Label72.Location = New System.Drawing.Point(3, 3)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(55, 16)
        Label72.TabIndex = 1980
        Label72.Text = "郵遞區號"
        Label68.AutoSize = True
        Label68.Location = New System.Drawing.Point(4, 32)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(64, 16)
        Label68.TabIndex = 1972
        Label68.Text = "鄰 近 地 址"
        建蔽容積率_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        建蔽容積率_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        建蔽容積率_tb.Location = New System.Drawing.Point(86, 130)
        建蔽容積率_tb.Name = "建蔽容積率_tb"
        建蔽容積率_tb.Size = New System.Drawing.Size(464, 23)
        建蔽容積率_tb.TabIndex = 1979
        Label71.AutoSize = True
        Label71.Location = New System.Drawing.Point(4, 134)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(79, 16)
        Label71.TabIndex = 1978
        Label71.Text = "建蔽、容積率"
        鄰近地址_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        鄰近地址_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        鄰近地址_tb.Location = New System.Drawing.Point(70, 28)
        鄰近地址_tb.Name = "鄰近地址_tb"
        鄰近地址_tb.Size = New System.Drawing.Size(537, 23)
        鄰近地址_tb.TabIndex = 1973
        備註_tb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        備註_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        備註_tb.Location = New System.Drawing.Point(70, 154)
        備註_tb.Multiline = True
        備註_tb.Name = "備註_tb"
        備註_tb.Size = New System.Drawing.Size(536, 151)
        備註_tb.TabIndex = 1911
        SplitContainer23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SplitContainer23.Location = New System.Drawing.Point(2, 362)
        SplitContainer23.Name = "SplitContainer23"
        '
        'SplitContainer23.Panel1
        '
        SplitContainer23.Panel1.Controls.Add(Label10)
        SplitContainer23.Panel1.Controls.Add(清除3_bt)
        SplitContainer23.Panel1.Controls.Add(建照_dtp)
        '
        'SplitContainer23.Panel2
        '
        SplitContainer23.Panel2.Controls.Add(清除4_bt)
        SplitContainer23.Panel2.Controls.Add(執照_dtp)
        SplitContainer23.Panel2.Controls.Add(Label11)
        SplitContainer23.Size = New System.Drawing.Size(599, 25)
        SplitContainer23.SplitterDistance = 300
        SplitContainer23.SplitterWidth = 1
        SplitContainer23.TabIndex = 2016
        Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(3, 5)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(73, 16)
        Label10.TabIndex = 1902
        Label10.Text = "建 照 核准日"
        清除3_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        清除3_bt.BackgroundImage = My.Resources.Resources.renew
        清除3_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除3_bt.ForeColor = System.Drawing.Color.Red
        清除3_bt.Location = New System.Drawing.Point(278, 1)
        清除3_bt.Name = "清除3_bt"
        清除3_bt.Size = New System.Drawing.Size(23, 23)
        清除3_bt.TabIndex = 1949
        清除3_bt.UseVisualStyleBackColor = True
        建照_dtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        建照_dtp.CustomFormat = "yyyy/MM/dd"
        建照_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        建照_dtp.Location = New System.Drawing.Point(84, 1)
        建照_dtp.Name = "建照_dtp"
        建照_dtp.Size = New System.Drawing.Size(194, 23)
        建照_dtp.TabIndex = 1904
        清除4_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        清除4_bt.BackgroundImage = My.Resources.Resources.renew
        清除4_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除4_bt.ForeColor = System.Drawing.Color.Red
        清除4_bt.Location = New System.Drawing.Point(281, 1)
        清除4_bt.Name = "清除4_bt"
        清除4_bt.Size = New System.Drawing.Size(23, 23)
        清除4_bt.TabIndex = 1950
        清除4_bt.UseVisualStyleBackColor = True
        執照_dtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        執照_dtp.CustomFormat = "yyyy/MM/dd"
        執照_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        執照_dtp.Location = New System.Drawing.Point(90, 1)
        執照_dtp.Name = "執照_dtp"
        執照_dtp.Size = New System.Drawing.Size(187, 23)
        執照_dtp.TabIndex = 1906
        Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(9, 4)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(79, 16)
        Label11.TabIndex = 1905
        Label11.Text = "取得使用執照"
        SplitContainer21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SplitContainer21.Location = New System.Drawing.Point(2, 338)
        SplitContainer21.Name = "SplitContainer21"
        '
        'SplitContainer21.Panel1
        '
        SplitContainer21.Panel1.Controls.Add(Label83)
        SplitContainer21.Panel1.Controls.Add(實際租賃期間_nud)
        SplitContainer21.Panel1.Controls.Add(Label81)
        '
        'SplitContainer21.Panel2
        '
        SplitContainer21.Panel2.Controls.Add(SplitContainer22)
        SplitContainer21.Size = New System.Drawing.Size(599, 25)
        SplitContainer21.SplitterDistance = 275
        SplitContainer21.SplitterWidth = 1
        SplitContainer21.TabIndex = 2015
        Label83.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label83.AutoSize = True
        Label83.Location = New System.Drawing.Point(3, 5)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(79, 16)
        Label83.TabIndex = 1999
        Label83.Text = "實際租賃期間"
        實際租賃期間_nud.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        實際租賃期間_nud.Location = New System.Drawing.Point(84, 1)
        實際租賃期間_nud.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        實際租賃期間_nud.Minimum = New Decimal(New Integer() {240, 0, 0, -2147483648})
        實際租賃期間_nud.Name = "實際租賃期間_nud"
        實際租賃期間_nud.Size = New System.Drawing.Size(157, 23)
        實際租賃期間_nud.TabIndex = 2000
        Label81.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label81.AutoSize = True
        Label81.Location = New System.Drawing.Point(243, 5)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(31, 16)
        Label81.TabIndex = 2001
        Label81.Text = "個月"
        SplitContainer22.Dock = System.Windows.Forms.DockStyle.Fill
        SplitContainer22.Location = New System.Drawing.Point(0, 0)
        SplitContainer22.Name = "SplitContainer22"
        '
        'SplitContainer22.Panel1
        '
        SplitContainer22.Panel1.Controls.Add(實際租賃期間開始_dtp)
        '
        'SplitContainer22.Panel2
        '
        SplitContainer22.Panel2.Controls.Add(實際租賃期間結束_dtp)
        SplitContainer22.Panel2.Controls.Add(清除9_bt)
        SplitContainer22.Panel2.Controls.Add(Label82)
        SplitContainer22.Size = New System.Drawing.Size(323, 25)
        SplitContainer22.SplitterDistance = 123
        SplitContainer22.SplitterWidth = 1
        SplitContainer22.TabIndex = 0
        實際租賃期間開始_dtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        實際租賃期間開始_dtp.CustomFormat = "yyyy/MM/dd"
        實際租賃期間開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        實際租賃期間開始_dtp.Location = New System.Drawing.Point(2, 1)
        實際租賃期間開始_dtp.Name = "實際租賃期間開始_dtp"
        實際租賃期間開始_dtp.Size = New System.Drawing.Size(120, 23)
        實際租賃期間開始_dtp.TabIndex = 2002
        實際租賃期間結束_dtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        實際租賃期間結束_dtp.CustomFormat = "yyyy/MM/dd"
        實際租賃期間結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        實際租賃期間結束_dtp.Location = New System.Drawing.Point(19, 1)
        實際租賃期間結束_dtp.Name = "實際租賃期間結束_dtp"
        實際租賃期間結束_dtp.Size = New System.Drawing.Size(161, 23)
        實際租賃期間結束_dtp.TabIndex = 2003
        清除9_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        清除9_bt.BackgroundImage = My.Resources.Resources.renew
        清除9_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除9_bt.ForeColor = System.Drawing.Color.Red
        清除9_bt.Location = New System.Drawing.Point(182, 0)
        清除9_bt.Name = "清除9_bt"
        清除9_bt.Size = New System.Drawing.Size(23, 23)
        清除9_bt.TabIndex = 2005
        清除9_bt.UseVisualStyleBackColor = True
        Label82.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label82.AutoSize = True
        Label82.Location = New System.Drawing.Point(-1, 5)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(19, 16)
        Label82.TabIndex = 2004
        Label82.Text = "至"
        SplitContainer19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SplitContainer19.Location = New System.Drawing.Point(2, 314)
        SplitContainer19.Name = "SplitContainer19"
    End Sub

End Class
