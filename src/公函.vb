Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DotNetBarcode.Constants
Imports Microsoft.Office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 公函
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form cleanup run even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects must
            ' not be touched. components stays Nothing if no component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                ' components is the container passed to the ToolTip1 constructor in
                ' InitializeComponent, so disposing it disposes ToolTip1 too.
                components.Dispose()
            End If
        Finally
            ' The base Form Dispose also disposes the controls in Controls, including the nested
            ' panels and their buttons.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.已儲存的公函_rb = New System.Windows.Forms.RadioButton()
        Me.審核中的公函_rb = New System.Windows.Forms.RadioButton()
        Me.已過審_rb = New System.Windows.Forms.RadioButton()
        Me.已作廢的公函_rb = New System.Windows.Forms.RadioButton()
        Me.查詢_tb = New System.Windows.Forms.Button()
        Me.控制表_dgv = New System.Windows.Forms.DataGridView()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.單號_tb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.選擇日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.標題_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.受文者_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.速別_tb = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.密等_tb = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.附件_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.主旨_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.字體大小調整_lb = New System.Windows.Forms.Label()
        Me.字體_NUD = New System.Windows.Forms.NumericUpDown()
        Me.說明_rtb = New System.Windows.Forms.RichTextBox()
        Me.說明_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.正本_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.副本_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.承辦人_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.手機_tb = New System.Windows.Forms.TextBox()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.儲存_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.作廢_bt = New System.Windows.Forms.Button()
        Me.列印_bt = New System.Windows.Forms.Button()
        Me.送審確認_bt = New System.Windows.Forms.Button()
        Me.公函申請_pl = New System.Windows.Forms.Panel()
        Me.審核通過_bt = New System.Windows.Forms.Button()
        Me.公函退件_bt = New System.Windows.Forms.Button()
        Me.公函審核_pl = New System.Windows.Forms.Panel()
        Me.作廢2_bt = New System.Windows.Forms.Button()
        Me.公函核准_pl = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.公司名稱 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.地址 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.電話 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.傳真 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.簡稱 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.縮放_tb = New System.Windows.Forms.Button()
        Me.複製_bt = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.QRCode2_pb = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QRCode2_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.公函申請_pl.SuspendLayout()
        Me.公函審核_pl.SuspendLayout()
        Me.公函核准_pl.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        '已儲存的公函_rb
        '
        Me.已儲存的公函_rb.AutoSize = True
        Me.已儲存的公函_rb.Location = New System.Drawing.Point(12, 12)
        Me.已儲存的公函_rb.Name = "已儲存的公函_rb"
        Me.已儲存的公函_rb.Size = New System.Drawing.Size(110, 24)
        Me.已儲存的公函_rb.TabIndex = 1
        Me.已儲存的公函_rb.Text = "已儲存的公函"
        Me.已儲存的公函_rb.UseVisualStyleBackColor = True
        '
        '審核中的公函_rb
        '
        Me.審核中的公函_rb.AutoSize = True
        Me.審核中的公函_rb.Location = New System.Drawing.Point(130, 12)
        Me.審核中的公函_rb.Name = "審核中的公函_rb"
        Me.審核中的公函_rb.Size = New System.Drawing.Size(110, 24)
        Me.審核中的公函_rb.TabIndex = 2
        Me.審核中的公函_rb.Text = "審核中的公函"
        Me.審核中的公函_rb.UseVisualStyleBackColor = True
        '
        '已過審_rb
        '
        Me.已過審_rb.AutoSize = True
        Me.已過審_rb.Location = New System.Drawing.Point(12, 40)
        Me.已過審_rb.Name = "已過審_rb"
        Me.已過審_rb.Size = New System.Drawing.Size(110, 24)
        Me.已過審_rb.TabIndex = 3
        Me.已過審_rb.Text = "已過審"
        Me.已過審_rb.UseVisualStyleBackColor = True
        '
        '已作廢的公函_rb
        '
        Me.已作廢的公函_rb.AutoSize = True
        Me.已作廢的公函_rb.Location = New System.Drawing.Point(130, 40)
        Me.已作廢的公函_rb.Name = "已作廢的公函_rb"
        Me.已作廢的公函_rb.Size = New System.Drawing.Size(110, 24)
        Me.已作廢的公函_rb.TabIndex = 4
        Me.已作廢的公函_rb.Text = "已作廢的公函"
        Me.已作廢的公函_rb.UseVisualStyleBackColor = True
        '
        '查詢_tb
        '
        Me.查詢_tb.Location = New System.Drawing.Point(250, 24)
        Me.查詢_tb.Name = "查詢_tb"
        Me.查詢_tb.Size = New System.Drawing.Size(80, 36)
        Me.查詢_tb.TabIndex = 5
        Me.查詢_tb.Text = "查詢"
        Me.查詢_tb.UseVisualStyleBackColor = True
        '
        '控制表_dgv
        '
        Me.控制表_dgv.AllowUserToAddRows = False
        Me.控制表_dgv.AllowUserToDeleteRows = False
        Me.控制表_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.控制表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.控制表_dgv.Location = New System.Drawing.Point(12, 72)
        Me.控制表_dgv.Name = "控制表_dgv"
        Me.控制表_dgv.ReadOnly = True
        Me.控制表_dgv.RowHeadersWidth = 5
        Me.控制表_dgv.RowTemplate.Height = 24
        Me.控制表_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.控制表_dgv.Size = New System.Drawing.Size(330, 612)
        Me.控制表_dgv.TabIndex = 6
        '
        'Label0
        '
        Me.Label0.Location = New System.Drawing.Point(360, 12)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(110, 23)
        Me.Label0.TabIndex = 7
        Me.Label0.Text = "單號"
        '
        '單號_tb
        '
        Me.單號_tb.ReadOnly = True
        Me.單號_tb.Location = New System.Drawing.Point(475, 12)
        Me.單號_tb.Name = "單號_tb"
        Me.單號_tb.Size = New System.Drawing.Size(200, 23)
        Me.單號_tb.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(360, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 23)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "發文日期"
        '
        '選擇日期_dtp
        '
        Me.選擇日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.選擇日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.選擇日期_dtp.Location = New System.Drawing.Point(475, 44)
        Me.選擇日期_dtp.Name = "選擇日期_dtp"
        Me.選擇日期_dtp.Size = New System.Drawing.Size(200, 23)
        Me.選擇日期_dtp.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(360, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "標題"
        '
        '標題_tb
        '
        Me.標題_tb.Location = New System.Drawing.Point(475, 76)
        Me.標題_tb.Name = "標題_tb"
        Me.標題_tb.Size = New System.Drawing.Size(470, 23)
        Me.標題_tb.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(360, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 23)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "受文者"
        '
        '受文者_tb
        '
        Me.受文者_tb.Location = New System.Drawing.Point(475, 108)
        Me.受文者_tb.Name = "受文者_tb"
        Me.受文者_tb.Size = New System.Drawing.Size(470, 23)
        Me.受文者_tb.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(360, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 23)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "速別"
        '
        '速別_tb
        '
        Me.速別_tb.FormattingEnabled = True
        Me.速別_tb.Items.AddRange(New Object() {"普通件", "速件", "最速件"})
        Me.速別_tb.Location = New System.Drawing.Point(475, 140)
        Me.速別_tb.Name = "速別_tb"
        Me.速別_tb.Size = New System.Drawing.Size(200, 23)
        Me.速別_tb.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(360, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 23)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "密等及解密條件"
        '
        '密等_tb
        '
        Me.密等_tb.FormattingEnabled = True
        Me.密等_tb.Items.AddRange(New Object() {"普通", "密", "機密", "極機密", "絕對機密"})
        Me.密等_tb.Location = New System.Drawing.Point(475, 172)
        Me.密等_tb.Name = "密等_tb"
        Me.密等_tb.Size = New System.Drawing.Size(200, 23)
        Me.密等_tb.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(360, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 23)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "附件"
        '
        '附件_tb
        '
        Me.附件_tb.Location = New System.Drawing.Point(475, 204)
        Me.附件_tb.Name = "附件_tb"
        Me.附件_tb.Size = New System.Drawing.Size(470, 23)
        Me.附件_tb.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(360, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 23)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "主旨"
        '
        '主旨_tb
        '
        Me.主旨_tb.Location = New System.Drawing.Point(475, 236)
        Me.主旨_tb.Name = "主旨_tb"
        Me.主旨_tb.Size = New System.Drawing.Size(470, 23)
        Me.主旨_tb.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(360, 268)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 23)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "說明"
        '
        '字體大小調整_lb
        '
        Me.字體大小調整_lb.Location = New System.Drawing.Point(360, 300)
        Me.字體大小調整_lb.Name = "字體大小調整_lb"
        Me.字體大小調整_lb.Size = New System.Drawing.Size(110, 23)
        Me.字體大小調整_lb.TabIndex = 24
        Me.字體大小調整_lb.Text = "字體大小"
        '
        '字體_NUD
        '
        Me.字體_NUD.Location = New System.Drawing.Point(360, 326)
        Me.字體_NUD.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.字體_NUD.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.字體_NUD.Name = "字體_NUD"
        Me.字體_NUD.Size = New System.Drawing.Size(60, 23)
        Me.字體_NUD.TabIndex = 25
        Me.字體_NUD.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        '說明_rtb
        '
        Me.說明_rtb.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.說明_rtb.Location = New System.Drawing.Point(475, 268)
        Me.說明_rtb.Name = "說明_rtb"
        Me.說明_rtb.Size = New System.Drawing.Size(470, 170)
        Me.說明_rtb.TabIndex = 26
        Me.說明_rtb.Text = ""
        '
        '說明_tb
        '
        Me.說明_tb.Visible = False
        Me.說明_tb.Location = New System.Drawing.Point(475, 268)
        Me.說明_tb.Name = "說明_tb"
        Me.說明_tb.Size = New System.Drawing.Size(470, 23)
        Me.說明_tb.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(360, 446)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 23)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "正本"
        '
        '正本_tb
        '
        Me.正本_tb.Location = New System.Drawing.Point(475, 446)
        Me.正本_tb.Name = "正本_tb"
        Me.正本_tb.Size = New System.Drawing.Size(470, 23)
        Me.正本_tb.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(360, 478)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 23)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "副本"
        '
        '副本_tb
        '
        Me.副本_tb.Location = New System.Drawing.Point(475, 478)
        Me.副本_tb.Name = "副本_tb"
        Me.副本_tb.Size = New System.Drawing.Size(470, 23)
        Me.副本_tb.TabIndex = 31
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(360, 510)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 23)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "承辦人"
        '
        '承辦人_tb
        '
        Me.承辦人_tb.Location = New System.Drawing.Point(475, 510)
        Me.承辦人_tb.Name = "承辦人_tb"
        Me.承辦人_tb.Size = New System.Drawing.Size(200, 23)
        Me.承辦人_tb.TabIndex = 33
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(360, 542)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 23)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "手機"
        '
        '手機_tb
        '
        Me.手機_tb.Location = New System.Drawing.Point(475, 542)
        Me.手機_tb.Name = "手機_tb"
        Me.手機_tb.Size = New System.Drawing.Size(200, 23)
        Me.手機_tb.TabIndex = 35
        '
        '新增_bt
        '
        Me.新增_bt.Location = New System.Drawing.Point(360, 582)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(80, 36)
        Me.新增_bt.TabIndex = 36
        Me.新增_bt.Text = "新增"
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '儲存_bt
        '
        Me.儲存_bt.Location = New System.Drawing.Point(450, 582)
        Me.儲存_bt.Name = "儲存_bt"
        Me.儲存_bt.Size = New System.Drawing.Size(80, 36)
        Me.儲存_bt.TabIndex = 37
        Me.儲存_bt.Text = "儲存"
        Me.儲存_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.Location = New System.Drawing.Point(540, 582)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(80, 36)
        Me.刪除_bt.TabIndex = 38
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '作廢_bt
        '
        Me.作廢_bt.Location = New System.Drawing.Point(630, 582)
        Me.作廢_bt.Name = "作廢_bt"
        Me.作廢_bt.Size = New System.Drawing.Size(80, 36)
        Me.作廢_bt.TabIndex = 39
        Me.作廢_bt.Text = "作廢"
        Me.作廢_bt.UseVisualStyleBackColor = True
        '
        '列印_bt
        '
        Me.列印_bt.Location = New System.Drawing.Point(720, 582)
        Me.列印_bt.Name = "列印_bt"
        Me.列印_bt.Size = New System.Drawing.Size(80, 36)
        Me.列印_bt.TabIndex = 40
        Me.列印_bt.Text = "列印"
        Me.列印_bt.UseVisualStyleBackColor = True
        '
        '送審確認_bt
        '
        Me.送審確認_bt.Location = New System.Drawing.Point(0, 4)
        Me.送審確認_bt.Name = "送審確認_bt"
        Me.送審確認_bt.Size = New System.Drawing.Size(100, 36)
        Me.送審確認_bt.TabIndex = 41
        Me.送審確認_bt.Text = "送審確認"
        Me.送審確認_bt.UseVisualStyleBackColor = True
        '
        '公函申請_pl
        '
        Me.公函申請_pl.Controls.Add(Me.送審確認_bt)
        Me.公函申請_pl.Location = New System.Drawing.Point(360, 626)
        Me.公函申請_pl.Name = "公函申請_pl"
        Me.公函申請_pl.Size = New System.Drawing.Size(400, 44)
        Me.公函申請_pl.TabIndex = 42
        '
        '審核通過_bt
        '
        Me.審核通過_bt.Location = New System.Drawing.Point(0, 4)
        Me.審核通過_bt.Name = "審核通過_bt"
        Me.審核通過_bt.Size = New System.Drawing.Size(100, 36)
        Me.審核通過_bt.TabIndex = 43
        Me.審核通過_bt.Text = "審核通過"
        Me.審核通過_bt.UseVisualStyleBackColor = True
        '
        '公函退件_bt
        '
        Me.公函退件_bt.Location = New System.Drawing.Point(110, 4)
        Me.公函退件_bt.Name = "公函退件_bt"
        Me.公函退件_bt.Size = New System.Drawing.Size(100, 36)
        Me.公函退件_bt.TabIndex = 44
        Me.公函退件_bt.Text = "公函退件"
        Me.公函退件_bt.UseVisualStyleBackColor = True
        '
        '公函審核_pl
        '
        Me.公函審核_pl.Controls.Add(Me.審核通過_bt)
        Me.公函審核_pl.Controls.Add(Me.公函退件_bt)
        Me.公函審核_pl.Location = New System.Drawing.Point(360, 626)
        Me.公函審核_pl.Name = "公函審核_pl"
        Me.公函審核_pl.Size = New System.Drawing.Size(400, 44)
        Me.公函審核_pl.TabIndex = 45
        '
        '作廢2_bt
        '
        Me.作廢2_bt.Location = New System.Drawing.Point(0, 4)
        Me.作廢2_bt.Name = "作廢2_bt"
        Me.作廢2_bt.Size = New System.Drawing.Size(100, 36)
        Me.作廢2_bt.TabIndex = 46
        Me.作廢2_bt.Text = "作廢"
        Me.作廢2_bt.UseVisualStyleBackColor = True
        '
        '公函核准_pl
        '
        Me.公函核准_pl.Controls.Add(Me.作廢2_bt)
        Me.公函核准_pl.Location = New System.Drawing.Point(360, 626)
        Me.公函核准_pl.Name = "公函核准_pl"
        Me.公函核准_pl.Size = New System.Drawing.Size(400, 44)
        Me.公函核准_pl.TabIndex = 47
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(5, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(190, 23)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "公司名稱"
        '
        '公司名稱
        '
        Me.公司名稱.Location = New System.Drawing.Point(5, 28)
        Me.公司名稱.Name = "公司名稱"
        Me.公司名稱.Size = New System.Drawing.Size(190, 23)
        Me.公司名稱.TabIndex = 49
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(5, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(190, 23)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "地址"
        '
        '地址
        '
        Me.地址.Location = New System.Drawing.Point(5, 83)
        Me.地址.Name = "地址"
        Me.地址.Size = New System.Drawing.Size(190, 23)
        Me.地址.TabIndex = 51
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(5, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(190, 23)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "電話"
        '
        '電話
        '
        Me.電話.Location = New System.Drawing.Point(5, 138)
        Me.電話.Name = "電話"
        Me.電話.Size = New System.Drawing.Size(190, 23)
        Me.電話.TabIndex = 53
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(5, 170)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(190, 23)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "傳真"
        '
        '傳真
        '
        Me.傳真.Location = New System.Drawing.Point(5, 193)
        Me.傳真.Name = "傳真"
        Me.傳真.Size = New System.Drawing.Size(190, 23)
        Me.傳真.TabIndex = 55
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(5, 225)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(190, 23)
        Me.Label29.TabIndex = 56
        Me.Label29.Text = "簡稱"
        '
        '簡稱
        '
        Me.簡稱.Location = New System.Drawing.Point(5, 248)
        Me.簡稱.Name = "簡稱"
        Me.簡稱.Size = New System.Drawing.Size(190, 23)
        Me.簡稱.TabIndex = 57
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.公司名稱)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.地址)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.電話)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.傳真)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.簡稱)
        Me.Panel1.Location = New System.Drawing.Point(965, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 285)
        Me.Panel1.TabIndex = 58
        '
        '縮放_tb
        '
        Me.縮放_tb.Visible = False
        Me.縮放_tb.Location = New System.Drawing.Point(965, 310)
        Me.縮放_tb.Name = "縮放_tb"
        Me.縮放_tb.Size = New System.Drawing.Size(80, 36)
        Me.縮放_tb.TabIndex = 59
        Me.縮放_tb.Text = "縮放"
        Me.縮放_tb.UseVisualStyleBackColor = True
        '
        '複製_bt
        '
        Me.複製_bt.Visible = False
        Me.複製_bt.Location = New System.Drawing.Point(1055, 310)
        Me.複製_bt.Name = "複製_bt"
        Me.複製_bt.Size = New System.Drawing.Size(80, 36)
        Me.複製_bt.TabIndex = 60
        Me.複製_bt.Text = "複製"
        Me.複製_bt.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Visible = False
        Me.Button1.Location = New System.Drawing.Point(965, 352)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 36)
        Me.Button1.TabIndex = 61
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'QRCode2_pb
        '
        Me.QRCode2_pb.Location = New System.Drawing.Point(965, 400)
        Me.QRCode2_pb.Name = "QRCode2_pb"
        Me.QRCode2_pb.Size = New System.Drawing.Size(100, 100)
        Me.QRCode2_pb.TabIndex = 62
        Me.QRCode2_pb.TabStop = False
        Me.QRCode2_pb.Visible = False
        '
        '公函
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1180, 700)
        Me.Controls.Add(Me.QRCode2_pb)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.複製_bt)
        Me.Controls.Add(Me.縮放_tb)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.公函核准_pl)
        Me.Controls.Add(Me.公函審核_pl)
        Me.Controls.Add(Me.公函申請_pl)
        Me.Controls.Add(Me.列印_bt)
        Me.Controls.Add(Me.作廢_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.儲存_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.手機_tb)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.承辦人_tb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.副本_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.正本_tb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.說明_tb)
        Me.Controls.Add(Me.說明_rtb)
        Me.Controls.Add(Me.字體_NUD)
        Me.Controls.Add(Me.字體大小調整_lb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.主旨_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.附件_tb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.密等_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.速別_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.受文者_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.標題_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.選擇日期_dtp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.單號_tb)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.控制表_dgv)
        Me.Controls.Add(Me.查詢_tb)
        Me.Controls.Add(Me.已作廢的公函_rb)
        Me.Controls.Add(Me.已過審_rb)
        Me.Controls.Add(Me.審核中的公函_rb)
        Me.Controls.Add(Me.已儲存的公函_rb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Name = "公函"
        Me.Text = "公函"
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QRCode2_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.公函申請_pl.ResumeLayout(False)
        Me.公函審核_pl.ResumeLayout(False)
        Me.公函核准_pl.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' The grid is read-only, selects whole rows and blocks adding or deleting rows, so users
    ''' cannot edit records through it.
    ''' </summary>
    Friend WithEvents 控制表_dgv As DataGridView
    Friend WithEvents 列印_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 儲存_bt As Button
    ''' <summary>
    ''' All four radio buttons sit directly on the form, so they form one group where checking one
    ''' clears the others. None of them starts checked.
    ''' </summary>
    Friend WithEvents 已儲存的公函_rb As RadioButton
    Friend WithEvents 已作廢的公函_rb As RadioButton
    Friend WithEvents 選擇日期_dtp As DateTimePicker
    Friend WithEvents Label29 As Label
    Friend WithEvents Label0 As Label
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' 單號_tb is read-only, so its value can only come from code.
    ''' </summary>
    Friend WithEvents 單號_tb As TextBox
    Friend WithEvents 作廢_bt As Button
    Friend WithEvents 受文者_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents 附件_tb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents 主旨_tb As TextBox
    Friend WithEvents Label9 As Label
    ''' <summary>
    ''' 說明_tb is hidden and shares 說明_rtb's top-left corner at 475,268, inside the larger rich text
    ''' box's area.
    ''' </summary>
    Friend WithEvents 說明_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 正本_tb As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents 副本_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents 公司名稱 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents 傳真 As TextBox
    Friend WithEvents 電話 As TextBox
    Friend WithEvents 地址 As TextBox
    Friend WithEvents 簡稱 As TextBox
    Friend WithEvents 承辦人_tb As TextBox
    Friend WithEvents 手機_tb As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 字體大小調整_lb As Label
    ''' <summary>
    ''' 字體_NUD accepts 8 to 24 and starts at 12, the same point size 說明_rtb is given.
    ''' </summary>
    Friend WithEvents 字體_NUD As NumericUpDown
    Friend WithEvents 查詢_tb As Button
    Friend WithEvents 縮放_tb As Button
    ''' <summary>
    ''' Both combo boxes keep the default DropDown style, so typed text outside the listed items is
    ''' accepted.
    ''' </summary>
    Friend WithEvents 速別_tb As ComboBox
    Friend WithEvents 密等_tb As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents 標題_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 複製_bt As Button
    ''' <summary>
    ''' Button1, 複製_bt, 縮放_tb and QRCode2_pb all start with Visible set to False.
    ''' </summary>
    Friend WithEvents Button1 As Button
    Friend WithEvents QRCode2_pb As PictureBox
    ''' <summary>
    ''' Unlike ToolTip1, PrintDocument1 is created without the components container, so
    ''' components.Dispose does not reach it.
    ''' </summary>
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    Friend WithEvents 說明_rtb As RichTextBox
    Friend WithEvents 公函申請_pl As Panel
    Friend WithEvents 已過審_rb As RadioButton
    Friend WithEvents 送審確認_bt As Button
    ''' <summary>
    ''' The three _pl panels share location 360,626 and size 400x44, so they stack on each other.
    ''' 公函核准_pl was added to Controls first of the three, so it is drawn on top when several are
    ''' visible.
    ''' </summary>
    Friend WithEvents 公函核准_pl As Panel
    Friend WithEvents 公函審核_pl As Panel
    Friend WithEvents 作廢2_bt As Button
    Friend WithEvents 審核通過_bt As Button
    Friend WithEvents 公函退件_bt As Button
    Friend WithEvents 審核中的公函_rb As RadioButton
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label

    ''' <summary>
    ''' These hold COM objects from Excel Interop. The Dispose above does not release them or close
    ''' Excel.
    ''' </summary>
    Private xlApp As Excel.Application

    Private xlBook As Excel.Workbook

    Private xlSheet As Excel.Worksheet
    Private 位置1 As String
    Private N2 As Integer
    Private N3 As Integer
    ''' <summary>
    ''' ReadOnly fixes only the DataSet reference. Its tables and rows can still change.
    ''' </summary>
    Private ReadOnly ds As New DataSet
    Private ReadOnly ds1 As New DataSet
    ''' <summary>
    ''' Field initializers like these run before the constructor body, so ds, ds1 and QRCODE exist
    ''' before InitializeComponent creates the controls.
    ''' </summary>
    Private ReadOnly QRCODE As New DotNetBarcode

    ''' <summary>
    ''' WithEvents fields are Nothing until assigned. Each assignment attaches the Handles-clause
    ''' handlers, so no control is usable before InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
