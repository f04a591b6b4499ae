<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 客戶資料轉移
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

    '注意:  以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.客戶清單_dgv = New System.Windows.Forms.DataGridView()
        Me.員工名稱_dgv = New System.Windows.Forms.DataGridView()
        Me.轉移_bt = New System.Windows.Forms.Button()
        Me.批改_ch = New System.Windows.Forms.CheckBox()
        Me.批量修改存檔_bt = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.新員工_tb = New System.Windows.Forms.TextBox()
        Me.舊員工_tb = New System.Windows.Forms.TextBox()
        Me.客戶名稱_tb = New System.Windows.Forms.TextBox()
        Me.客戶清單比較_dgv = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.新員工2_tb = New System.Windows.Forms.TextBox()
        Me.舊員工2_tb = New System.Windows.Forms.TextBox()
        Me.地主_tb = New System.Windows.Forms.TextBox()
        Me.地址地號_tb = New System.Windows.Forms.TextBox()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.摘要表清單_dgv = New System.Windows.Forms.DataGridView()
        Me.批量修改存檔2_bt = New System.Windows.Forms.Button()
        Me.員工名稱2_dgv = New System.Windows.Forms.DataGridView()
        Me.批改2_ch = New System.Windows.Forms.CheckBox()
        Me.轉移2_bt = New System.Windows.Forms.Button()
        Me.摘要表比較_dgv = New System.Windows.Forms.DataGridView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.查詢1_tb = New System.Windows.Forms.TextBox()
        Me.查詢2_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.比對關鍵字1_bt = New System.Windows.Forms.Button()
        Me.比對關鍵字2_bt = New System.Windows.Forms.Button()
        CType(Me.客戶清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.員工名稱_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.客戶清單比較_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.摘要表清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.員工名稱2_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.摘要表比較_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        '客戶清單_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.客戶清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.客戶清單_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.客戶清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.客戶清單_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.客戶清單_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.客戶清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.客戶清單_dgv.Location = New System.Drawing.Point(4, 33)
        Me.客戶清單_dgv.Name = "客戶清單_dgv"
        Me.客戶清單_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.客戶清單_dgv.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.客戶清單_dgv.RowTemplate.Height = 24
        Me.客戶清單_dgv.Size = New System.Drawing.Size(534, 570)
        Me.客戶清單_dgv.TabIndex = 1882
        '
        '員工名稱_dgv
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.員工名稱_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.員工名稱_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.員工名稱_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.員工名稱_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.員工名稱_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.員工名稱_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.員工名稱_dgv.DefaultCellStyle = DataGridViewCellStyle6
        Me.員工名稱_dgv.Location = New System.Drawing.Point(540, 33)
        Me.員工名稱_dgv.Name = "員工名稱_dgv"
        Me.員工名稱_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.員工名稱_dgv.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.員工名稱_dgv.RowTemplate.Height = 24
        Me.員工名稱_dgv.Size = New System.Drawing.Size(97, 458)
        Me.員工名稱_dgv.TabIndex = 1883
        '
        '轉移_bt
        '
        Me.轉移_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.轉移_bt.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.轉移_bt.ForeColor = System.Drawing.Color.Green
        Me.轉移_bt.Location = New System.Drawing.Point(539, 491)
        Me.轉移_bt.Name = "轉移_bt"
        Me.轉移_bt.Size = New System.Drawing.Size(97, 62)
        Me.轉移_bt.TabIndex = 1884
        Me.轉移_bt.Text = "轉移"
        Me.轉移_bt.UseVisualStyleBackColor = True
        '
        '批改_ch
        '
        Me.批改_ch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.批改_ch.AutoSize = True
        Me.批改_ch.Location = New System.Drawing.Point(544, 554)
        Me.批改_ch.Name = "批改_ch"
        Me.批改_ch.Size = New System.Drawing.Size(74, 20)
        Me.批改_ch.TabIndex = 1886
        Me.批改_ch.Text = "批量修改"
        Me.批改_ch.UseVisualStyleBackColor = True
        '
        '批量修改存檔_bt
        '
        Me.批量修改存檔_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.批量修改存檔_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.批量修改存檔_bt.ForeColor = System.Drawing.Color.Blue
        Me.批量修改存檔_bt.Location = New System.Drawing.Point(540, 573)
        Me.批量修改存檔_bt.Name = "批量修改存檔_bt"
        Me.批量修改存檔_bt.Size = New System.Drawing.Size(96, 30)
        Me.批量修改存檔_bt.TabIndex = 1887
        Me.批量修改存檔_bt.Text = "批量修改存檔"
        Me.批量修改存檔_bt.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.流水號_tb)
        Me.Panel1.Controls.Add(Me.新員工_tb)
        Me.Panel1.Controls.Add(Me.舊員工_tb)
        Me.Panel1.Controls.Add(Me.客戶名稱_tb)
        Me.Panel1.Location = New System.Drawing.Point(98, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(74, 118)
        Me.Panel1.TabIndex = 1885
        Me.Panel1.Visible = False
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(4, 3)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.Size = New System.Drawing.Size(66, 23)
        Me.流水號_tb.TabIndex = 3
        '
        '新員工_tb
        '
        Me.新員工_tb.Location = New System.Drawing.Point(4, 90)
        Me.新員工_tb.Name = "新員工_tb"
        Me.新員工_tb.Size = New System.Drawing.Size(66, 23)
        Me.新員工_tb.TabIndex = 2
        '
        '舊員工_tb
        '
        Me.舊員工_tb.Location = New System.Drawing.Point(4, 61)
        Me.舊員工_tb.Name = "舊員工_tb"
        Me.舊員工_tb.Size = New System.Drawing.Size(66, 23)
        Me.舊員工_tb.TabIndex = 1
        '
        '客戶名稱_tb
        '
        Me.客戶名稱_tb.Location = New System.Drawing.Point(4, 32)
        Me.客戶名稱_tb.Name = "客戶名稱_tb"
        Me.客戶名稱_tb.Size = New System.Drawing.Size(66, 23)
        Me.客戶名稱_tb.TabIndex = 0
        '
        '客戶清單比較_dgv
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.客戶清單比較_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.客戶清單比較_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.客戶清單比較_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.客戶清單比較_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.客戶清單比較_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.客戶清單比較_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.客戶清單比較_dgv.Location = New System.Drawing.Point(4, 33)
        Me.客戶清單比較_dgv.Name = "客戶清單比較_dgv"
        Me.客戶清單比較_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.客戶清單比較_dgv.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.客戶清單比較_dgv.RowTemplate.Height = 24
        Me.客戶清單比較_dgv.Size = New System.Drawing.Size(534, 570)
        Me.客戶清單比較_dgv.TabIndex = 1888
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.新員工2_tb)
        Me.Panel2.Controls.Add(Me.舊員工2_tb)
        Me.Panel2.Controls.Add(Me.地主_tb)
        Me.Panel2.Controls.Add(Me.地址地號_tb)
        Me.Panel2.Controls.Add(Me.單據編號_tb)
        Me.Panel2.Location = New System.Drawing.Point(66, 83)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(73, 147)
        Me.Panel2.TabIndex = 1885
        Me.Panel2.Visible = False
        '
        '新員工2_tb
        '
        Me.新員工2_tb.Location = New System.Drawing.Point(3, 119)
        Me.新員工2_tb.Name = "新員工2_tb"
        Me.新員工2_tb.Size = New System.Drawing.Size(66, 23)
        Me.新員工2_tb.TabIndex = 4
        '
        '舊員工2_tb
        '
        Me.舊員工2_tb.Location = New System.Drawing.Point(3, 90)
        Me.舊員工2_tb.Name = "舊員工2_tb"
        Me.舊員工2_tb.Size = New System.Drawing.Size(66, 23)
        Me.舊員工2_tb.TabIndex = 3
        '
        '地主_tb
        '
        Me.地主_tb.Location = New System.Drawing.Point(3, 61)
        Me.地主_tb.Name = "地主_tb"
        Me.地主_tb.Size = New System.Drawing.Size(66, 23)
        Me.地主_tb.TabIndex = 2
        '
        '地址地號_tb
        '
        Me.地址地號_tb.Location = New System.Drawing.Point(3, 32)
        Me.地址地號_tb.Name = "地址地號_tb"
        Me.地址地號_tb.Size = New System.Drawing.Size(66, 23)
        Me.地址地號_tb.TabIndex = 1
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Location = New System.Drawing.Point(3, 3)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(66, 23)
        Me.單據編號_tb.TabIndex = 0
        '
        '摘要表清單_dgv
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.摘要表清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.摘要表清單_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.摘要表清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.摘要表清單_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.摘要表清單_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.摘要表清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.摘要表清單_dgv.Location = New System.Drawing.Point(5, 33)
        Me.摘要表清單_dgv.Name = "摘要表清單_dgv"
        Me.摘要表清單_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.摘要表清單_dgv.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.摘要表清單_dgv.RowTemplate.Height = 24
        Me.摘要表清單_dgv.Size = New System.Drawing.Size(498, 570)
        Me.摘要表清單_dgv.TabIndex = 1882
        '
        '批量修改存檔2_bt
        '
        Me.批量修改存檔2_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.批量修改存檔2_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.批量修改存檔2_bt.ForeColor = System.Drawing.Color.Blue
        Me.批量修改存檔2_bt.Location = New System.Drawing.Point(506, 573)
        Me.批量修改存檔2_bt.Name = "批量修改存檔2_bt"
        Me.批量修改存檔2_bt.Size = New System.Drawing.Size(93, 30)
        Me.批量修改存檔2_bt.TabIndex = 1887
        Me.批量修改存檔2_bt.Text = "批量修改存檔"
        Me.批量修改存檔2_bt.UseVisualStyleBackColor = True
        '
        '員工名稱2_dgv
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.員工名稱2_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.員工名稱2_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.員工名稱2_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.員工名稱2_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.員工名稱2_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.員工名稱2_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.員工名稱2_dgv.DefaultCellStyle = DataGridViewCellStyle16
        Me.員工名稱2_dgv.Location = New System.Drawing.Point(505, 33)
        Me.員工名稱2_dgv.Name = "員工名稱2_dgv"
        Me.員工名稱2_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.員工名稱2_dgv.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.員工名稱2_dgv.RowTemplate.Height = 24
        Me.員工名稱2_dgv.Size = New System.Drawing.Size(97, 458)
        Me.員工名稱2_dgv.TabIndex = 1883
        '
        '批改2_ch
        '
        Me.批改2_ch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.批改2_ch.AutoSize = True
        Me.批改2_ch.Location = New System.Drawing.Point(517, 552)
        Me.批改2_ch.Name = "批改2_ch"
        Me.批改2_ch.Size = New System.Drawing.Size(74, 20)
        Me.批改2_ch.TabIndex = 1886
        Me.批改2_ch.Text = "批量修改"
        Me.批改2_ch.UseVisualStyleBackColor = True
        '
        '轉移2_bt
        '
        Me.轉移2_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.轉移2_bt.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.轉移2_bt.ForeColor = System.Drawing.Color.Green
        Me.轉移2_bt.Location = New System.Drawing.Point(506, 491)
        Me.轉移2_bt.Name = "轉移2_bt"
        Me.轉移2_bt.Size = New System.Drawing.Size(94, 62)
        Me.轉移2_bt.TabIndex = 1884
        Me.轉移2_bt.Text = "轉移"
        Me.轉移2_bt.UseVisualStyleBackColor = True
        '
        '摘要表比較_dgv
        '
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.摘要表比較_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.摘要表比較_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.摘要表比較_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.摘要表比較_dgv.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.摘要表比較_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.摘要表比較_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.摘要表比較_dgv.Location = New System.Drawing.Point(5, 33)
        Me.摘要表比較_dgv.Name = "摘要表比較_dgv"
        Me.摘要表比較_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.摘要表比較_dgv.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.摘要表比較_dgv.RowTemplate.Height = 24
        Me.摘要表比較_dgv.Size = New System.Drawing.Size(498, 570)
        Me.摘要表比較_dgv.TabIndex = 1888
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.比對關鍵字1_bt)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.查詢1_tb)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.批量修改存檔_bt)
        Me.SplitContainer1.Panel1.Controls.Add(Me.員工名稱_dgv)
        Me.SplitContainer1.Panel1.Controls.Add(Me.批改_ch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.轉移_bt)
        Me.SplitContainer1.Panel1.Controls.Add(Me.客戶清單_dgv)
        Me.SplitContainer1.Panel1.Controls.Add(Me.客戶清單比較_dgv)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.比對關鍵字2_bt)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.查詢2_tb)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.批量修改存檔2_bt)
        Me.SplitContainer1.Panel2.Controls.Add(Me.員工名稱2_dgv)
        Me.SplitContainer1.Panel2.Controls.Add(Me.批改2_ch)
        Me.SplitContainer1.Panel2.Controls.Add(Me.轉移2_bt)
        Me.SplitContainer1.Panel2.Controls.Add(Me.摘要表清單_dgv)
        Me.SplitContainer1.Panel2.Controls.Add(Me.摘要表比較_dgv)
        Me.SplitContainer1.Size = New System.Drawing.Size(1248, 607)
        Me.SplitContainer1.SplitterDistance = 639
        Me.SplitContainer1.TabIndex = 1890
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 16)
        Me.Label1.TabIndex = 1889
        Me.Label1.Text = "客戶資料表轉移"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 16)
        Me.Label2.TabIndex = 1890
        Me.Label2.Text = "案件摘要表轉移"
        '
        '查詢1_tb
        '
        Me.查詢1_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.查詢1_tb.Location = New System.Drawing.Point(223, 6)
        Me.查詢1_tb.Name = "查詢1_tb"
        Me.查詢1_tb.Size = New System.Drawing.Size(381, 23)
        Me.查詢1_tb.TabIndex = 1890
        '
        '查詢2_tb
        '
        Me.查詢2_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.查詢2_tb.Location = New System.Drawing.Point(160, 6)
        Me.查詢2_tb.Name = "查詢2_tb"
        Me.查詢2_tb.Size = New System.Drawing.Size(410, 23)
        Me.查詢2_tb.TabIndex = 1891
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(190, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 16)
        Me.Label3.TabIndex = 1891
        Me.Label3.Text = "查詢"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(127, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 16)
        Me.Label4.TabIndex = 1892
        Me.Label4.Text = "查詢"
        '
        '比對關鍵字1_bt
        '
        Me.比對關鍵字1_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.比對關鍵字1_bt.BackgroundImage = My.Resources.Resources.Search
        Me.比對關鍵字1_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.比對關鍵字1_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.比對關鍵字1_bt.ForeColor = System.Drawing.Color.Blue
        Me.比對關鍵字1_bt.Location = New System.Drawing.Point(606, 2)
        Me.比對關鍵字1_bt.Name = "比對關鍵字1_bt"
        Me.比對關鍵字1_bt.Size = New System.Drawing.Size(30, 30)
        Me.比對關鍵字1_bt.TabIndex = 1892
        Me.比對關鍵字1_bt.UseVisualStyleBackColor = True
        '
        '比對關鍵字2_bt
        '
        Me.比對關鍵字2_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.比對關鍵字2_bt.BackgroundImage = My.Resources.Resources.Search
        Me.比對關鍵字2_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.比對關鍵字2_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.比對關鍵字2_bt.ForeColor = System.Drawing.Color.Blue
        Me.比對關鍵字2_bt.Location = New System.Drawing.Point(571, 2)
        Me.比對關鍵字2_bt.Name = "比對關鍵字2_bt"
        Me.比對關鍵字2_bt.Size = New System.Drawing.Size(30, 30)
        Me.比對關鍵字2_bt.TabIndex = 1893
        Me.比對關鍵字2_bt.UseVisualStyleBackColor = True
        '
        '客戶資料轉移
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1248, 607)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "客戶資料轉移"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "客戶資料轉移"
        CType(Me.客戶清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.員工名稱_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.客戶清單比較_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.摘要表清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.員工名稱2_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.摘要表比較_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents 客戶清單_dgv As DataGridView
    Friend WithEvents 員工名稱_dgv As DataGridView
    Friend WithEvents 轉移_bt As Button
    Friend WithEvents 批改_ch As CheckBox
    Friend WithEvents 批量修改存檔_bt As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents 地主_tb As TextBox
    Friend WithEvents 地址地號_tb As TextBox
    Friend WithEvents 單據編號_tb As TextBox
    Friend WithEvents 摘要表清單_dgv As DataGridView
    Friend WithEvents 批量修改存檔2_bt As Button
    Friend WithEvents 員工名稱2_dgv As DataGridView
    Friend WithEvents 批改2_ch As CheckBox
    Friend WithEvents 轉移2_bt As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents 流水號_tb As TextBox
    Friend WithEvents 新員工_tb As TextBox
    Friend WithEvents 舊員工_tb As TextBox
    Friend WithEvents 客戶名稱_tb As TextBox
    Friend WithEvents 新員工2_tb As TextBox
    Friend WithEvents 舊員工2_tb As TextBox
    Friend WithEvents 客戶清單比較_dgv As DataGridView
    Friend WithEvents 摘要表比較_dgv As DataGridView
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents 查詢1_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents 查詢2_tb As TextBox
    Friend WithEvents 比對關鍵字1_bt As Button
    Friend WithEvents 比對關鍵字2_bt As Button
End Class
