Partial Class 案件摘要表
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    '注意: 以下為 Windows Form 設計工具所需的程序
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Label29 = New System.Windows.Forms.Label()
        聯絡人1_tb = New System.Windows.Forms.TextBox()
        Label28 = New System.Windows.Forms.Label()
        承租客_tb = New System.Windows.Forms.TextBox()
        Label27 = New System.Windows.Forms.Label()
        坪數_nud = New System.Windows.Forms.NumericUpDown()
        開發窗口_tb = New System.Windows.Forms.TextBox()
        Label34 = New System.Windows.Forms.Label()
        電話3_tb = New System.Windows.Forms.TextBox()
        Label32 = New System.Windows.Forms.Label()
        聯絡人3_tb = New System.Windows.Forms.TextBox()
        Label33 = New System.Windows.Forms.Label()
        電話2_tb = New System.Windows.Forms.TextBox()
        Label30 = New System.Windows.Forms.Label()
        聯絡人2_tb = New System.Windows.Forms.TextBox()
        Label31 = New System.Windows.Forms.Label()
        店長_tb = New System.Windows.Forms.TextBox()
        Label35 = New System.Windows.Forms.Label()
        租金_nud = New System.Windows.Forms.NumericUpDown()
        Label40 = New System.Windows.Forms.Label()
        Label39 = New System.Windows.Forms.Label()
        Label38 = New System.Windows.Forms.Label()
        租期結束1_dtp = New System.Windows.Forms.DateTimePicker()
        租期開始1_dtp = New System.Windows.Forms.DateTimePicker()
        Label37 = New System.Windows.Forms.Label()
        面積_tb = New System.Windows.Forms.TextBox()
        Label36 = New System.Windows.Forms.Label()
        備註1_tb = New System.Windows.Forms.TextBox()
        Label42 = New System.Windows.Forms.Label()
        押金_nud = New System.Windows.Forms.NumericUpDown()
        Label41 = New System.Windows.Forms.Label()
        附件編碼1_lb = New System.Windows.Forms.Label()
        Panel6 = New System.Windows.Forms.Panel()
        案件附件_dgv = New System.Windows.Forms.DataGridView()
        讀取資料夾路徑1_bt = New System.Windows.Forms.Button()
        刪除附件1_bt = New System.Windows.Forms.Button()
        Label45 = New System.Windows.Forms.Label()
        附件編碼_lb = New System.Windows.Forms.Label()
        讀取資料夾路徑_bt = New System.Windows.Forms.Button()
        附件_pb = New System.Windows.Forms.PictureBox()
        刪除附件_bt = New System.Windows.Forms.Button()
        Label43 = New System.Windows.Forms.Label()
        Label46 = New System.Windows.Forms.Label()
        租期結束_dtp = New System.Windows.Forms.DateTimePicker()
        租期開始_dtp = New System.Windows.Forms.DateTimePicker()
        Label21 = New System.Windows.Forms.Label()
        免租結束1_dtp = New System.Windows.Forms.DateTimePicker()
        免租開始1_dtp = New System.Windows.Forms.DateTimePicker()
        聯絡人_tb = New System.Windows.Forms.TextBox()
        Label47 = New System.Windows.Forms.Label()
        Label48 = New System.Windows.Forms.Label()
        免租_nud = New System.Windows.Forms.NumericUpDown()
        Label49 = New System.Windows.Forms.Label()
        Label50 = New System.Windows.Forms.Label()
        免租結束_dtp = New System.Windows.Forms.DateTimePicker()
        免租開始_dtp = New System.Windows.Forms.DateTimePicker()
        Label51 = New System.Windows.Forms.Label()
        太陽結束_dtp = New System.Windows.Forms.DateTimePicker()
        太陽開始_dtp = New System.Windows.Forms.DateTimePicker()
        清除5_bt = New System.Windows.Forms.Button()
        清除1_bt = New System.Windows.Forms.Button()
        清除2_bt = New System.Windows.Forms.Button()
        清除4_bt = New System.Windows.Forms.Button()
        清除3_bt = New System.Windows.Forms.Button()
        清除6_bt = New System.Windows.Forms.Button()
        清除7_bt = New System.Windows.Forms.Button()
        土地編號_tb = New System.Windows.Forms.TextBox()
        Label52 = New System.Windows.Forms.Label()
        Label53 = New System.Windows.Forms.Label()
        總坪數_tb = New System.Windows.Forms.TextBox()
        總平米_tb = New System.Windows.Forms.TextBox()
        Label54 = New System.Windows.Forms.Label()
        建坪編號_tb = New System.Windows.Forms.TextBox()
        Label55 = New System.Windows.Forms.Label()
        開啟檔案 = New System.Windows.Forms.OpenFileDialog()
        計算分流1 = New System.Windows.Forms.Timer(components)
        附件1_pb = New System.Windows.Forms.PictureBox()
        承租_dgv = New System.Windows.Forms.DataGridView()
        區塊_cb = New System.Windows.Forms.ComboBox()
        視窗2_pl = New System.Windows.Forms.Panel()
        Panel7 = New System.Windows.Forms.Panel()
        Label61 = New System.Windows.Forms.Label()
        CanceL2_bt = New System.Windows.Forms.Button()
        清單2_dgv = New System.Windows.Forms.DataGridView()
        查詢_bt = New System.Windows.Forms.Button()
        關鍵字1_tb = New System.Windows.Forms.TextBox()
        Label44 = New System.Windows.Forms.Label()
        分類2_cb = New System.Windows.Forms.ComboBox()
        客戶流水_tb = New System.Windows.Forms.TextBox()
        承租區塊編號_lb = New System.Windows.Forms.Label()
        承租編號_tb = New System.Windows.Forms.TextBox()
        Label57 = New System.Windows.Forms.Label()
        承租刪除_bt = New System.Windows.Forms.Button()
        承租新增_bt = New System.Windows.Forms.Button()
        承租狀態_cb = New System.Windows.Forms.ComboBox()
        Label58 = New System.Windows.Forms.Label()
        計算分流2 = New System.Windows.Forms.Timer(components)
        附件_dgv = New System.Windows.Forms.DataGridView()
        列印1_bt = New System.Windows.Forms.Button()
        太陽_dgv = New System.Windows.Forms.DataGridView()
        太陽新增_bt = New System.Windows.Forms.Button()
        太陽刪除_bt = New System.Windows.Forms.Button()
        綠能編號_tb = New System.Windows.Forms.TextBox()
        Label59 = New System.Windows.Forms.Label()
        免租1_nud = New System.Windows.Forms.NumericUpDown()
        Label62 = New System.Windows.Forms.Label()
        案件租期_nup = New System.Windows.Forms.NumericUpDown()
        Label60 = New System.Windows.Forms.Label()
        未稅1_ch = New System.Windows.Forms.CheckBox()
        未稅_ch = New System.Windows.Forms.CheckBox()
        PDF_lb = New System.Windows.Forms.Label()
        Panel8 = New System.Windows.Forms.Panel()
        太_承租_聯_tb = New System.Windows.Forms.TextBox()
        太_承租_聯_lb = New System.Windows.Forms.Label()
        太_出租_聯_tb = New System.Windows.Forms.TextBox()
        Label64 = New System.Windows.Forms.Label()
        饋線狀態_tb = New System.Windows.Forms.TextBox()
        Label66 = New System.Windows.Forms.Label()
        並聯起組_tb = New System.Windows.Forms.TextBox()
        Label65 = New System.Windows.Forms.Label()
        太_出租_tb = New System.Windows.Forms.TextBox()
        Label12 = New System.Windows.Forms.Label()
        鄰近地址_tb = New System.Windows.Forms.TextBox()
        Label68 = New System.Windows.Forms.Label()
        所有權人_tb = New System.Windows.Forms.TextBox()
        Label67 = New System.Windows.Forms.Label()
        起造人_tb = New System.Windows.Forms.TextBox()
        Label63 = New System.Windows.Forms.Label()
        建蔽容積率_tb = New System.Windows.Forms.TextBox()
        Label71 = New System.Windows.Forms.Label()
        使用分區_tb = New System.Windows.Forms.TextBox()
        Label70 = New System.Windows.Forms.Label()
        承租公司名_tb = New System.Windows.Forms.TextBox()
        Label69 = New System.Windows.Forms.Label()
        郵遞區號_tb = New System.Windows.Forms.TextBox()
        Label72 = New System.Windows.Forms.Label()
        土地區塊_tb = New System.Windows.Forms.TextBox()
        Label73 = New System.Windows.Forms.Label()
        Label74 = New System.Windows.Forms.Label()
        Label75 = New System.Windows.Forms.Label()
        興建保證金_nud = New System.Windows.Forms.NumericUpDown()
        興建保證月_nud = New System.Windows.Forms.NumericUpDown()
        興建保證金返還日_dtp = New System.Windows.Forms.DateTimePicker()
        保證金返還日_dtp = New System.Windows.Forms.DateTimePicker()
        Label77 = New System.Windows.Forms.Label()
        Label76 = New System.Windows.Forms.Label()
        清除8_bt = New System.Windows.Forms.Button()
        Label79 = New System.Windows.Forms.Label()
        暫定租賃期間結束_dtp = New System.Windows.Forms.DateTimePicker()
        暫定租賃期間開始_dtp = New System.Windows.Forms.DateTimePicker()
        暫定租賃期間_nud = New System.Windows.Forms.NumericUpDown()
        Label80 = New System.Windows.Forms.Label()
        Label78 = New System.Windows.Forms.Label()
        清除9_bt = New System.Windows.Forms.Button()
        Label81 = New System.Windows.Forms.Label()
        實際租賃期間結束_dtp = New System.Windows.Forms.DateTimePicker()
        實際租賃期間開始_dtp = New System.Windows.Forms.DateTimePicker()
        實際租賃期間_nud = New System.Windows.Forms.NumericUpDown()
        Label82 = New System.Windows.Forms.Label()
        Label83 = New System.Windows.Forms.Label()
        Label96 = New System.Windows.Forms.Label()
        土地租金7_nud = New System.Windows.Forms.NumericUpDown()
        Label94 = New System.Windows.Forms.Label()
        土地租金6_nud = New System.Windows.Forms.NumericUpDown()
        Label92 = New System.Windows.Forms.Label()
        土地租金5_nud = New System.Windows.Forms.NumericUpDown()
        Label90 = New System.Windows.Forms.Label()
        土地租金4_nud = New System.Windows.Forms.NumericUpDown()
        Label88 = New System.Windows.Forms.Label()
        土地租金3_nud = New System.Windows.Forms.NumericUpDown()
        Label86 = New System.Windows.Forms.Label()
        土地租金2_nud = New System.Windows.Forms.NumericUpDown()
        土地租金1_nud = New System.Windows.Forms.NumericUpDown()
        使用執照號碼_tb = New System.Windows.Forms.TextBox()
        Label101 = New System.Windows.Forms.Label()
        建照號碼_tb = New System.Windows.Forms.TextBox()
        Label100 = New System.Windows.Forms.Label()
        建號_tb = New System.Windows.Forms.TextBox()
        Label103 = New System.Windows.Forms.Label()
        門牌_tb = New System.Windows.Forms.TextBox()
        Label102 = New System.Windows.Forms.Label()
        租金明細_gb = New System.Windows.Forms.GroupBox()
        清除18_bt = New System.Windows.Forms.Button()
        租金金額1_nud = New System.Windows.Forms.NumericUpDown()
        Label105 = New System.Windows.Forms.Label()
        Label106 = New System.Windows.Forms.Label()
        租金明細1結束_dtp = New System.Windows.Forms.DateTimePicker()
        租金明細1開始_dtp = New System.Windows.Forms.DateTimePicker()
        清除22_bt = New System.Windows.Forms.Button()
        租金金額5_nud = New System.Windows.Forms.NumericUpDown()
        Label113 = New System.Windows.Forms.Label()
        Label114 = New System.Windows.Forms.Label()
        租金明細5結束_dtp = New System.Windows.Forms.DateTimePicker()
        租金明細5開始_dtp = New System.Windows.Forms.DateTimePicker()
        清除21_bt = New System.Windows.Forms.Button()
        租金金額4_nud = New System.Windows.Forms.NumericUpDown()
        Label111 = New System.Windows.Forms.Label()
        Label112 = New System.Windows.Forms.Label()
        租金明細4結束_dtp = New System.Windows.Forms.DateTimePicker()
        租金明細4開始_dtp = New System.Windows.Forms.DateTimePicker()
        清除20_bt = New System.Windows.Forms.Button()
        租金金額3_nud = New System.Windows.Forms.NumericUpDown()
        Label109 = New System.Windows.Forms.Label()
        Label110 = New System.Windows.Forms.Label()
        租金明細3結束_dtp = New System.Windows.Forms.DateTimePicker()
        租金明細3開始_dtp = New System.Windows.Forms.DateTimePicker()
        清除19_bt = New System.Windows.Forms.Button()
        租金金額2_nud = New System.Windows.Forms.NumericUpDown()
        Label107 = New System.Windows.Forms.Label()
        Label108 = New System.Windows.Forms.Label()
        租金明細2結束_dtp = New System.Windows.Forms.DateTimePicker()
        租金明細2開始_dtp = New System.Windows.Forms.DateTimePicker()
        屋面方向_tb = New System.Windows.Forms.TextBox()
        Label117 = New System.Windows.Forms.Label()
        租賃條件存檔_bt = New System.Windows.Forms.Button()
        建物存檔_bt = New System.Windows.Forms.Button()
        SplitContainer3 = New System.Windows.Forms.SplitContainer()
        SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Label104 = New System.Windows.Forms.Label()
        面積建物_tb = New System.Windows.Forms.TextBox()
        滴水高度_tb = New System.Windows.Forms.TextBox()
        Label116 = New System.Windows.Forms.Label()
        SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Label99 = New System.Windows.Forms.Label()
        面積土地_tb = New System.Windows.Forms.TextBox()
        Label115 = New System.Windows.Forms.Label()
        高度_tb = New System.Windows.Forms.TextBox()
        SplitContainer4 = New System.Windows.Forms.SplitContainer()
        簽約日_dtp = New System.Windows.Forms.DateTimePicker()
        Label97 = New System.Windows.Forms.Label()
        清除17_bt = New System.Windows.Forms.Button()
        總評2_lb = New System.Windows.Forms.Label()
        Label98 = New System.Windows.Forms.Label()
        其他約定事項_tb = New System.Windows.Forms.TextBox()
        SplitContainer7 = New System.Windows.Forms.SplitContainer()
        SplitContainer8 = New System.Windows.Forms.SplitContainer()
        總坪數1_tb = New System.Windows.Forms.TextBox()
        SplitContainer10 = New System.Windows.Forms.SplitContainer()
        SplitContainer9 = New System.Windows.Forms.SplitContainer()
        SplitContainer11 = New System.Windows.Forms.SplitContainer()
        SplitContainer12 = New System.Windows.Forms.SplitContainer()
        SplitContainer13 = New System.Windows.Forms.SplitContainer()
        SplitContainer14 = New System.Windows.Forms.SplitContainer()
        SplitContainer15 = New System.Windows.Forms.SplitContainer()
        SplitContainer16 = New System.Windows.Forms.SplitContainer()
        SplitContainer19 = New System.Windows.Forms.SplitContainer()
        SplitContainer20 = New System.Windows.Forms.SplitContainer()
        SplitContainer17 = New System.Windows.Forms.SplitContainer()
        SplitContainer18 = New System.Windows.Forms.SplitContainer()
        SplitContainer21 = New System.Windows.Forms.SplitContainer()
        SplitContainer22 = New System.Windows.Forms.SplitContainer()
        SplitContainer23 = New System.Windows.Forms.SplitContainer()
        SplitContainer24 = New System.Windows.Forms.SplitContainer()
        租賃條件7開始_dtp = New System.Windows.Forms.DateTimePicker()
        租賃條件6開始_dtp = New System.Windows.Forms.DateTimePicker()
        租賃條件5開始_dtp = New System.Windows.Forms.DateTimePicker()
        租賃條件4開始_dtp = New System.Windows.Forms.DateTimePicker()
        租賃條件3開始_dtp = New System.Windows.Forms.DateTimePicker()
        租賃條件2開始_dtp = New System.Windows.Forms.DateTimePicker()
        租賃條件1開始_dtp = New System.Windows.Forms.DateTimePicker()
        SplitContainer25 = New System.Windows.Forms.SplitContainer()
        清除16_bt = New System.Windows.Forms.Button()
        清除15_bt = New System.Windows.Forms.Button()
        清除14_bt = New System.Windows.Forms.Button()
        清除13_bt = New System.Windows.Forms.Button()
        清除12_bt = New System.Windows.Forms.Button()
        清除11_bt = New System.Windows.Forms.Button()
        清除10_bt = New System.Windows.Forms.Button()
        Label95 = New System.Windows.Forms.Label()
        租賃條件7結束_dtp = New System.Windows.Forms.DateTimePicker()
        Label93 = New System.Windows.Forms.Label()
        租賃條件6結束_dtp = New System.Windows.Forms.DateTimePicker()
        Label91 = New System.Windows.Forms.Label()
        租賃條件5結束_dtp = New System.Windows.Forms.DateTimePicker()
        Label89 = New System.Windows.Forms.Label()
        租賃條件4結束_dtp = New System.Windows.Forms.DateTimePicker()
        Label87 = New System.Windows.Forms.Label()
        租賃條件3結束_dtp = New System.Windows.Forms.DateTimePicker()
        Label85 = New System.Windows.Forms.Label()
        租賃條件2結束_dtp = New System.Windows.Forms.DateTimePicker()
        Label84 = New System.Windows.Forms.Label()
        租賃條件1結束_dtp = New System.Windows.Forms.DateTimePicker()
        TabControl1 = New System.Windows.Forms.TabControl()
        TabPage1 = New System.Windows.Forms.TabPage()
        TabPage2 = New System.Windows.Forms.TabPage()
        TabPage3 = New System.Windows.Forms.TabPage()
        TabPage4 = New System.Windows.Forms.TabPage()
        SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Label56 = New System.Windows.Forms.Label()
        Label118 = New System.Windows.Forms.Label()
        地址1_tb = New System.Windows.Forms.TextBox()
        鄰近地址1_tb = New System.Windows.Forms.TextBox()
        Panel2 = New System.Windows.Forms.Panel()
        Label119 = New System.Windows.Forms.Label()
        Label120 = New System.Windows.Forms.Label()
        地址2_tb = New System.Windows.Forms.TextBox()
        鄰近地址2_tb = New System.Windows.Forms.TextBox()
        Label121 = New System.Windows.Forms.Label()
        Label122 = New System.Windows.Forms.Label()
        地址3_tb = New System.Windows.Forms.TextBox()
        鄰近地址3_tb = New System.Windows.Forms.TextBox()
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        清單1_dgv = New System.Windows.Forms.DataGridView()
        Panel3 = New System.Windows.Forms.Panel()
        Label18 = New System.Windows.Forms.Label()
        PictureBox3 = New System.Windows.Forms.PictureBox()
        Panel5 = New System.Windows.Forms.Panel()
        查詢1_bt = New System.Windows.Forms.Button()
        關鍵字_tb = New System.Windows.Forms.TextBox()
        Label19 = New System.Windows.Forms.Label()
        分類1_cb = New System.Windows.Forms.ComboBox()
        Panel4 = New System.Windows.Forms.Panel()
        製錶_tb = New System.Windows.Forms.TextBox()
        Label22 = New System.Windows.Forms.Label()
        流水號_tb = New System.Windows.Forms.TextBox()
        Label20 = New System.Windows.Forms.Label()
        列印_bt = New System.Windows.Forms.Button()
        刪除_bt = New System.Windows.Forms.Button()
        確認新增_bt = New System.Windows.Forms.Button()
        新增_bt = New System.Windows.Forms.Button()
        地主_tb = New System.Windows.Forms.TextBox()
        Label2 = New System.Windows.Forms.Label()
        地址_tb = New System.Windows.Forms.TextBox()
        Label1 = New System.Windows.Forms.Label()
        土地刪除_bt = New System.Windows.Forms.Button()
        土地新增_bt = New System.Windows.Forms.Button()
        Label3 = New System.Windows.Forms.Label()
        用途_cb = New System.Windows.Forms.ComboBox()
        區塊_dgv = New System.Windows.Forms.DataGridView()
        區塊刪除_bt = New System.Windows.Forms.Button()
        區塊新增_bt = New System.Windows.Forms.Button()
        土地_dgv = New System.Windows.Forms.DataGridView()
        月坪租金_nud = New System.Windows.Forms.NumericUpDown()
        Label7 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        土地租金_nud = New System.Windows.Forms.NumericUpDown()
        Label5 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        土地租期_nud = New System.Windows.Forms.NumericUpDown()
        執照_dtp = New System.Windows.Forms.DateTimePicker()
        Label11 = New System.Windows.Forms.Label()
        建照_dtp = New System.Windows.Forms.DateTimePicker()
        Label10 = New System.Windows.Forms.Label()
        保證金_nud = New System.Windows.Forms.NumericUpDown()
        Label9 = New System.Windows.Forms.Label()
        保證月_nud = New System.Windows.Forms.NumericUpDown()
        Label8 = New System.Windows.Forms.Label()
        太_租金比_tb = New System.Windows.Forms.TextBox()
        Label16 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        KW數_tb = New System.Windows.Forms.TextBox()
        Label14 = New System.Windows.Forms.Label()
        太_承租_tb = New System.Windows.Forms.TextBox()
        Label13 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        承租存檔_bt = New System.Windows.Forms.Button()
        備註_tb = New System.Windows.Forms.TextBox()
        Label24 = New System.Windows.Forms.Label()
        客戶資料表_bt = New System.Windows.Forms.Button()
        Label26 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        電話1_tb = New System.Windows.Forms.TextBox()
        SuspendLayout()
        Panel3.Controls.Add(PictureBox3)
        Panel3.Controls.Add(Label18)
        Panel3.Location = New System.Drawing.Point(0, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(250, 40)
        Panel5.Controls.Add(Label19)
        Panel5.Controls.Add(分類1_cb)
        Panel5.Controls.Add(查詢1_bt)
        Panel5.Controls.Add(關鍵字_tb)
        Panel5.Location = New System.Drawing.Point(0, 40)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(250, 60)
        Panel4.Controls.Add(Label20)
        Panel4.Controls.Add(流水號_tb)
        Panel4.Controls.Add(Label22)
        Panel4.Controls.Add(製錶_tb)
        Panel4.Controls.Add(新增_bt)
        Panel4.Controls.Add(確認新增_bt)
        Panel4.Controls.Add(刪除_bt)
        Panel4.Controls.Add(列印_bt)
        Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Panel4.Location = New System.Drawing.Point(252, 0)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(1230, 40)
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Controls.Add(TabPage4)
        TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TabControl1.Location = New System.Drawing.Point(252, 42)
        TabControl1.Name = "TabControl1"
        TabControl1.Size = New System.Drawing.Size(1230, 636)
        TabPage1.Controls.Add(SplitContainer24)
        TabPage1.UseVisualStyleBackColor = True
        TabPage1.Location = New System.Drawing.Point(4, 26)
        TabPage1.Name = "TabPage1"
        TabPage1.Size = New System.Drawing.Size(1222, 606)
        TabPage1.Text = "土地資訊"
        TabPage2.Controls.Add(SplitContainer2)
        TabPage2.Controls.Add(Label55)
        TabPage2.Controls.Add(建坪編號_tb)
        TabPage2.Controls.Add(Label17)
        TabPage2.Controls.Add(區塊新增_bt)
        TabPage2.Controls.Add(建物存檔_bt)
        TabPage2.Controls.Add(區塊刪除_bt)
        TabPage2.Controls.Add(區塊_dgv)
        TabPage2.Controls.Add(SplitContainer4)
        TabPage2.Controls.Add(Label98)
        TabPage2.Controls.Add(其他約定事項_tb)
        TabPage2.Controls.Add(SplitContainer5)
        TabPage2.Controls.Add(SplitContainer6)
        TabPage2.Controls.Add(Label117)
        TabPage2.Controls.Add(屋面方向_tb)
        TabPage2.Controls.Add(Label3)
        TabPage2.Controls.Add(用途_cb)
        TabPage2.Controls.Add(SplitContainer7)
        TabPage2.Controls.Add(SplitContainer8)
        TabPage2.UseVisualStyleBackColor = True
        TabPage2.Location = New System.Drawing.Point(4, 26)
        TabPage2.Name = "TabPage2"
        TabPage2.Size = New System.Drawing.Size(1222, 606)
        TabPage2.Text = "區塊/建物資訊"
        TabPage3.Controls.Add(Panel2)
        TabPage3.Controls.Add(承租_dgv)
        TabPage3.Controls.Add(客戶資料表_bt)
        TabPage3.Controls.Add(承租存檔_bt)
        TabPage3.Controls.Add(承租區塊編號_lb)
        TabPage3.Controls.Add(Label25)
        TabPage3.Controls.Add(坪數_nud)
        TabPage3.Controls.Add(Label26)
        TabPage3.Controls.Add(Label27)
        TabPage3.Controls.Add(承租客_tb)
        TabPage3.Controls.Add(Label28)
        TabPage3.Controls.Add(聯絡人1_tb)
        TabPage3.Controls.Add(Label29)
        TabPage3.Controls.Add(電話1_tb)
        TabPage3.Controls.Add(Label31)
        TabPage3.Controls.Add(聯絡人2_tb)
        TabPage3.Controls.Add(Label30)
        TabPage3.Controls.Add(電話2_tb)
        TabPage3.Controls.Add(Label33)
        TabPage3.Controls.Add(聯絡人3_tb)
        TabPage3.Controls.Add(Label32)
        TabPage3.Controls.Add(電話3_tb)
        TabPage3.Controls.Add(Label34)
        TabPage3.Controls.Add(開發窗口_tb)
        TabPage3.Controls.Add(Label35)
        TabPage3.Controls.Add(店長_tb)
        TabPage3.Controls.Add(Label36)
        TabPage3.Controls.Add(面積_tb)
        TabPage3.Controls.Add(Label37)
        TabPage3.Controls.Add(租期開始1_dtp)
        TabPage3.Controls.Add(Label38)
        TabPage3.Controls.Add(租期結束1_dtp)
        TabPage3.Controls.Add(Label39)
        TabPage3.Controls.Add(Label21)
        TabPage3.Controls.Add(Label40)
        TabPage3.Controls.Add(Label41)
        TabPage3.Controls.Add(承租新增_bt)
        TabPage3.Controls.Add(承租刪除_bt)
        TabPage3.Controls.Add(列印1_bt)
        TabPage3.Controls.Add(Label57)
        TabPage3.Controls.Add(承租編號_tb)
        TabPage3.Controls.Add(區塊_cb)
        TabPage3.Controls.Add(清除6_bt)
        TabPage3.Controls.Add(案件租期_nup)
        TabPage3.Controls.Add(Label60)
        TabPage3.Controls.Add(免租開始1_dtp)
        TabPage3.Controls.Add(免租結束1_dtp)
        TabPage3.Controls.Add(清除7_bt)
        TabPage3.Controls.Add(免租1_nud)
        TabPage3.Controls.Add(Label62)
        TabPage3.Controls.Add(租金_nud)
        TabPage3.Controls.Add(押金_nud)
        TabPage3.Controls.Add(未稅1_ch)
        TabPage3.Controls.Add(Label42)
        TabPage3.Controls.Add(備註1_tb)
        TabPage3.Controls.Add(Label58)
        TabPage3.Controls.Add(承租狀態_cb)
        TabPage3.Controls.Add(客戶流水_tb)
        TabPage3.Controls.Add(讀取資料夾路徑_bt)
        TabPage3.Controls.Add(刪除附件_bt)
        TabPage3.Controls.Add(附件編碼_lb)
        TabPage3.Controls.Add(附件_dgv)
        TabPage3.Controls.Add(附件_pb)
        TabPage3.Controls.Add(租金明細_gb)
        TabPage3.UseVisualStyleBackColor = True
        TabPage3.Location = New System.Drawing.Point(4, 26)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New System.Drawing.Size(1222, 606)
        TabPage3.Text = "承租資訊"
        TabPage4.Controls.Add(Panel8)
        TabPage4.Controls.Add(太陽新增_bt)
        TabPage4.Controls.Add(太陽刪除_bt)
        TabPage4.Controls.Add(太陽_dgv)
        TabPage4.Controls.Add(Label66)
        TabPage4.Controls.Add(饋線狀態_tb)
        TabPage4.Controls.Add(Label12)
        TabPage4.Controls.Add(太_出租_tb)
        TabPage4.Controls.Add(Label13)
        TabPage4.Controls.Add(太_承租_tb)
        TabPage4.Controls.Add(Label15)
        TabPage4.Controls.Add(太陽開始_dtp)
        TabPage4.Controls.Add(Label51)
        TabPage4.Controls.Add(太陽結束_dtp)
        TabPage4.Controls.Add(清除5_bt)
        TabPage4.Controls.Add(Label16)
        TabPage4.Controls.Add(太_租金比_tb)
        TabPage4.Controls.Add(Label14)
        TabPage4.Controls.Add(KW數_tb)
        TabPage4.Controls.Add(Label64)
        TabPage4.Controls.Add(太_出租_聯_tb)
        TabPage4.Controls.Add(太_承租_聯_lb)
        TabPage4.Controls.Add(太_承租_聯_tb)
        TabPage4.Controls.Add(Label65)
        TabPage4.Controls.Add(並聯起組_tb)
        TabPage4.Controls.Add(Label59)
        TabPage4.Controls.Add(綠能編號_tb)
        TabPage4.UseVisualStyleBackColor = True
        TabPage4.Location = New System.Drawing.Point(4, 26)
        TabPage4.Name = "TabPage4"
        TabPage4.Size = New System.Drawing.Size(1222, 606)
        TabPage4.Text = "太陽能資訊"
        視窗2_pl.Controls.Add(Panel7)
        視窗2_pl.Controls.Add(Label44)
        視窗2_pl.Controls.Add(分類2_cb)
        視窗2_pl.Controls.Add(關鍵字1_tb)
        視窗2_pl.Controls.Add(查詢_bt)
        視窗2_pl.Controls.Add(清單2_dgv)
        視窗2_pl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        視窗2_pl.Location = New System.Drawing.Point(350, 120)
        視窗2_pl.Name = "視窗2_pl"
        視窗2_pl.Size = New System.Drawing.Size(600, 420)
        Panel7.Controls.Add(Label61)
        Panel7.Controls.Add(CanceL2_bt)
        Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Panel7.Location = New System.Drawing.Point(0, 0)
        Panel7.Name = "Panel7"
        Panel7.Size = New System.Drawing.Size(598, 30)
        SplitContainer24.Panel1.Controls.Add(Label1)
        SplitContainer24.Panel1.Controls.Add(地址_tb)
        SplitContainer24.Panel1.Controls.Add(Label68)
        SplitContainer24.Panel1.Controls.Add(鄰近地址_tb)
        SplitContainer24.Panel1.Controls.Add(SplitContainer3)
        SplitContainer24.Panel1.Controls.Add(SplitContainer9)
        SplitContainer24.Panel1.Controls.Add(SplitContainer10)
        SplitContainer24.Panel1.Controls.Add(Label71)
        SplitContainer24.Panel1.Controls.Add(建蔽容積率_tb)
        SplitContainer24.Panel1.Controls.Add(Label24)
        SplitContainer24.Panel1.Controls.Add(備註_tb)
        SplitContainer24.Panel1.Controls.Add(讀取資料夾路徑1_bt)
        SplitContainer24.Panel1.Controls.Add(刪除附件1_bt)
        SplitContainer24.Panel1.Controls.Add(Panel6)
        SplitContainer24.Panel1.Controls.Add(案件附件_dgv)
        SplitContainer24.Panel2.Controls.Add(土地新增_bt)
        SplitContainer24.Panel2.Controls.Add(土地刪除_bt)
        SplitContainer24.Panel2.Controls.Add(Label52)
        SplitContainer24.Panel2.Controls.Add(土地編號_tb)
        SplitContainer24.Panel2.Controls.Add(Label54)
        SplitContainer24.Panel2.Controls.Add(總平米_tb)
        SplitContainer24.Panel2.Controls.Add(Label53)
        SplitContainer24.Panel2.Controls.Add(總坪數_tb)
        SplitContainer24.Panel2.Controls.Add(土地_dgv)
        SplitContainer24.Panel2.Controls.Add(SplitContainer11)
        SplitContainer24.Panel2.Controls.Add(SplitContainer12)
        SplitContainer24.Panel2.Controls.Add(SplitContainer13)
        SplitContainer24.Panel2.Controls.Add(SplitContainer14)
        SplitContainer24.Panel2.Controls.Add(SplitContainer15)
        SplitContainer24.Panel2.Controls.Add(SplitContainer16)
        SplitContainer24.Panel2.Controls.Add(SplitContainer17)
        SplitContainer24.Panel2.Controls.Add(SplitContainer19)
        SplitContainer24.Panel2.Controls.Add(SplitContainer21)
        SplitContainer24.Panel2.Controls.Add(SplitContainer23)
        SplitContainer24.Panel2.Controls.Add(SplitContainer18)
        SplitContainer24.Panel2.Controls.Add(SplitContainer25)
        SplitContainer24.Dock = System.Windows.Forms.DockStyle.Fill
        SplitContainer24.Location = New System.Drawing.Point(0, 0)
        SplitContainer24.Name = "SplitContainer24"
        SplitContainer24.Size = New System.Drawing.Size(1222, 606)
        SplitContainer24.SplitterDistance = 612
        SplitContainer24.SplitterWidth = 1
        SplitContainer9.Panel1.Controls.Add(Label67)
        SplitContainer9.Panel1.Controls.Add(所有權人_tb)
        SplitContainer9.Panel2.Controls.Add(Label47)
        SplitContainer9.Panel2.Controls.Add(聯絡人_tb)
        SplitContainer9.Location = New System.Drawing.Point(3, 78)
        SplitContainer9.Name = "SplitContainer9"
        SplitContainer9.Size = New System.Drawing.Size(602, 25)
        SplitContainer9.SplitterDistance = 292
        SplitContainer9.SplitterWidth = 1
        SplitContainer10.Panel1.Controls.Add(Label63)
        SplitContainer10.Panel1.Controls.Add(起造人_tb)
        SplitContainer10.Panel2.Controls.Add(Label70)
        SplitContainer10.Panel2.Controls.Add(使用分區_tb)
        SplitContainer10.Location = New System.Drawing.Point(3, 104)
        SplitContainer10.Name = "SplitContainer10"
        SplitContainer10.Size = New System.Drawing.Size(602, 25)
        SplitContainer10.SplitterDistance = 292
        SplitContainer10.SplitterWidth = 1
        SplitContainer11.Panel1.Controls.Add(Label2)
        SplitContainer11.Panel1.Controls.Add(地主_tb)
        SplitContainer11.Panel2.Controls.Add(Label73)
        SplitContainer11.Panel2.Controls.Add(土地區塊_tb)
        SplitContainer11.Location = New System.Drawing.Point(3, 115)
        SplitContainer11.Name = "SplitContainer11"
        SplitContainer11.Size = New System.Drawing.Size(600, 25)
        SplitContainer11.SplitterDistance = 300
        SplitContainer11.SplitterWidth = 1
        SplitContainer12.Panel1.Controls.Add(Label4)
        SplitContainer12.Panel1.Controls.Add(土地租期_nud)
        SplitContainer12.Panel1.Controls.Add(Label6)
        SplitContainer12.Panel2.Controls.Add(租期開始_dtp)
        SplitContainer12.Panel2.Controls.Add(Label46)
        SplitContainer12.Panel2.Controls.Add(租期結束_dtp)
        SplitContainer12.Panel2.Controls.Add(清除1_bt)
        SplitContainer12.Location = New System.Drawing.Point(3, 140)
        SplitContainer12.Name = "SplitContainer12"
        SplitContainer12.Size = New System.Drawing.Size(600, 25)
        SplitContainer12.SplitterDistance = 300
        SplitContainer12.SplitterWidth = 1
        SplitContainer13.Panel1.Controls.Add(Label5)
        SplitContainer13.Panel1.Controls.Add(土地租金_nud)
        SplitContainer13.Panel2.Controls.Add(Label7)
        SplitContainer13.Panel2.Controls.Add(月坪租金_nud)
        SplitContainer13.Location = New System.Drawing.Point(3, 165)
        SplitContainer13.Name = "SplitContainer13"
        SplitContainer13.Size = New System.Drawing.Size(600, 25)
        SplitContainer13.SplitterDistance = 300
        SplitContainer13.SplitterWidth = 1
        SplitContainer14.Panel1.Controls.Add(Label8)
        SplitContainer14.Panel1.Controls.Add(保證月_nud)
        SplitContainer14.Panel2.Controls.Add(Label9)
        SplitContainer14.Panel2.Controls.Add(保證金_nud)
        SplitContainer14.Panel2.Controls.Add(未稅_ch)
        SplitContainer14.Location = New System.Drawing.Point(3, 190)
        SplitContainer14.Name = "SplitContainer14"
        SplitContainer14.Size = New System.Drawing.Size(600, 25)
        SplitContainer14.SplitterDistance = 300
        SplitContainer14.SplitterWidth = 1
        SplitContainer15.Panel1.Controls.Add(Label49)
        SplitContainer15.Panel1.Controls.Add(免租_nud)
        SplitContainer15.Panel1.Controls.Add(Label48)
        SplitContainer15.Panel2.Controls.Add(免租開始_dtp)
        SplitContainer15.Panel2.Controls.Add(Label50)
        SplitContainer15.Panel2.Controls.Add(免租結束_dtp)
        SplitContainer15.Panel2.Controls.Add(清除2_bt)
        SplitContainer15.Location = New System.Drawing.Point(3, 215)
        SplitContainer15.Name = "SplitContainer15"
        SplitContainer15.Size = New System.Drawing.Size(600, 25)
        SplitContainer15.SplitterDistance = 300
        SplitContainer15.SplitterWidth = 1
        SplitContainer16.Panel1.Controls.Add(Label74)
        SplitContainer16.Panel1.Controls.Add(興建保證金_nud)
        SplitContainer16.Panel2.Controls.Add(Label75)
        SplitContainer16.Panel2.Controls.Add(興建保證月_nud)
        SplitContainer16.Location = New System.Drawing.Point(3, 240)
        SplitContainer16.Name = "SplitContainer16"
        SplitContainer16.Size = New System.Drawing.Size(600, 25)
        SplitContainer16.SplitterDistance = 300
        SplitContainer16.SplitterWidth = 1
        SplitContainer17.Panel1.Controls.Add(Label76)
        SplitContainer17.Panel1.Controls.Add(保證金返還日_dtp)
        SplitContainer17.Panel2.Controls.Add(Label77)
        SplitContainer17.Panel2.Controls.Add(興建保證金返還日_dtp)
        SplitContainer17.Location = New System.Drawing.Point(3, 265)
        SplitContainer17.Name = "SplitContainer17"
        SplitContainer17.Size = New System.Drawing.Size(600, 25)
        SplitContainer17.SplitterDistance = 300
        SplitContainer17.SplitterWidth = 1
        SplitContainer19.Panel1.Controls.Add(Label79)
        SplitContainer19.Panel1.Controls.Add(暫定租賃期間_nud)
        SplitContainer19.Panel1.Controls.Add(Label80)
        SplitContainer19.Panel2.Controls.Add(SplitContainer20)
        SplitContainer19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SplitContainer19.Name = "SplitContainer19"
        SplitContainer19.Size = New System.Drawing.Size(599, 25)
        SplitContainer19.SplitterDistance = 275
        SplitContainer19.SplitterWidth = 1
        SplitContainer20.Panel1.Controls.Add(暫定租賃期間開始_dtp)
        SplitContainer20.Panel2.Controls.Add(暫定租賃期間結束_dtp)
        SplitContainer20.Panel2.Controls.Add(清除8_bt)
        SplitContainer20.Panel2.Controls.Add(Label78)
        SplitContainer20.Dock = System.Windows.Forms.DockStyle.Fill
        SplitContainer20.Location = New System.Drawing.Point(0, 0)
        SplitContainer20.Name = "SplitContainer20"
        SplitContainer20.Size = New System.Drawing.Size(323, 25)
        SplitContainer20.SplitterDistance = 123
        SplitContainer20.SplitterWidth = 1
        SplitContainer18.Panel1.Controls.Add(Label23)
        SplitContainer18.Panel1.Controls.Add(租賃條件存檔_bt)
        SplitContainer18.Panel2.Controls.Add(Label43)
        SplitContainer18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SplitContainer18.Location = New System.Drawing.Point(3, 388)
        SplitContainer18.Name = "SplitContainer18"
        SplitContainer18.Size = New System.Drawing.Size(600, 25)
        SplitContainer18.SplitterDistance = 300
        SplitContainer18.SplitterWidth = 1
        SplitContainer25.Panel1.Controls.Add(租賃條件1開始_dtp)
        SplitContainer25.Panel1.Controls.Add(Label84)
        SplitContainer25.Panel1.Controls.Add(租賃條件1結束_dtp)
        SplitContainer25.Panel1.Controls.Add(租賃條件2開始_dtp)
        SplitContainer25.Panel1.Controls.Add(Label85)
        SplitContainer25.Panel1.Controls.Add(租賃條件2結束_dtp)
        SplitContainer25.Panel1.Controls.Add(租賃條件3開始_dtp)
        SplitContainer25.Panel1.Controls.Add(Label87)
        SplitContainer25.Panel1.Controls.Add(租賃條件3結束_dtp)
        SplitContainer25.Panel1.Controls.Add(租賃條件4開始_dtp)
        SplitContainer25.Panel1.Controls.Add(Label89)
        SplitContainer25.Panel1.Controls.Add(租賃條件4結束_dtp)
        SplitContainer25.Panel1.Controls.Add(租賃條件5開始_dtp)
        SplitContainer25.Panel1.Controls.Add(Label91)
        SplitContainer25.Panel1.Controls.Add(租賃條件5結束_dtp)
        SplitContainer25.Panel1.Controls.Add(租賃條件6開始_dtp)
        SplitContainer25.Panel1.Controls.Add(Label93)
        SplitContainer25.Panel1.Controls.Add(租賃條件6結束_dtp)
        SplitContainer25.Panel1.Controls.Add(租賃條件7開始_dtp)
        SplitContainer25.Panel1.Controls.Add(Label95)
        SplitContainer25.Panel1.Controls.Add(租賃條件7結束_dtp)
        SplitContainer25.Panel2.Controls.Add(清除10_bt)
        SplitContainer25.Panel2.Controls.Add(土地租金1_nud)
        SplitContainer25.Panel2.Controls.Add(清除11_bt)
        SplitContainer25.Panel2.Controls.Add(Label86)
        SplitContainer25.Panel2.Controls.Add(土地租金2_nud)
        SplitContainer25.Panel2.Controls.Add(清除12_bt)
        SplitContainer25.Panel2.Controls.Add(Label88)
        SplitContainer25.Panel2.Controls.Add(土地租金3_nud)
        SplitContainer25.Panel2.Controls.Add(清除13_bt)
        SplitContainer25.Panel2.Controls.Add(Label90)
        SplitContainer25.Panel2.Controls.Add(土地租金4_nud)
        SplitContainer25.Panel2.Controls.Add(清除14_bt)
        SplitContainer25.Panel2.Controls.Add(Label92)
        SplitContainer25.Panel2.Controls.Add(土地租金5_nud)
        SplitContainer25.Panel2.Controls.Add(清除15_bt)
        SplitContainer25.Panel2.Controls.Add(Label94)
        SplitContainer25.Panel2.Controls.Add(土地租金6_nud)
        SplitContainer25.Panel2.Controls.Add(清除16_bt)
        SplitContainer25.Panel2.Controls.Add(Label96)
        SplitContainer25.Panel2.Controls.Add(土地租金7_nud)
        SplitContainer25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SplitContainer25.Location = New System.Drawing.Point(3, 413)
        SplitContainer25.Name = "SplitContainer25"
        SplitContainer25.Size = New System.Drawing.Size(600, 176)
        SplitContainer25.SplitterDistance = 300
        SplitContainer25.SplitterWidth = 1
        SplitContainer2.Panel1.Controls.Add(Label56)
        SplitContainer2.Panel1.Controls.Add(地址1_tb)
        SplitContainer2.Panel2.Controls.Add(Label118)
        SplitContainer2.Panel2.Controls.Add(鄰近地址1_tb)
        SplitContainer2.Location = New System.Drawing.Point(5, 2)
        SplitContainer2.Name = "SplitContainer2"
        SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        SplitContainer2.Size = New System.Drawing.Size(600, 47)
        SplitContainer2.SplitterDistance = 23
        SplitContainer2.SplitterWidth = 1
        Panel2.Controls.Add(Label119)
        Panel2.Controls.Add(地址2_tb)
        Panel2.Controls.Add(Label120)
        Panel2.Controls.Add(鄰近地址2_tb)
        Panel2.Location = New System.Drawing.Point(5, 2)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(600, 47)
        租金明細_gb.Controls.Add(租金明細1開始_dtp)
        租金明細_gb.Controls.Add(Label106)
        租金明細_gb.Controls.Add(租金明細1結束_dtp)
        租金明細_gb.Controls.Add(清除18_bt)
        租金明細_gb.Controls.Add(Label105)
        租金明細_gb.Controls.Add(租金金額1_nud)
        租金明細_gb.Controls.Add(租金明細2開始_dtp)
        租金明細_gb.Controls.Add(Label108)
        租金明細_gb.Controls.Add(租金明細2結束_dtp)
        租金明細_gb.Controls.Add(清除19_bt)
        租金明細_gb.Controls.Add(Label107)
        租金明細_gb.Controls.Add(租金金額2_nud)
        租金明細_gb.Controls.Add(租金明細3開始_dtp)
        租金明細_gb.Controls.Add(Label110)
        租金明細_gb.Controls.Add(租金明細3結束_dtp)
        租金明細_gb.Controls.Add(清除20_bt)
        租金明細_gb.Controls.Add(Label109)
        租金明細_gb.Controls.Add(租金金額3_nud)
        租金明細_gb.Controls.Add(租金明細4開始_dtp)
        租金明細_gb.Controls.Add(Label112)
        租金明細_gb.Controls.Add(租金明細4結束_dtp)
        租金明細_gb.Controls.Add(清除21_bt)
        租金明細_gb.Controls.Add(Label111)
        租金明細_gb.Controls.Add(租金金額4_nud)
        租金明細_gb.Controls.Add(租金明細5開始_dtp)
        租金明細_gb.Controls.Add(Label114)
        租金明細_gb.Controls.Add(租金明細5結束_dtp)
        租金明細_gb.Controls.Add(清除22_bt)
        租金明細_gb.Controls.Add(Label113)
        租金明細_gb.Controls.Add(租金金額5_nud)
        租金明細_gb.Location = New System.Drawing.Point(515, 405)
        租金明細_gb.Name = "租金明細_gb"
        租金明細_gb.Size = New System.Drawing.Size(500, 150)
        租金明細_gb.Text = "租金明細"
        Panel8.Controls.Add(Label121)
        Panel8.Controls.Add(地址3_tb)
        Panel8.Controls.Add(Label122)
        Panel8.Controls.Add(鄰近地址3_tb)
        Panel8.Location = New System.Drawing.Point(5, 2)
        Panel8.Name = "Panel8"
        Panel8.Size = New System.Drawing.Size(600, 47)
        租金_nud.Location = New System.Drawing.Point(227, 337)
        租金_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        備註1_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        備註1_tb.Multiline = True
        備註1_tb.Location = New System.Drawing.Point(226, 365)
        備註1_tb.Name = "備註1_tb"
        備註1_tb.Size = New System.Drawing.Size(278, 50)
        Label42.AutoSize = True
        Label42.Location = New System.Drawing.Point(153, 369)
        Label42.Name = "Label42"
        Label42.Text = "備      註"
        押金_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        押金_nud.Location = New System.Drawing.Point(364, 337)
        押金_nud.Name = "押金_nud"
        押金_nud.Size = New System.Drawing.Size(100, 23)
        附件編碼_lb.AutoSize = True
        附件編碼_lb.Location = New System.Drawing.Point(620, 145)
        附件編碼_lb.Name = "附件編碼_lb"
        附件編碼_lb.Text = "xxxxxxxxxxxxxxxxx"
        讀取資料夾路徑_bt.BackgroundImage = My.Resources.Resources.Add_Image
        讀取資料夾路徑_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        讀取資料夾路徑_bt.Location = New System.Drawing.Point(515, 140)
        讀取資料夾路徑_bt.Name = "讀取資料夾路徑_bt"
        讀取資料夾路徑_bt.Size = New System.Drawing.Size(60, 26)
        讀取資料夾路徑_bt.UseVisualStyleBackColor = True
        附件_pb.BackgroundImage = My.Resources.Resources.Picture
        附件_pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        附件_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        附件_pb.TabStop = False
        附件_pb.Location = New System.Drawing.Point(610, 170)
        附件_pb.Name = "附件_pb"
        附件_pb.Size = New System.Drawing.Size(300, 230)
        刪除附件_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        刪除附件_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        刪除附件_bt.Location = New System.Drawing.Point(574, 140)
        刪除附件_bt.Name = "刪除附件_bt"
        刪除附件_bt.Size = New System.Drawing.Size(35, 26)
        刪除附件_bt.UseVisualStyleBackColor = True
        Label43.AutoSize = True
        Label43.Location = New System.Drawing.Point(70, 4)
        Label43.Name = "Label43"
        Label43.Text = "租金"
        Label46.AutoSize = True
        Label46.Location = New System.Drawing.Point(124, 4)
        Label46.Name = "Label46"
        Label46.Text = "至"
        租期結束_dtp.CustomFormat = "yyyy/MM/dd"
        租期結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租期結束_dtp.Location = New System.Drawing.Point(145, 1)
        租期結束_dtp.Name = "租期結束_dtp"
        租期結束_dtp.Size = New System.Drawing.Size(120, 23)
        租期開始_dtp.CustomFormat = "yyyy/MM/dd"
        租期開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租期開始_dtp.Location = New System.Drawing.Point(2, 1)
        租期開始_dtp.Name = "租期開始_dtp"
        租期開始_dtp.Size = New System.Drawing.Size(120, 23)
        免租結束1_dtp.CustomFormat = "yyyy/MM/dd"
        免租結束1_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        免租結束1_dtp.Location = New System.Drawing.Point(331, 313)
        免租結束1_dtp.Name = "免租結束1_dtp"
        免租結束1_dtp.Size = New System.Drawing.Size(86, 23)
        免租開始1_dtp.CustomFormat = "yyyy/MM/dd"
        免租開始1_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        免租開始1_dtp.Location = New System.Drawing.Point(227, 313)
        免租開始1_dtp.Name = "免租開始1_dtp"
        免租開始1_dtp.Size = New System.Drawing.Size(86, 23)
        聯絡人_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        聯絡人_tb.Location = New System.Drawing.Point(78, 1)
        聯絡人_tb.Name = "聯絡人_tb"
        聯絡人_tb.Size = New System.Drawing.Size(210, 23)
        Label47.AutoSize = True
        Label47.Location = New System.Drawing.Point(3, 4)
        Label47.Name = "Label47"
        Label47.Text = "聯 絡 人"
        Label48.AutoSize = True
        Label48.Location = New System.Drawing.Point(240, 4)
        Label48.Name = "Label48"
        Label48.Text = "月"
        免租_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        免租_nud.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        免租_nud.Location = New System.Drawing.Point(84, 1)
        免租_nud.Name = "免租_nud"
        免租_nud.Size = New System.Drawing.Size(150, 23)
        Label49.AutoSize = True
        Label49.Location = New System.Drawing.Point(3, 4)
        Label49.Name = "Label49"
        Label49.Text = "免租興建期"
        Label50.AutoSize = True
        Label50.Location = New System.Drawing.Point(124, 4)
        Label50.Name = "Label50"
        Label50.Text = "至"
        免租結束_dtp.CustomFormat = "yyyy/MM/dd"
        免租結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        免租結束_dtp.Location = New System.Drawing.Point(145, 1)
        免租結束_dtp.Name = "免租結束_dtp"
        免租結束_dtp.Size = New System.Drawing.Size(120, 23)
        免租開始_dtp.CustomFormat = "yyyy/MM/dd"
        免租開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        免租開始_dtp.Location = New System.Drawing.Point(2, 1)
        免租開始_dtp.Name = "免租開始_dtp"
        免租開始_dtp.Size = New System.Drawing.Size(120, 23)
        清除1_bt.BackgroundImage = My.Resources.Resources.renew
        清除1_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除1_bt.ForeColor = System.Drawing.Color.Red
        清除1_bt.Location = New System.Drawing.Point(270, 1)
        清除1_bt.Name = "清除1_bt"
        清除1_bt.Size = New System.Drawing.Size(23, 23)
        清除1_bt.UseVisualStyleBackColor = True
        清除2_bt.BackgroundImage = My.Resources.Resources.renew
        清除2_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除2_bt.ForeColor = System.Drawing.Color.Red
        清除2_bt.Location = New System.Drawing.Point(270, 1)
        清除2_bt.Name = "清除2_bt"
        清除2_bt.Size = New System.Drawing.Size(23, 23)
        清除2_bt.UseVisualStyleBackColor = True
        清除6_bt.BackgroundImage = My.Resources.Resources.renew
        清除6_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除6_bt.ForeColor = System.Drawing.Color.Red
        清除6_bt.Location = New System.Drawing.Point(420, 288)
        清除6_bt.Name = "清除6_bt"
        清除6_bt.Size = New System.Drawing.Size(23, 23)
        清除6_bt.UseVisualStyleBackColor = True
        清除7_bt.BackgroundImage = My.Resources.Resources.renew
        清除7_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除7_bt.ForeColor = System.Drawing.Color.Red
        清除7_bt.Location = New System.Drawing.Point(420, 313)
        清除7_bt.Name = "清除7_bt"
        清除7_bt.Size = New System.Drawing.Size(23, 23)
        清除7_bt.UseVisualStyleBackColor = True
        土地編號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        土地編號_tb.ReadOnly = True
        土地編號_tb.Location = New System.Drawing.Point(122, 4)
        土地編號_tb.Name = "土地編號_tb"
        土地編號_tb.Size = New System.Drawing.Size(150, 23)
        Label52.AutoSize = True
        Label52.Location = New System.Drawing.Point(66, 7)
        Label52.Name = "Label52"
        Label52.Text = "土地編號"
        Label53.AutoSize = True
        Label53.Location = New System.Drawing.Point(440, 7)
        Label53.Name = "Label53"
        Label53.Text = "總坪數"
        總坪數_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        總坪數_tb.ReadOnly = True
        總坪數_tb.Location = New System.Drawing.Point(484, 4)
        總坪數_tb.Name = "總坪數_tb"
        總坪數_tb.Size = New System.Drawing.Size(110, 23)
        總平米_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        總平米_tb.ReadOnly = True
        總平米_tb.Location = New System.Drawing.Point(324, 4)
        總平米_tb.Name = "總平米_tb"
        總平米_tb.Size = New System.Drawing.Size(110, 23)
        Label54.AutoSize = True
        Label54.Location = New System.Drawing.Point(280, 7)
        Label54.Name = "Label54"
        Label54.Text = "總平米"
        建坪編號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        建坪編號_tb.ReadOnly = True
        建坪編號_tb.Location = New System.Drawing.Point(310, 53)
        建坪編號_tb.Name = "建坪編號_tb"
        建坪編號_tb.Size = New System.Drawing.Size(150, 23)
        Label55.AutoSize = True
        Label55.Location = New System.Drawing.Point(250, 57)
        Label55.Name = "Label55"
        Label55.Text = "建坪編號"
        區塊_cb.FormattingEnabled = True
        區塊_cb.Location = New System.Drawing.Point(226, 87)
        區塊_cb.Name = "區塊_cb"
        區塊_cb.Size = New System.Drawing.Size(150, 24)
        Label61.AutoSize = True
        Label61.Location = New System.Drawing.Point(5, 7)
        Label61.Name = "Label61"
        Label61.Text = "客戶資料清單 (雙擊選取)"
        CanceL2_bt.BackgroundImage = My.Resources.Resources.Close
        CanceL2_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        CanceL2_bt.Location = New System.Drawing.Point(565, 2)
        CanceL2_bt.Name = "CanceL2_bt"
        CanceL2_bt.Size = New System.Drawing.Size(28, 26)
        CanceL2_bt.UseVisualStyleBackColor = True
        清單2_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        清單2_dgv.BackgroundColor = System.Drawing.Color.White
        清單2_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        清單2_dgv.Location = New System.Drawing.Point(3, 66)
        清單2_dgv.Name = "清單2_dgv"
        清單2_dgv.RowHeadersWidth = 5
        清單2_dgv.RowTemplate.Height = 24
        清單2_dgv.Size = New System.Drawing.Size(592, 350)
        查詢_bt.BackgroundImage = My.Resources.Resources.Search
        查詢_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        查詢_bt.Location = New System.Drawing.Point(460, 35)
        查詢_bt.Name = "查詢_bt"
        查詢_bt.Size = New System.Drawing.Size(36, 26)
        查詢_bt.UseVisualStyleBackColor = True
        關鍵字1_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        關鍵字1_tb.Location = New System.Drawing.Point(205, 36)
        關鍵字1_tb.Name = "關鍵字1_tb"
        關鍵字1_tb.Size = New System.Drawing.Size(250, 23)
        Label44.AutoSize = True
        Label44.Location = New System.Drawing.Point(5, 40)
        Label44.Name = "Label44"
        Label44.Text = "類別"
        分類2_cb.FormattingEnabled = True
        分類2_cb.Location = New System.Drawing.Point(45, 36)
        分類2_cb.Name = "分類2_cb"
        分類2_cb.Size = New System.Drawing.Size(150, 24)
        客戶流水_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        客戶流水_tb.ReadOnly = True
        客戶流水_tb.Location = New System.Drawing.Point(515, 112)
        客戶流水_tb.Name = "客戶流水_tb"
        客戶流水_tb.Size = New System.Drawing.Size(150, 23)
        承租編號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        承租編號_tb.ReadOnly = True
        承租編號_tb.Location = New System.Drawing.Point(404, 57)
        承租編號_tb.Name = "承租編號_tb"
        承租編號_tb.Size = New System.Drawing.Size(100, 23)
        Label57.AutoSize = True
        Label57.Location = New System.Drawing.Point(345, 61)
        Label57.Name = "Label57"
        Label57.Text = "承租編號"
        承租刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        承租刪除_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        承租刪除_bt.Location = New System.Drawing.Point(265, 51)
        承租刪除_bt.Name = "承租刪除_bt"
        承租刪除_bt.Size = New System.Drawing.Size(35, 35)
        承租刪除_bt.UseVisualStyleBackColor = True
        承租新增_bt.BackgroundImage = My.Resources.Resources.add_2
        承租新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        承租新增_bt.Location = New System.Drawing.Point(191, 51)
        承租新增_bt.Name = "承租新增_bt"
        承租新增_bt.Size = New System.Drawing.Size(35, 35)
        承租新增_bt.UseVisualStyleBackColor = True
        承租狀態_cb.FormattingEnabled = True
        承租狀態_cb.Location = New System.Drawing.Point(575, 87)
        承租狀態_cb.Name = "承租狀態_cb"
        承租狀態_cb.Size = New System.Drawing.Size(330, 24)
        Label58.AutoSize = True
        Label58.Location = New System.Drawing.Point(515, 91)
        Label58.Name = "Label58"
        Label58.Text = "承租狀態"
        附件_dgv.BackgroundColor = System.Drawing.Color.White
        附件_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        附件_dgv.Location = New System.Drawing.Point(515, 170)
        附件_dgv.Name = "附件_dgv"
        附件_dgv.RowHeadersWidth = 5
        附件_dgv.RowTemplate.Height = 24
        附件_dgv.Size = New System.Drawing.Size(93, 230)
        列印1_bt.BackgroundImage = My.Resources.Resources.print
        列印1_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        列印1_bt.Location = New System.Drawing.Point(302, 51)
        列印1_bt.Name = "列印1_bt"
        列印1_bt.Size = New System.Drawing.Size(35, 35)
        列印1_bt.UseVisualStyleBackColor = True
        綠能編號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        綠能編號_tb.ReadOnly = True
        綠能編號_tb.Location = New System.Drawing.Point(179, 270)
        綠能編號_tb.Name = "綠能編號_tb"
        綠能編號_tb.Size = New System.Drawing.Size(200, 23)
        Label59.AutoSize = True
        Label59.Location = New System.Drawing.Point(108, 274)
        Label59.Name = "Label59"
        Label59.Text = "綠能編號"
        免租1_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        免租1_nud.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        免租1_nud.Location = New System.Drawing.Point(447, 313)
        免租1_nud.Name = "免租1_nud"
        免租1_nud.Size = New System.Drawing.Size(50, 23)
        Label62.AutoSize = True
        Label62.Location = New System.Drawing.Point(500, 316)
        Label62.Name = "Label62"
        Label62.Text = "天"
        案件租期_nup.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        案件租期_nup.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        案件租期_nup.Location = New System.Drawing.Point(447, 288)
        案件租期_nup.Name = "案件租期_nup"
        案件租期_nup.Size = New System.Drawing.Size(50, 23)
        Label60.AutoSize = True
        Label60.Location = New System.Drawing.Point(500, 291)
        Label60.Name = "Label60"
        Label60.Text = "年"
        未稅1_ch.Location = New System.Drawing.Point(470, 339)
        未稅1_ch.Name = "未稅1_ch"
        未稅1_ch.Size = New System.Drawing.Size(60, 20)
        未稅1_ch.Text = "未稅"
        未稅_ch.Location = New System.Drawing.Point(235, 2)
        未稅_ch.Name = "未稅_ch"
        未稅_ch.Size = New System.Drawing.Size(60, 20)
        未稅_ch.Text = "未稅"
        所有權人_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        所有權人_tb.Location = New System.Drawing.Point(84, 1)
        所有權人_tb.Name = "所有權人_tb"
        所有權人_tb.Size = New System.Drawing.Size(210, 23)
        Label67.AutoSize = True
        Label67.Location = New System.Drawing.Point(3, 4)
        Label67.Name = "Label67"
        Label67.Text = "所 有 權 人"
        起造人_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        起造人_tb.Location = New System.Drawing.Point(84, 1)
        起造人_tb.Name = "起造人_tb"
        起造人_tb.Size = New System.Drawing.Size(210, 23)
        Label63.AutoSize = True
        Label63.Location = New System.Drawing.Point(3, 4)
        Label63.Name = "Label63"
        Label63.Text = "起 造 人"
        使用分區_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        使用分區_tb.Location = New System.Drawing.Point(78, 1)
        使用分區_tb.Name = "使用分區_tb"
        使用分區_tb.Size = New System.Drawing.Size(210, 23)
        Label70.AutoSize = True
        Label70.Location = New System.Drawing.Point(3, 4)
        Label70.Name = "Label70"
        Label70.Text = "使用分區"
        土地區塊_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        土地區塊_tb.Location = New System.Drawing.Point(78, 1)
        土地區塊_tb.Name = "土地區塊_tb"
        土地區塊_tb.Size = New System.Drawing.Size(210, 23)
        Label73.AutoSize = True
        Label73.Location = New System.Drawing.Point(3, 4)
        Label73.Name = "Label73"
        Label73.Text = "土地區塊"
        Label74.AutoSize = True
        Label74.Location = New System.Drawing.Point(3, 4)
        Label74.Name = "Label74"
        Label74.Text = "興建保證金"
        Label75.AutoSize = True
        Label75.Location = New System.Drawing.Point(3, 4)
        Label75.Name = "Label75"
        Label75.Text = "興建保證月"
        興建保證金_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        興建保證金_nud.Location = New System.Drawing.Point(84, 1)
        興建保證金_nud.Name = "興建保證金_nud"
        興建保證金_nud.Size = New System.Drawing.Size(210, 23)
        興建保證月_nud.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        興建保證月_nud.Location = New System.Drawing.Point(78, 1)
        興建保證月_nud.Name = "興建保證月_nud"
        興建保證月_nud.Size = New System.Drawing.Size(210, 23)
        興建保證金返還日_dtp.CustomFormat = "yyyy/MM/dd"
        興建保證金返還日_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        興建保證金返還日_dtp.Location = New System.Drawing.Point(78, 1)
        興建保證金返還日_dtp.Name = "興建保證金返還日_dtp"
        興建保證金返還日_dtp.Size = New System.Drawing.Size(210, 23)
        保證金返還日_dtp.CustomFormat = "yyyy/MM/dd"
        保證金返還日_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        保證金返還日_dtp.Location = New System.Drawing.Point(84, 1)
        保證金返還日_dtp.Name = "保證金返還日_dtp"
        保證金返還日_dtp.Size = New System.Drawing.Size(210, 23)
        Label77.AutoSize = True
        Label77.Location = New System.Drawing.Point(3, 4)
        Label77.Name = "Label77"
        Label77.Text = "興建返還日"
        Label76.AutoSize = True
        Label76.Location = New System.Drawing.Point(3, 4)
        Label76.Name = "Label76"
        Label76.Text = "保證金返還日"
        清除8_bt.BackgroundImage = My.Resources.Resources.renew
        清除8_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除8_bt.ForeColor = System.Drawing.Color.Red
        清除8_bt.Location = New System.Drawing.Point(182, 0)
        清除8_bt.Name = "清除8_bt"
        清除8_bt.Size = New System.Drawing.Size(23, 23)
        清除8_bt.UseVisualStyleBackColor = True
        Label79.AutoSize = True
        Label79.Location = New System.Drawing.Point(3, 5)
        Label79.Name = "Label79"
        Label79.Text = "暫定租賃期間"
        暫定租賃期間結束_dtp.CustomFormat = "yyyy/MM/dd"
        暫定租賃期間結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        暫定租賃期間結束_dtp.Location = New System.Drawing.Point(19, 1)
        暫定租賃期間結束_dtp.Name = "暫定租賃期間結束_dtp"
        暫定租賃期間結束_dtp.Size = New System.Drawing.Size(161, 23)
        暫定租賃期間開始_dtp.CustomFormat = "yyyy/MM/dd"
        暫定租賃期間開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        暫定租賃期間開始_dtp.Location = New System.Drawing.Point(2, 1)
        暫定租賃期間開始_dtp.Name = "暫定租賃期間開始_dtp"
        暫定租賃期間開始_dtp.Size = New System.Drawing.Size(120, 23)
        暫定租賃期間_nud.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        暫定租賃期間_nud.Minimum = New Decimal(New Integer() {240, 0, 0, -2147483648})
        暫定租賃期間_nud.Location = New System.Drawing.Point(84, 1)
        暫定租賃期間_nud.Name = "暫定租賃期間_nud"
        暫定租賃期間_nud.Size = New System.Drawing.Size(157, 23)
        Label80.AutoSize = True
        Label80.Location = New System.Drawing.Point(243, 5)
        Label80.Name = "Label80"
        Label80.Text = "個月"
        Label78.AutoSize = True
        Label78.Location = New System.Drawing.Point(-1, 5)
        Label78.Name = "Label78"
        Label78.Text = "至"
        Label96.AutoSize = True
        Label96.Location = New System.Drawing.Point(30, 154)
        Label96.Name = "Label96"
        Label96.Text = "第7期"
        土地租金7_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        土地租金7_nud.Location = New System.Drawing.Point(78, 151)
        土地租金7_nud.Name = "土地租金7_nud"
        土地租金7_nud.Size = New System.Drawing.Size(210, 23)
        Label94.AutoSize = True
        Label94.Location = New System.Drawing.Point(30, 129)
        Label94.Name = "Label94"
        Label94.Text = "第6期"
        土地租金6_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        土地租金6_nud.Location = New System.Drawing.Point(78, 126)
        土地租金6_nud.Name = "土地租金6_nud"
        土地租金6_nud.Size = New System.Drawing.Size(210, 23)
        Label92.AutoSize = True
        Label92.Location = New System.Drawing.Point(30, 104)
        Label92.Name = "Label92"
        Label92.Text = "第5期"
        土地租金5_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        土地租金5_nud.Location = New System.Drawing.Point(78, 101)
        土地租金5_nud.Name = "土地租金5_nud"
        土地租金5_nud.Size = New System.Drawing.Size(210, 23)
        Label90.AutoSize = True
        Label90.Location = New System.Drawing.Point(30, 79)
        Label90.Name = "Label90"
        Label90.Text = "第4期"
        土地租金4_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        土地租金4_nud.Location = New System.Drawing.Point(78, 76)
        土地租金4_nud.Name = "土地租金4_nud"
        土地租金4_nud.Size = New System.Drawing.Size(210, 23)
        Label88.AutoSize = True
        Label88.Location = New System.Drawing.Point(30, 54)
        Label88.Name = "Label88"
        Label88.Text = "第3期"
        土地租金3_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        土地租金3_nud.Location = New System.Drawing.Point(78, 51)
        土地租金3_nud.Name = "土地租金3_nud"
        土地租金3_nud.Size = New System.Drawing.Size(210, 23)
        Label86.AutoSize = True
        Label86.Location = New System.Drawing.Point(30, 29)
        Label86.Name = "Label86"
        Label86.Text = "第2期"
        土地租金2_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        土地租金2_nud.Location = New System.Drawing.Point(78, 26)
        土地租金2_nud.Name = "土地租金2_nud"
        土地租金2_nud.Size = New System.Drawing.Size(210, 23)
        土地租金1_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        土地租金1_nud.Location = New System.Drawing.Point(78, 1)
        土地租金1_nud.Name = "土地租金1_nud"
        土地租金1_nud.Size = New System.Drawing.Size(210, 23)
        清除18_bt.BackgroundImage = My.Resources.Resources.renew
        清除18_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除18_bt.ForeColor = System.Drawing.Color.Red
        清除18_bt.Location = New System.Drawing.Point(253, 20)
        清除18_bt.Name = "清除18_bt"
        清除18_bt.Size = New System.Drawing.Size(23, 23)
        清除18_bt.UseVisualStyleBackColor = True
        租金金額1_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        租金金額1_nud.Location = New System.Drawing.Point(320, 20)
        租金金額1_nud.Name = "租金金額1_nud"
        租金金額1_nud.Size = New System.Drawing.Size(150, 23)
        Label105.AutoSize = True
        Label105.Location = New System.Drawing.Point(280, 23)
        Label105.Name = "Label105"
        Label105.Text = "金額"
        Label106.AutoSize = True
        Label106.Location = New System.Drawing.Point(120, 23)
        Label106.Name = "Label106"
        Label106.Text = "至"
        租金明細1結束_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細1結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細1結束_dtp.Location = New System.Drawing.Point(140, 20)
        租金明細1結束_dtp.Name = "租金明細1結束_dtp"
        租金明細1結束_dtp.Size = New System.Drawing.Size(110, 23)
        租金明細1開始_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細1開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細1開始_dtp.Location = New System.Drawing.Point(8, 20)
        租金明細1開始_dtp.Name = "租金明細1開始_dtp"
        租金明細1開始_dtp.Size = New System.Drawing.Size(110, 23)
        清除22_bt.BackgroundImage = My.Resources.Resources.renew
        清除22_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除22_bt.ForeColor = System.Drawing.Color.Red
        清除22_bt.Location = New System.Drawing.Point(253, 120)
        清除22_bt.Name = "清除22_bt"
        清除22_bt.Size = New System.Drawing.Size(23, 23)
        清除22_bt.UseVisualStyleBackColor = True
        租金金額5_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        租金金額5_nud.Location = New System.Drawing.Point(320, 120)
        租金金額5_nud.Name = "租金金額5_nud"
        租金金額5_nud.Size = New System.Drawing.Size(150, 23)
        Label113.AutoSize = True
        Label113.Location = New System.Drawing.Point(280, 123)
        Label113.Name = "Label113"
        Label113.Text = "金額"
        Label114.AutoSize = True
        Label114.Location = New System.Drawing.Point(120, 123)
        Label114.Name = "Label114"
        Label114.Text = "至"
        租金明細5結束_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細5結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細5結束_dtp.Location = New System.Drawing.Point(140, 120)
        租金明細5結束_dtp.Name = "租金明細5結束_dtp"
        租金明細5結束_dtp.Size = New System.Drawing.Size(110, 23)
        租金明細5開始_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細5開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細5開始_dtp.Location = New System.Drawing.Point(8, 120)
        租金明細5開始_dtp.Name = "租金明細5開始_dtp"
        租金明細5開始_dtp.Size = New System.Drawing.Size(110, 23)
        清除21_bt.BackgroundImage = My.Resources.Resources.renew
        清除21_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除21_bt.ForeColor = System.Drawing.Color.Red
        清除21_bt.Location = New System.Drawing.Point(253, 95)
        清除21_bt.Name = "清除21_bt"
        清除21_bt.Size = New System.Drawing.Size(23, 23)
        清除21_bt.UseVisualStyleBackColor = True
        租金金額4_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        租金金額4_nud.Location = New System.Drawing.Point(320, 95)
        租金金額4_nud.Name = "租金金額4_nud"
        租金金額4_nud.Size = New System.Drawing.Size(150, 23)
        Label111.AutoSize = True
        Label111.Location = New System.Drawing.Point(280, 98)
        Label111.Name = "Label111"
        Label111.Text = "金額"
        Label112.AutoSize = True
        Label112.Location = New System.Drawing.Point(120, 98)
        Label112.Name = "Label112"
        Label112.Text = "至"
        租金明細4結束_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細4結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細4結束_dtp.Location = New System.Drawing.Point(140, 95)
        租金明細4結束_dtp.Name = "租金明細4結束_dtp"
        租金明細4結束_dtp.Size = New System.Drawing.Size(110, 23)
        租金明細4開始_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細4開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細4開始_dtp.Location = New System.Drawing.Point(8, 95)
        租金明細4開始_dtp.Name = "租金明細4開始_dtp"
        租金明細4開始_dtp.Size = New System.Drawing.Size(110, 23)
        清除20_bt.BackgroundImage = My.Resources.Resources.renew
        清除20_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除20_bt.ForeColor = System.Drawing.Color.Red
        清除20_bt.Location = New System.Drawing.Point(253, 70)
        清除20_bt.Name = "清除20_bt"
        清除20_bt.Size = New System.Drawing.Size(23, 23)
        清除20_bt.UseVisualStyleBackColor = True
        租金金額3_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        租金金額3_nud.Location = New System.Drawing.Point(320, 70)
        租金金額3_nud.Name = "租金金額3_nud"
        租金金額3_nud.Size = New System.Drawing.Size(150, 23)
        Label109.AutoSize = True
        Label109.Location = New System.Drawing.Point(280, 73)
        Label109.Name = "Label109"
        Label109.Text = "金額"
        Label110.AutoSize = True
        Label110.Location = New System.Drawing.Point(120, 73)
        Label110.Name = "Label110"
        Label110.Text = "至"
        租金明細3結束_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細3結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細3結束_dtp.Location = New System.Drawing.Point(140, 70)
        租金明細3結束_dtp.Name = "租金明細3結束_dtp"
        租金明細3結束_dtp.Size = New System.Drawing.Size(110, 23)
        租金明細3開始_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細3開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細3開始_dtp.Location = New System.Drawing.Point(8, 70)
        租金明細3開始_dtp.Name = "租金明細3開始_dtp"
        租金明細3開始_dtp.Size = New System.Drawing.Size(110, 23)
        清除19_bt.BackgroundImage = My.Resources.Resources.renew
        清除19_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除19_bt.ForeColor = System.Drawing.Color.Red
        清除19_bt.Location = New System.Drawing.Point(253, 45)
        清除19_bt.Name = "清除19_bt"
        清除19_bt.Size = New System.Drawing.Size(23, 23)
        清除19_bt.UseVisualStyleBackColor = True
        租金金額2_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        租金金額2_nud.Location = New System.Drawing.Point(320, 45)
        租金金額2_nud.Name = "租金金額2_nud"
        租金金額2_nud.Size = New System.Drawing.Size(150, 23)
        Label107.AutoSize = True
        Label107.Location = New System.Drawing.Point(280, 48)
        Label107.Name = "Label107"
        Label107.Text = "金額"
        Label108.AutoSize = True
        Label108.Location = New System.Drawing.Point(120, 48)
        Label108.Name = "Label108"
        Label108.Text = "至"
        租金明細2結束_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細2結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細2結束_dtp.Location = New System.Drawing.Point(140, 45)
        租金明細2結束_dtp.Name = "租金明細2結束_dtp"
        租金明細2結束_dtp.Size = New System.Drawing.Size(110, 23)
        租金明細2開始_dtp.CustomFormat = "yyyy/MM/dd"
        租金明細2開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租金明細2開始_dtp.Location = New System.Drawing.Point(8, 45)
        租金明細2開始_dtp.Name = "租金明細2開始_dtp"
        租金明細2開始_dtp.Size = New System.Drawing.Size(110, 23)
        租賃條件存檔_bt.BackgroundImage = My.Resources.Resources.SAVER
        租賃條件存檔_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        租賃條件存檔_bt.Location = New System.Drawing.Point(84, 0)
        租賃條件存檔_bt.Name = "租賃條件存檔_bt"
        租賃條件存檔_bt.Size = New System.Drawing.Size(25, 25)
        租賃條件存檔_bt.UseVisualStyleBackColor = True
        租賃條件7開始_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件7開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件7開始_dtp.Location = New System.Drawing.Point(3, 151)
        租賃條件7開始_dtp.Name = "租賃條件7開始_dtp"
        租賃條件7開始_dtp.Size = New System.Drawing.Size(130, 23)
        租賃條件6開始_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件6開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件6開始_dtp.Location = New System.Drawing.Point(3, 126)
        租賃條件6開始_dtp.Name = "租賃條件6開始_dtp"
        租賃條件6開始_dtp.Size = New System.Drawing.Size(130, 23)
        租賃條件5開始_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件5開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件5開始_dtp.Location = New System.Drawing.Point(3, 101)
        租賃條件5開始_dtp.Name = "租賃條件5開始_dtp"
        租賃條件5開始_dtp.Size = New System.Drawing.Size(130, 23)
        租賃條件4開始_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件4開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件4開始_dtp.Location = New System.Drawing.Point(3, 76)
        租賃條件4開始_dtp.Name = "租賃條件4開始_dtp"
        租賃條件4開始_dtp.Size = New System.Drawing.Size(130, 23)
        租賃條件3開始_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件3開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件3開始_dtp.Location = New System.Drawing.Point(3, 51)
        租賃條件3開始_dtp.Name = "租賃條件3開始_dtp"
        租賃條件3開始_dtp.Size = New System.Drawing.Size(130, 23)
        租賃條件2開始_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件2開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件2開始_dtp.Location = New System.Drawing.Point(3, 26)
        租賃條件2開始_dtp.Name = "租賃條件2開始_dtp"
        租賃條件2開始_dtp.Size = New System.Drawing.Size(130, 23)
        租賃條件1開始_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件1開始_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件1開始_dtp.Location = New System.Drawing.Point(3, 1)
        租賃條件1開始_dtp.Name = "租賃條件1開始_dtp"
        租賃條件1開始_dtp.Size = New System.Drawing.Size(130, 23)
        清除16_bt.BackgroundImage = My.Resources.Resources.renew
        清除16_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除16_bt.ForeColor = System.Drawing.Color.Red
        清除16_bt.Location = New System.Drawing.Point(2, 151)
        清除16_bt.Name = "清除16_bt"
        清除16_bt.Size = New System.Drawing.Size(23, 23)
        清除16_bt.UseVisualStyleBackColor = True
        清除15_bt.BackgroundImage = My.Resources.Resources.renew
        清除15_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除15_bt.ForeColor = System.Drawing.Color.Red
        清除15_bt.Location = New System.Drawing.Point(2, 126)
        清除15_bt.Name = "清除15_bt"
        清除15_bt.Size = New System.Drawing.Size(23, 23)
        清除15_bt.UseVisualStyleBackColor = True
        清除14_bt.BackgroundImage = My.Resources.Resources.renew
        清除14_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除14_bt.ForeColor = System.Drawing.Color.Red
        清除14_bt.Location = New System.Drawing.Point(2, 101)
        清除14_bt.Name = "清除14_bt"
        清除14_bt.Size = New System.Drawing.Size(23, 23)
        清除14_bt.UseVisualStyleBackColor = True
        清除13_bt.BackgroundImage = My.Resources.Resources.renew
        清除13_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除13_bt.ForeColor = System.Drawing.Color.Red
        清除13_bt.Location = New System.Drawing.Point(2, 76)
        清除13_bt.Name = "清除13_bt"
        清除13_bt.Size = New System.Drawing.Size(23, 23)
        清除13_bt.UseVisualStyleBackColor = True
        清除12_bt.BackgroundImage = My.Resources.Resources.renew
        清除12_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除12_bt.ForeColor = System.Drawing.Color.Red
        清除12_bt.Location = New System.Drawing.Point(2, 51)
        清除12_bt.Name = "清除12_bt"
        清除12_bt.Size = New System.Drawing.Size(23, 23)
        清除12_bt.UseVisualStyleBackColor = True
        清除11_bt.BackgroundImage = My.Resources.Resources.renew
        清除11_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除11_bt.ForeColor = System.Drawing.Color.Red
        清除11_bt.Location = New System.Drawing.Point(2, 26)
        清除11_bt.Name = "清除11_bt"
        清除11_bt.Size = New System.Drawing.Size(23, 23)
        清除11_bt.UseVisualStyleBackColor = True
        清除10_bt.BackgroundImage = My.Resources.Resources.renew
        清除10_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        清除10_bt.ForeColor = System.Drawing.Color.Red
        清除10_bt.Location = New System.Drawing.Point(2, 1)
        清除10_bt.Name = "清除10_bt"
        清除10_bt.Size = New System.Drawing.Size(23, 23)
        清除10_bt.UseVisualStyleBackColor = True
        Label95.AutoSize = True
        Label95.Location = New System.Drawing.Point(138, 154)
        Label95.Name = "Label95"
        Label95.Text = "至"
        租賃條件7結束_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件7結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件7結束_dtp.Location = New System.Drawing.Point(160, 151)
        租賃條件7結束_dtp.Name = "租賃條件7結束_dtp"
        租賃條件7結束_dtp.Size = New System.Drawing.Size(130, 23)
        Label93.AutoSize = True
        Label93.Location = New System.Drawing.Point(138, 129)
        Label93.Name = "Label93"
        Label93.Text = "至"
        租賃條件6結束_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件6結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件6結束_dtp.Location = New System.Drawing.Point(160, 126)
        租賃條件6結束_dtp.Name = "租賃條件6結束_dtp"
        租賃條件6結束_dtp.Size = New System.Drawing.Size(130, 23)
        Label91.AutoSize = True
        Label91.Location = New System.Drawing.Point(138, 104)
        Label91.Name = "Label91"
        Label91.Text = "至"
        租賃條件5結束_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件5結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件5結束_dtp.Location = New System.Drawing.Point(160, 101)
        租賃條件5結束_dtp.Name = "租賃條件5結束_dtp"
        租賃條件5結束_dtp.Size = New System.Drawing.Size(130, 23)
        Label89.AutoSize = True
        Label89.Location = New System.Drawing.Point(138, 79)
        Label89.Name = "Label89"
        Label89.Text = "至"
        租賃條件4結束_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件4結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件4結束_dtp.Location = New System.Drawing.Point(160, 76)
        租賃條件4結束_dtp.Name = "租賃條件4結束_dtp"
        租賃條件4結束_dtp.Size = New System.Drawing.Size(130, 23)
        Label87.AutoSize = True
        Label87.Location = New System.Drawing.Point(138, 54)
        Label87.Name = "Label87"
        Label87.Text = "至"
        租賃條件3結束_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件3結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件3結束_dtp.Location = New System.Drawing.Point(160, 51)
        租賃條件3結束_dtp.Name = "租賃條件3結束_dtp"
        租賃條件3結束_dtp.Size = New System.Drawing.Size(130, 23)
        Label85.AutoSize = True
        Label85.Location = New System.Drawing.Point(138, 29)
        Label85.Name = "Label85"
        Label85.Text = "至"
        租賃條件2結束_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件2結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件2結束_dtp.Location = New System.Drawing.Point(160, 26)
        租賃條件2結束_dtp.Name = "租賃條件2結束_dtp"
        租賃條件2結束_dtp.Size = New System.Drawing.Size(130, 23)
        Label84.AutoSize = True
        Label84.Location = New System.Drawing.Point(138, 4)
        Label84.Name = "Label84"
        Label84.Text = "至"
        租賃條件1結束_dtp.CustomFormat = "yyyy/MM/dd"
        租賃條件1結束_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        租賃條件1結束_dtp.Location = New System.Drawing.Point(160, 1)
        租賃條件1結束_dtp.Name = "租賃條件1結束_dtp"
        租賃條件1結束_dtp.Size = New System.Drawing.Size(130, 23)
        Label56.AutoSize = True
        Label56.Location = New System.Drawing.Point(3, 4)
        Label56.Name = "Label56"
        Label56.Text = "地址/地號"
        Label118.AutoSize = True
        Label118.Location = New System.Drawing.Point(3, 4)
        Label118.Name = "Label118"
        Label118.Text = "鄰近地址"
        地址1_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        地址1_tb.ReadOnly = True
        地址1_tb.Location = New System.Drawing.Point(70, 0)
        地址1_tb.Name = "地址1_tb"
        地址1_tb.Size = New System.Drawing.Size(525, 23)
        鄰近地址1_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        鄰近地址1_tb.ReadOnly = True
        鄰近地址1_tb.Location = New System.Drawing.Point(70, 0)
        鄰近地址1_tb.Name = "鄰近地址1_tb"
        鄰近地址1_tb.Size = New System.Drawing.Size(525, 23)
        Label119.AutoSize = True
        Label119.Location = New System.Drawing.Point(3, 4)
        Label119.Name = "Label119"
        Label119.Text = "地址/地號"
        Label120.AutoSize = True
        Label120.Location = New System.Drawing.Point(3, 27)
        Label120.Name = "Label120"
        Label120.Text = "鄰近地址"
        地址2_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        地址2_tb.ReadOnly = True
        地址2_tb.Location = New System.Drawing.Point(70, 0)
        地址2_tb.Name = "地址2_tb"
        地址2_tb.Size = New System.Drawing.Size(525, 23)
        鄰近地址2_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        鄰近地址2_tb.ReadOnly = True
        鄰近地址2_tb.Location = New System.Drawing.Point(70, 24)
        鄰近地址2_tb.Name = "鄰近地址2_tb"
        鄰近地址2_tb.Size = New System.Drawing.Size(525, 23)
        Label121.AutoSize = True
        Label121.Location = New System.Drawing.Point(3, 4)
        Label121.Name = "Label121"
        Label121.Text = "地址/地號"
        Label122.AutoSize = True
        Label122.Location = New System.Drawing.Point(3, 27)
        Label122.Name = "Label122"
        Label122.Text = "鄰近地址"
        地址3_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        地址3_tb.ReadOnly = True
        地址3_tb.Location = New System.Drawing.Point(70, 0)
        地址3_tb.Name = "地址3_tb"
        地址3_tb.Size = New System.Drawing.Size(525, 23)
        鄰近地址3_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        鄰近地址3_tb.ReadOnly = True
        鄰近地址3_tb.Location = New System.Drawing.Point(70, 24)
        鄰近地址3_tb.Name = "鄰近地址3_tb"
        鄰近地址3_tb.Size = New System.Drawing.Size(525, 23)
        清單1_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        清單1_dgv.BackgroundColor = System.Drawing.Color.White
        清單1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        清單1_dgv.Location = New System.Drawing.Point(0, 100)
        清單1_dgv.Name = "清單1_dgv"
        清單1_dgv.RowHeadersWidth = 5
        清單1_dgv.RowTemplate.Height = 24
        清單1_dgv.Size = New System.Drawing.Size(250, 580)
        Label18.AutoSize = True
        Label18.Location = New System.Drawing.Point(42, 11)
        Label18.Name = "Label18"
        Label18.Text = "案件摘要表"
        PictureBox3.TabStop = False
        PictureBox3.Location = New System.Drawing.Point(3, 3)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(34, 34)
        查詢1_bt.BackgroundImage = My.Resources.Resources.Search
        查詢1_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        查詢1_bt.Location = New System.Drawing.Point(210, 2)
        查詢1_bt.Name = "查詢1_bt"
        查詢1_bt.Size = New System.Drawing.Size(36, 26)
        查詢1_bt.UseVisualStyleBackColor = True
        關鍵字_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        關鍵字_tb.Location = New System.Drawing.Point(60, 31)
        關鍵字_tb.Name = "關鍵字_tb"
        關鍵字_tb.Size = New System.Drawing.Size(186, 23)
        Label19.AutoSize = True
        Label19.Location = New System.Drawing.Point(3, 7)
        Label19.Name = "Label19"
        Label19.Text = "使用用途"
        分類1_cb.FormattingEnabled = True
        分類1_cb.Location = New System.Drawing.Point(60, 3)
        分類1_cb.Name = "分類1_cb"
        分類1_cb.Size = New System.Drawing.Size(145, 24)
        製錶_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        製錶_tb.ReadOnly = True
        製錶_tb.Location = New System.Drawing.Point(295, 8)
        製錶_tb.Name = "製錶_tb"
        製錶_tb.Size = New System.Drawing.Size(100, 23)
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(245, 12)
        Label22.Name = "Label22"
        Label22.Text = "製表人"
        流水號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        流水號_tb.ReadOnly = True
        流水號_tb.Location = New System.Drawing.Point(65, 8)
        流水號_tb.Name = "流水號_tb"
        流水號_tb.Size = New System.Drawing.Size(170, 23)
        Label20.AutoSize = True
        Label20.Location = New System.Drawing.Point(3, 12)
        Label20.Name = "Label20"
        Label20.Text = "單據編號"
        列印_bt.BackgroundImage = My.Resources.Resources.print
        列印_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        列印_bt.Location = New System.Drawing.Point(530, 2)
        列印_bt.Name = "列印_bt"
        列印_bt.Size = New System.Drawing.Size(35, 35)
        列印_bt.UseVisualStyleBackColor = True
        刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        刪除_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        刪除_bt.Location = New System.Drawing.Point(490, 2)
        刪除_bt.Name = "刪除_bt"
        刪除_bt.Size = New System.Drawing.Size(35, 35)
        刪除_bt.UseVisualStyleBackColor = True
        確認新增_bt.BackgroundImage = My.Resources.Resources.SAVER
        確認新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        確認新增_bt.Location = New System.Drawing.Point(450, 2)
        確認新增_bt.Name = "確認新增_bt"
        確認新增_bt.Size = New System.Drawing.Size(35, 35)
        確認新增_bt.UseVisualStyleBackColor = True
        新增_bt.BackgroundImage = My.Resources.Resources.add_2
        新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        新增_bt.Location = New System.Drawing.Point(410, 2)
        新增_bt.Name = "新增_bt"
        新增_bt.Size = New System.Drawing.Size(35, 35)
        新增_bt.UseVisualStyleBackColor = True
        地主_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        地主_tb.Location = New System.Drawing.Point(84, 1)
        地主_tb.Name = "地主_tb"
        地主_tb.Size = New System.Drawing.Size(210, 23)
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(3, 4)
        Label2.Name = "Label2"
        Label2.Text = "地      主"
        地址_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        地址_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        地址_tb.Location = New System.Drawing.Point(70, 2)
        地址_tb.Name = "地址_tb"
        地址_tb.Size = New System.Drawing.Size(537, 23)
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(4, 6)
        Label1.Name = "Label1"
        Label1.Text = "地址/地號"
        土地刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        土地刪除_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        土地刪除_bt.Location = New System.Drawing.Point(33, 1)
        土地刪除_bt.Name = "土地刪除_bt"
        土地刪除_bt.Size = New System.Drawing.Size(28, 28)
        土地刪除_bt.UseVisualStyleBackColor = True
        土地新增_bt.BackgroundImage = My.Resources.Resources.add_2
        土地新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        土地新增_bt.Location = New System.Drawing.Point(3, 1)
        土地新增_bt.Name = "土地新增_bt"
        土地新增_bt.Size = New System.Drawing.Size(28, 28)
        土地新增_bt.UseVisualStyleBackColor = True
        土地_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        土地_dgv.BackgroundColor = System.Drawing.Color.White
        土地_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        土地_dgv.Location = New System.Drawing.Point(3, 32)
        土地_dgv.Name = "土地_dgv"
        土地_dgv.RowHeadersWidth = 5
        土地_dgv.RowTemplate.Height = 24
        土地_dgv.Size = New System.Drawing.Size(600, 80)
        月坪租金_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        月坪租金_nud.Location = New System.Drawing.Point(78, 1)
        月坪租金_nud.Name = "月坪租金_nud"
        月坪租金_nud.Size = New System.Drawing.Size(210, 23)
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(3, 4)
        Label7.Name = "Label7"
        Label7.Text = "每坪月租"
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(240, 4)
        Label6.Name = "Label6"
        Label6.Text = "年"
        土地租金_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        土地租金_nud.Location = New System.Drawing.Point(84, 1)
        土地租金_nud.Name = "土地租金_nud"
        土地租金_nud.Size = New System.Drawing.Size(210, 23)
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(3, 4)
        Label5.Name = "Label5"
        Label5.Text = "土地月租"
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(3, 4)
        Label4.Name = "Label4"
        Label4.Text = "土地租期"
        土地租期_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        土地租期_nud.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        土地租期_nud.Location = New System.Drawing.Point(84, 1)
        土地租期_nud.Name = "土地租期_nud"
        土地租期_nud.Size = New System.Drawing.Size(150, 23)
        保證金_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        保證金_nud.Location = New System.Drawing.Point(78, 1)
        保證金_nud.Name = "保證金_nud"
        保證金_nud.Size = New System.Drawing.Size(150, 23)
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(3, 4)
        Label9.Name = "Label9"
        Label9.Text = "押金/保證金"
        保證月_nud.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        保證月_nud.Location = New System.Drawing.Point(84, 1)
        保證月_nud.Name = "保證月_nud"
        保證月_nud.Size = New System.Drawing.Size(210, 23)
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(3, 4)
        Label8.Name = "Label8"
        Label8.Text = "保證月"
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(3, 4)
        Label23.Name = "Label23"
        Label23.Text = "租賃條件"
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(4, 158)
        Label24.Name = "Label24"
        Label24.Text = "備      註"
        計算分流1.Enabled = False
        計算分流2.Enabled = False
        開啟檔案.FileName = ""
        承租狀態_cb.Items.AddRange(New Object() {"S:已簽正式約", "H:已簽意向書及付訂金", "A:房客開發人員評估確度高,一個月內可簽約", "B:房客開發評估中", "F:房客無意願"})
        InitializeComponentPart2()
        ClientSize = New System.Drawing.Size(1484, 680)
        Controls.Add(視窗2_pl)
        Controls.Add(TabControl1)
        Controls.Add(Panel4)
        Controls.Add(清單1_dgv)
        Controls.Add(Panel5)
        Controls.Add(Panel3)
        Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        KeyPreview = True
        Name = "案件摘要表"
        Text = "案件摘要表"
        ResumeLayout(False)
    End Sub

End Class
