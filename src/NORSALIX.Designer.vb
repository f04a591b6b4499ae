Partial Class NORSALIX
    Inherits System.Windows.Forms.Form

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.業務管理系統_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.客戶資料表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.洽談日報表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.客戶資料轉移_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.案場清單_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.案件管理系統_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.案件摘要表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.太陽能資訊表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.工務管理系統_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.報修單_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.文件管理系統_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.文件_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.公函_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.公函審核_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.人事管理系統_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.到離職管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ID卡配置設定_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.公司組織結構_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.休假申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.休假核准_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.休假歷史紀錄_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.行事曆請假_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.加班申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.加班核准_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.加班申請資料_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.國定假日設定_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.考勤明細表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統設定_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.個人帳號管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.系統使用者管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統權限預設表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統組織架構設定_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.部門權限設定_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統組織結構與權限設定_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.系統通用變數管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統編碼規則_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.系統對應電腦註冊_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統執行檔版本管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TESTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.著作權_tss = New System.Windows.Forms.ToolStripStatusLabel()
        Me.執行進度_tss = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.合計_TSSL = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.流程空間_p = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.客戶資料表_bt = New System.Windows.Forms.Button()
        Me.客戶資料表_pb = New System.Windows.Forms.PictureBox()
        Me.洽談日報表_bt = New System.Windows.Forms.Button()
        Me.洽談日報表_pb = New System.Windows.Forms.PictureBox()
        Me.案場清單_bt = New System.Windows.Forms.Button()
        Me.案場清單_pb = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.客戶資料轉移_bt = New System.Windows.Forms.Button()
        Me.客戶資料轉移_pt = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.案件摘要表_bt = New System.Windows.Forms.Button()
        Me.案件摘要表_pt = New System.Windows.Forms.PictureBox()
        Me.太陽能資訊表_bt = New System.Windows.Forms.Button()
        Me.太陽能資訊表_pb = New System.Windows.Forms.PictureBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.報修單_bt = New System.Windows.Forms.Button()
        Me.報修單_pb = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.公函_bt = New System.Windows.Forms.Button()
        Me.公函_pb = New System.Windows.Forms.PictureBox()
        Me.公函審核_bt = New System.Windows.Forms.Button()
        Me.公函審核_pb = New System.Windows.Forms.PictureBox()
        Me.文件_bt = New System.Windows.Forms.Button()
        Me.文件_pb = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.休假申請_bt = New System.Windows.Forms.Button()
        Me.休假申請_pb = New System.Windows.Forms.PictureBox()
        Me.休假核准_bt = New System.Windows.Forms.Button()
        Me.休假核准_pb = New System.Windows.Forms.PictureBox()
        Me.休假歷史紀錄_bt = New System.Windows.Forms.Button()
        Me.休假歷史紀錄_pb = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.行事曆請假_bt = New System.Windows.Forms.Button()
        Me.行事曆請假_pb = New System.Windows.Forms.PictureBox()
        Me.國定假日設定_bt = New System.Windows.Forms.Button()
        Me.國定假日設定_pb = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.加班申請_bt = New System.Windows.Forms.Button()
        Me.加班申請_pb = New System.Windows.Forms.PictureBox()
        Me.加班核准_bt = New System.Windows.Forms.Button()
        Me.加班核准_pb = New System.Windows.Forms.PictureBox()
        Me.加班申請資料_bt = New System.Windows.Forms.Button()
        Me.加班申請資料_pb = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.考勤明細表_bt = New System.Windows.Forms.Button()
        Me.考勤明細表_pb = New System.Windows.Forms.PictureBox()
        Me.到離職管理_bt = New System.Windows.Forms.Button()
        Me.到離職管理_pb = New System.Windows.Forms.PictureBox()
        Me.ID卡配置設定_bt = New System.Windows.Forms.Button()
        Me.ID卡配置設定_pb = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.公司組織結構_bt = New System.Windows.Forms.Button()
        Me.公司組織結構_pb = New System.Windows.Forms.PictureBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.個人帳號管理_bt = New System.Windows.Forms.Button()
        Me.個人帳號管理_pb = New System.Windows.Forms.PictureBox()
        Me.系統使用者管理_bt = New System.Windows.Forms.Button()
        Me.系統使用者管理_pb = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.系統權限預設表_bt = New System.Windows.Forms.Button()
        Me.系統權限預設表_pb = New System.Windows.Forms.PictureBox()
        Me.部門權限設定_bt = New System.Windows.Forms.Button()
        Me.部門權限設定_pb = New System.Windows.Forms.PictureBox()
        Me.系統組織結構與權限設定_bt = New System.Windows.Forms.Button()
        Me.系統組織結構與權限設定_pb = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.系統組織架構設定_bt = New System.Windows.Forms.Button()
        Me.系統組織架構設定_pb = New System.Windows.Forms.PictureBox()
        Me.系統通用變數管理_bt = New System.Windows.Forms.Button()
        Me.系統通用變數管理_pb = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.系統對應電腦註冊_bt = New System.Windows.Forms.Button()
        Me.系統對應電腦註冊_pb = New System.Windows.Forms.PictureBox()
        Me.系統執行檔版本管理_bt = New System.Windows.Forms.Button()
        Me.系統執行檔版本管理_pb = New System.Windows.Forms.PictureBox()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.流程空間_p.SuspendLayout()
        CType(Me.客戶資料表_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.洽談日報表_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.案場清單_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.客戶資料轉移_pt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.案件摘要表_pt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.太陽能資訊表_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.報修單_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.公函_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.公函審核_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.文件_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.休假申請_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.休假核准_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.休假歷史紀錄_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.行事曆請假_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.國定假日設定_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.加班申請_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.加班核准_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.加班申請資料_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.考勤明細表_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.到離職管理_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ID卡配置設定_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.公司組織結構_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.個人帳號管理_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.系統使用者管理_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.系統權限預設表_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.部門權限設定_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.系統組織結構與權限設定_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.系統組織架構設定_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.系統通用變數管理_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.系統對應電腦註冊_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.系統執行檔版本管理_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.業務管理系統_tsm, Me.案件管理系統_tsm, Me.工務管理系統_tsm, Me.文件管理系統_tsm, Me.人事管理系統_tsm, Me.系統設定_tsm, Me.WindowsMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1264, 24)
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Text = "檔案(&F)"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "結束(&X)"
        '
        '業務管理系統_tsm
        '
        Me.業務管理系統_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.客戶資料表_tsm, Me.洽談日報表_tsm, Me.ToolStripSeparator7, Me.客戶資料轉移_tsm, Me.案場清單_tsm})
        Me.業務管理系統_tsm.Name = "業務管理系統_tsm"
        Me.業務管理系統_tsm.Text = "業務管理系統"
        Me.客戶資料表_tsm.Name = "客戶資料表_tsm"
        Me.客戶資料表_tsm.Text = "客戶資料表"
        Me.洽談日報表_tsm.Name = "洽談日報表_tsm"
        Me.洽談日報表_tsm.Text = "洽談日報表"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.客戶資料轉移_tsm.Name = "客戶資料轉移_tsm"
        Me.客戶資料轉移_tsm.Text = "客戶資料轉移"
        Me.案場清單_tsm.Name = "案場清單_tsm"
        Me.案場清單_tsm.Text = "案場清單"
        '
        '案件管理系統_tsm
        '
        Me.案件管理系統_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.案件摘要表_tsm, Me.ToolStripSeparator6, Me.太陽能資訊表_tsm})
        Me.案件管理系統_tsm.Name = "案件管理系統_tsm"
        Me.案件管理系統_tsm.Text = "案件管理系統"
        Me.案件摘要表_tsm.Name = "案件摘要表_tsm"
        Me.案件摘要表_tsm.Text = "案件摘要表"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.太陽能資訊表_tsm.Name = "太陽能資訊表_tsm"
        Me.太陽能資訊表_tsm.Text = "太陽能資訊表"
        '
        '工務管理系統_tsm
        '
        Me.工務管理系統_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.報修單_tsm})
        Me.工務管理系統_tsm.Name = "工務管理系統_tsm"
        Me.工務管理系統_tsm.Text = "工務管理系統"
        Me.報修單_tsm.Name = "報修單_tsm"
        Me.報修單_tsm.Text = "報修單"
        '
        '文件管理系統_tsm
        '
        Me.文件管理系統_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件_tsm, Me.ToolStripSeparator5, Me.公函_tsm, Me.公函審核_tsm})
        Me.文件管理系統_tsm.Name = "文件管理系統_tsm"
        Me.文件管理系統_tsm.Text = "文件管理系統"
        Me.文件_tsm.Name = "文件_tsm"
        Me.文件_tsm.Text = "文件"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.公函_tsm.Name = "公函_tsm"
        Me.公函_tsm.Text = "公函"
        Me.公函審核_tsm.Name = "公函審核_tsm"
        Me.公函審核_tsm.Text = "公函審核"
        '
        '人事管理系統_tsm
        '
        Me.人事管理系統_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.到離職管理_tsm, Me.ID卡配置設定_tsm, Me.公司組織結構_tsm, Me.ToolStripSeparator8, Me.休假申請_tsm, Me.休假核准_tsm, Me.休假歷史紀錄_tsm, Me.行事曆請假_tsm, Me.ToolStripSeparator9, Me.加班申請_tsm, Me.加班核准_tsm, Me.加班申請資料_tsm, Me.ToolStripSeparator10, Me.國定假日設定_tsm, Me.考勤明細表_tsm})
        Me.人事管理系統_tsm.Name = "人事管理系統_tsm"
        Me.人事管理系統_tsm.Text = "人事管理系統"
        Me.到離職管理_tsm.Name = "到離職管理_tsm"
        Me.到離職管理_tsm.Text = "到離職管理"
        Me.ID卡配置設定_tsm.Name = "ID卡配置設定_tsm"
        Me.ID卡配置設定_tsm.Text = "ID卡配置設定"
        Me.公司組織結構_tsm.Name = "公司組織結構_tsm"
        Me.公司組織結構_tsm.Text = "公司組織結構"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.休假申請_tsm.Name = "休假申請_tsm"
        Me.休假申請_tsm.Text = "休假申請"
        Me.休假核准_tsm.Name = "休假核准_tsm"
        Me.休假核准_tsm.Text = "休假核准"
        Me.休假歷史紀錄_tsm.Name = "休假歷史紀錄_tsm"
        Me.休假歷史紀錄_tsm.Text = "休假歷史紀錄"
        Me.行事曆請假_tsm.Name = "行事曆請假_tsm"
        Me.行事曆請假_tsm.Text = "行事曆請假"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.加班申請_tsm.Name = "加班申請_tsm"
        Me.加班申請_tsm.Text = "加班申請"
        Me.加班核准_tsm.Name = "加班核准_tsm"
        Me.加班核准_tsm.Text = "加班核准"
        Me.加班申請資料_tsm.Name = "加班申請資料_tsm"
        Me.加班申請資料_tsm.Text = "加班申請資料"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.國定假日設定_tsm.Name = "國定假日設定_tsm"
        Me.國定假日設定_tsm.Text = "國定假日設定"
        Me.考勤明細表_tsm.Name = "考勤明細表_tsm"
        Me.考勤明細表_tsm.Text = "考勤明細表"
        '
        '系統設定_tsm
        '
        Me.系統設定_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.個人帳號管理_tsm, Me.ToolStripSeparator1, Me.系統使用者管理_tsm, Me.系統權限預設表_tsm, Me.系統組織架構設定_tsm, Me.部門權限設定_tsm, Me.系統組織結構與權限設定_tsm, Me.ToolStripSeparator2, Me.系統通用變數管理_tsm, Me.系統編碼規則_tsm, Me.ToolStripSeparator3, Me.系統對應電腦註冊_tsm, Me.系統執行檔版本管理_tsm, Me.ToolStripSeparator4, Me.TESTToolStripMenuItem})
        Me.系統設定_tsm.Name = "系統設定_tsm"
        Me.系統設定_tsm.Text = "系統設定"
        Me.個人帳號管理_tsm.Name = "個人帳號管理_tsm"
        Me.個人帳號管理_tsm.Text = "個人帳號管理"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.系統使用者管理_tsm.Name = "系統使用者管理_tsm"
        Me.系統使用者管理_tsm.Text = "系統使用者管理"
        Me.系統權限預設表_tsm.Name = "系統權限預設表_tsm"
        Me.系統權限預設表_tsm.Text = "系統權限預設表"
        Me.系統組織架構設定_tsm.Name = "系統組織架構設定_tsm"
        Me.系統組織架構設定_tsm.Text = "系統組織架構設定"
        Me.部門權限設定_tsm.Name = "部門權限設定_tsm"
        Me.部門權限設定_tsm.Text = "部門權限設定"
        Me.系統組織結構與權限設定_tsm.Name = "系統組織結構與權限設定_tsm"
        Me.系統組織結構與權限設定_tsm.Text = "系統組織結構與權限設定"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.系統通用變數管理_tsm.Name = "系統通用變數管理_tsm"
        Me.系統通用變數管理_tsm.Text = "系統通用變數管理"
        Me.系統編碼規則_tsm.Name = "系統編碼規則_tsm"
        Me.系統編碼規則_tsm.Text = "系統編碼規則"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.系統對應電腦註冊_tsm.Name = "系統對應電腦註冊_tsm"
        Me.系統對應電腦註冊_tsm.Text = "系統對應電腦註冊"
        Me.系統執行檔版本管理_tsm.Name = "系統執行檔版本管理_tsm"
        Me.系統執行檔版本管理_tsm.Text = "系統執行檔版本管理"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.TESTToolStripMenuItem.Name = "TESTToolStripMenuItem"
        Me.TESTToolStripMenuItem.Text = "TEST"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Text = "視窗(&W)"
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Text = "開新視窗(&N)"
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Text = "重疊顯示(&C)"
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Text = "垂直並排(&V)"
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Text = "水平並排(&H)"
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Text = "全部關閉(&L)"
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Text = "排列圖示(&A)"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.著作權_tss, Me.執行進度_tss, Me.ToolStripProgressBar1, Me.合計_TSSL})
        Me.StatusStrip.Name = "StatusStrip"
        Me.著作權_tss.Name = "著作權_tss"
        Me.執行進度_tss.Name = "執行進度_tss"
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.合計_TSSL.Name = "合計_TSSL"
        Me.著作權_tss.Text = "NORSALIX"
        Me.執行進度_tss.Text = ""
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        Me.合計_TSSL.Text = ""
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        '流程空間_p
        '
        Me.流程空間_p.Controls.Add(Me.系統執行檔版本管理_pb)
        Me.流程空間_p.Controls.Add(Me.系統執行檔版本管理_bt)
        Me.流程空間_p.Controls.Add(Me.系統對應電腦註冊_pb)
        Me.流程空間_p.Controls.Add(Me.系統對應電腦註冊_bt)
        Me.流程空間_p.Controls.Add(Me.Label14)
        Me.流程空間_p.Controls.Add(Me.系統通用變數管理_pb)
        Me.流程空間_p.Controls.Add(Me.系統通用變數管理_bt)
        Me.流程空間_p.Controls.Add(Me.系統組織架構設定_pb)
        Me.流程空間_p.Controls.Add(Me.系統組織架構設定_bt)
        Me.流程空間_p.Controls.Add(Me.Label13)
        Me.流程空間_p.Controls.Add(Me.系統組織結構與權限設定_pb)
        Me.流程空間_p.Controls.Add(Me.系統組織結構與權限設定_bt)
        Me.流程空間_p.Controls.Add(Me.部門權限設定_pb)
        Me.流程空間_p.Controls.Add(Me.部門權限設定_bt)
        Me.流程空間_p.Controls.Add(Me.系統權限預設表_pb)
        Me.流程空間_p.Controls.Add(Me.系統權限預設表_bt)
        Me.流程空間_p.Controls.Add(Me.Label12)
        Me.流程空間_p.Controls.Add(Me.系統使用者管理_pb)
        Me.流程空間_p.Controls.Add(Me.系統使用者管理_bt)
        Me.流程空間_p.Controls.Add(Me.個人帳號管理_pb)
        Me.流程空間_p.Controls.Add(Me.個人帳號管理_bt)
        Me.流程空間_p.Controls.Add(Me.Label11)
        Me.流程空間_p.Controls.Add(Me.PictureBox12)
        Me.流程空間_p.Controls.Add(Me.Button12)
        Me.流程空間_p.Controls.Add(Me.公司組織結構_pb)
        Me.流程空間_p.Controls.Add(Me.公司組織結構_bt)
        Me.流程空間_p.Controls.Add(Me.Label10)
        Me.流程空間_p.Controls.Add(Me.ID卡配置設定_pb)
        Me.流程空間_p.Controls.Add(Me.ID卡配置設定_bt)
        Me.流程空間_p.Controls.Add(Me.到離職管理_pb)
        Me.流程空間_p.Controls.Add(Me.到離職管理_bt)
        Me.流程空間_p.Controls.Add(Me.考勤明細表_pb)
        Me.流程空間_p.Controls.Add(Me.考勤明細表_bt)
        Me.流程空間_p.Controls.Add(Me.Label9)
        Me.流程空間_p.Controls.Add(Me.加班申請資料_pb)
        Me.流程空間_p.Controls.Add(Me.加班申請資料_bt)
        Me.流程空間_p.Controls.Add(Me.加班核准_pb)
        Me.流程空間_p.Controls.Add(Me.加班核准_bt)
        Me.流程空間_p.Controls.Add(Me.加班申請_pb)
        Me.流程空間_p.Controls.Add(Me.加班申請_bt)
        Me.流程空間_p.Controls.Add(Me.Label8)
        Me.流程空間_p.Controls.Add(Me.國定假日設定_pb)
        Me.流程空間_p.Controls.Add(Me.國定假日設定_bt)
        Me.流程空間_p.Controls.Add(Me.行事曆請假_pb)
        Me.流程空間_p.Controls.Add(Me.行事曆請假_bt)
        Me.流程空間_p.Controls.Add(Me.Label7)
        Me.流程空間_p.Controls.Add(Me.休假歷史紀錄_pb)
        Me.流程空間_p.Controls.Add(Me.休假歷史紀錄_bt)
        Me.流程空間_p.Controls.Add(Me.休假核准_pb)
        Me.流程空間_p.Controls.Add(Me.休假核准_bt)
        Me.流程空間_p.Controls.Add(Me.休假申請_pb)
        Me.流程空間_p.Controls.Add(Me.休假申請_bt)
        Me.流程空間_p.Controls.Add(Me.Label6)
        Me.流程空間_p.Controls.Add(Me.文件_pb)
        Me.流程空間_p.Controls.Add(Me.文件_bt)
        Me.流程空間_p.Controls.Add(Me.公函審核_pb)
        Me.流程空間_p.Controls.Add(Me.公函審核_bt)
        Me.流程空間_p.Controls.Add(Me.公函_pb)
        Me.流程空間_p.Controls.Add(Me.公函_bt)
        Me.流程空間_p.Controls.Add(Me.Label5)
        Me.流程空間_p.Controls.Add(Me.報修單_pb)
        Me.流程空間_p.Controls.Add(Me.報修單_bt)
        Me.流程空間_p.Controls.Add(Me.Label4)
        Me.流程空間_p.Controls.Add(Me.PictureBox20)
        Me.流程空間_p.Controls.Add(Me.Button20)
        Me.流程空間_p.Controls.Add(Me.太陽能資訊表_pb)
        Me.流程空間_p.Controls.Add(Me.太陽能資訊表_bt)
        Me.流程空間_p.Controls.Add(Me.案件摘要表_pt)
        Me.流程空間_p.Controls.Add(Me.案件摘要表_bt)
        Me.流程空間_p.Controls.Add(Me.Label3)
        Me.流程空間_p.Controls.Add(Me.客戶資料轉移_pt)
        Me.流程空間_p.Controls.Add(Me.客戶資料轉移_bt)
        Me.流程空間_p.Controls.Add(Me.Label2)
        Me.流程空間_p.Controls.Add(Me.案場清單_pb)
        Me.流程空間_p.Controls.Add(Me.案場清單_bt)
        Me.流程空間_p.Controls.Add(Me.洽談日報表_pb)
        Me.流程空間_p.Controls.Add(Me.洽談日報表_bt)
        Me.流程空間_p.Controls.Add(Me.客戶資料表_pb)
        Me.流程空間_p.Controls.Add(Me.客戶資料表_bt)
        Me.流程空間_p.Controls.Add(Me.Label1)
        Me.流程空間_p.Dock = System.Windows.Forms.DockStyle.Fill
        Me.流程空間_p.Name = "流程空間_p"
        Me.流程空間_p.Size = New System.Drawing.Size(1264, 715)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "業務管理"
        Me.客戶資料表_pb.Location = New System.Drawing.Point(20, 50)
        Me.客戶資料表_pb.Name = "客戶資料表_pb"
        Me.客戶資料表_pb.Size = New System.Drawing.Size(45, 45)
        Me.客戶資料表_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.客戶資料表_pb.TabStop = False
        Me.客戶資料表_bt.Location = New System.Drawing.Point(70, 50)
        Me.客戶資料表_bt.Name = "客戶資料表_bt"
        Me.客戶資料表_bt.Size = New System.Drawing.Size(135, 45)
        Me.客戶資料表_bt.TabIndex = 0
        Me.客戶資料表_bt.Text = "客戶資料表"
        Me.客戶資料表_bt.UseVisualStyleBackColor = True
        Me.洽談日報表_pb.Location = New System.Drawing.Point(215, 50)
        Me.洽談日報表_pb.Name = "洽談日報表_pb"
        Me.洽談日報表_pb.Size = New System.Drawing.Size(45, 45)
        Me.洽談日報表_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.洽談日報表_pb.TabStop = False
        Me.洽談日報表_bt.Location = New System.Drawing.Point(265, 50)
        Me.洽談日報表_bt.Name = "洽談日報表_bt"
        Me.洽談日報表_bt.Size = New System.Drawing.Size(135, 45)
        Me.洽談日報表_bt.TabIndex = 1
        Me.洽談日報表_bt.Text = "洽談日報表"
        Me.洽談日報表_bt.UseVisualStyleBackColor = True
        Me.案場清單_pb.Location = New System.Drawing.Point(410, 50)
        Me.案場清單_pb.Name = "案場清單_pb"
        Me.案場清單_pb.Size = New System.Drawing.Size(45, 45)
        Me.案場清單_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.案場清單_pb.TabStop = False
        Me.案場清單_bt.Location = New System.Drawing.Point(460, 50)
        Me.案場清單_bt.Name = "案場清單_bt"
        Me.案場清單_bt.Size = New System.Drawing.Size(135, 45)
        Me.案場清單_bt.TabIndex = 2
        Me.案場清單_bt.Text = "案場清單"
        Me.案場清單_bt.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(20, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "客戶資料"
        Me.客戶資料轉移_pt.Location = New System.Drawing.Point(20, 145)
        Me.客戶資料轉移_pt.Name = "客戶資料轉移_pt"
        Me.客戶資料轉移_pt.Size = New System.Drawing.Size(45, 45)
        Me.客戶資料轉移_pt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.客戶資料轉移_pt.TabStop = False
        Me.客戶資料轉移_bt.Location = New System.Drawing.Point(70, 145)
        Me.客戶資料轉移_bt.Name = "客戶資料轉移_bt"
        Me.客戶資料轉移_bt.Size = New System.Drawing.Size(135, 45)
        Me.客戶資料轉移_bt.TabIndex = 3
        Me.客戶資料轉移_bt.Text = "客戶資料轉移"
        Me.客戶資料轉移_bt.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(20, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.Text = "案件管理"
        Me.案件摘要表_pt.Location = New System.Drawing.Point(20, 240)
        Me.案件摘要表_pt.Name = "案件摘要表_pt"
        Me.案件摘要表_pt.Size = New System.Drawing.Size(45, 45)
        Me.案件摘要表_pt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.案件摘要表_pt.TabStop = False
        Me.案件摘要表_bt.Location = New System.Drawing.Point(70, 240)
        Me.案件摘要表_bt.Name = "案件摘要表_bt"
        Me.案件摘要表_bt.Size = New System.Drawing.Size(135, 45)
        Me.案件摘要表_bt.TabIndex = 4
        Me.案件摘要表_bt.Text = "案件摘要表"
        Me.案件摘要表_bt.UseVisualStyleBackColor = True
        Me.太陽能資訊表_pb.Location = New System.Drawing.Point(215, 240)
        Me.太陽能資訊表_pb.Name = "太陽能資訊表_pb"
        Me.太陽能資訊表_pb.Size = New System.Drawing.Size(45, 45)
        Me.太陽能資訊表_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.太陽能資訊表_pb.TabStop = False
        Me.太陽能資訊表_bt.Location = New System.Drawing.Point(265, 240)
        Me.太陽能資訊表_bt.Name = "太陽能資訊表_bt"
        Me.太陽能資訊表_bt.Size = New System.Drawing.Size(135, 45)
        Me.太陽能資訊表_bt.TabIndex = 5
        Me.太陽能資訊表_bt.Text = "太陽能資訊表"
        Me.太陽能資訊表_bt.UseVisualStyleBackColor = True
        Me.PictureBox20.Location = New System.Drawing.Point(410, 240)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(45, 45)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox20.TabStop = False
        Me.Button20.Location = New System.Drawing.Point(460, 240)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(135, 45)
        Me.Button20.TabIndex = 6
        Me.Button20.Text = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(20, 305)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.Text = "工務管理"
        Me.報修單_pb.Location = New System.Drawing.Point(20, 335)
        Me.報修單_pb.Name = "報修單_pb"
        Me.報修單_pb.Size = New System.Drawing.Size(45, 45)
        Me.報修單_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.報修單_pb.TabStop = False
        Me.報修單_bt.Location = New System.Drawing.Point(70, 335)
        Me.報修單_bt.Name = "報修單_bt"
        Me.報修單_bt.Size = New System.Drawing.Size(135, 45)
        Me.報修單_bt.TabIndex = 7
        Me.報修單_bt.Text = "報修單"
        Me.報修單_bt.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(20, 400)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.Text = "文件管理"
        Me.公函_pb.Location = New System.Drawing.Point(20, 430)
        Me.公函_pb.Name = "公函_pb"
        Me.公函_pb.Size = New System.Drawing.Size(45, 45)
        Me.公函_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.公函_pb.TabStop = False
        Me.公函_bt.Location = New System.Drawing.Point(70, 430)
        Me.公函_bt.Name = "公函_bt"
        Me.公函_bt.Size = New System.Drawing.Size(135, 45)
        Me.公函_bt.TabIndex = 8
        Me.公函_bt.Text = "公函"
        Me.公函_bt.UseVisualStyleBackColor = True
        Me.公函審核_pb.Location = New System.Drawing.Point(215, 430)
        Me.公函審核_pb.Name = "公函審核_pb"
        Me.公函審核_pb.Size = New System.Drawing.Size(45, 45)
        Me.公函審核_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.公函審核_pb.TabStop = False
        Me.公函審核_bt.Location = New System.Drawing.Point(265, 430)
        Me.公函審核_bt.Name = "公函審核_bt"
        Me.公函審核_bt.Size = New System.Drawing.Size(135, 45)
        Me.公函審核_bt.TabIndex = 9
        Me.公函審核_bt.Text = "公函審核"
        Me.公函審核_bt.UseVisualStyleBackColor = True
        Me.文件_pb.Location = New System.Drawing.Point(410, 430)
        Me.文件_pb.Name = "文件_pb"
        Me.文件_pb.Size = New System.Drawing.Size(45, 45)
        Me.文件_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.文件_pb.TabStop = False
        Me.文件_bt.Location = New System.Drawing.Point(460, 430)
        Me.文件_bt.Name = "文件_bt"
        Me.文件_bt.Size = New System.Drawing.Size(135, 45)
        Me.文件_bt.TabIndex = 10
        Me.文件_bt.Text = "文件"
        Me.文件_bt.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(20, 495)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.Text = "請假"
        Me.休假申請_pb.Location = New System.Drawing.Point(20, 525)
        Me.休假申請_pb.Name = "休假申請_pb"
        Me.休假申請_pb.Size = New System.Drawing.Size(45, 45)
        Me.休假申請_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.休假申請_pb.TabStop = False
        Me.休假申請_bt.Location = New System.Drawing.Point(70, 525)
        Me.休假申請_bt.Name = "休假申請_bt"
        Me.休假申請_bt.Size = New System.Drawing.Size(135, 45)
        Me.休假申請_bt.TabIndex = 11
        Me.休假申請_bt.Text = "休假申請"
        Me.休假申請_bt.UseVisualStyleBackColor = True
        Me.休假核准_pb.Location = New System.Drawing.Point(215, 525)
        Me.休假核准_pb.Name = "休假核准_pb"
        Me.休假核准_pb.Size = New System.Drawing.Size(45, 45)
        Me.休假核准_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.休假核准_pb.TabStop = False
        Me.休假核准_bt.Location = New System.Drawing.Point(265, 525)
        Me.休假核准_bt.Name = "休假核准_bt"
        Me.休假核准_bt.Size = New System.Drawing.Size(135, 45)
        Me.休假核准_bt.TabIndex = 12
        Me.休假核准_bt.Text = "休假核准"
        Me.休假核准_bt.UseVisualStyleBackColor = True
        Me.休假歷史紀錄_pb.Location = New System.Drawing.Point(410, 525)
        Me.休假歷史紀錄_pb.Name = "休假歷史紀錄_pb"
        Me.休假歷史紀錄_pb.Size = New System.Drawing.Size(45, 45)
        Me.休假歷史紀錄_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.休假歷史紀錄_pb.TabStop = False
        Me.休假歷史紀錄_bt.Location = New System.Drawing.Point(460, 525)
        Me.休假歷史紀錄_bt.Name = "休假歷史紀錄_bt"
        Me.休假歷史紀錄_bt.Size = New System.Drawing.Size(135, 45)
        Me.休假歷史紀錄_bt.TabIndex = 13
        Me.休假歷史紀錄_bt.Text = "休假歷史紀錄"
        Me.休假歷史紀錄_bt.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(20, 590)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.Text = "行事曆"
        Me.行事曆請假_pb.Location = New System.Drawing.Point(20, 620)
        Me.行事曆請假_pb.Name = "行事曆請假_pb"
        Me.行事曆請假_pb.Size = New System.Drawing.Size(45, 45)
        Me.行事曆請假_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.行事曆請假_pb.TabStop = False
        Me.行事曆請假_bt.Location = New System.Drawing.Point(70, 620)
        Me.行事曆請假_bt.Name = "行事曆請假_bt"
        Me.行事曆請假_bt.Size = New System.Drawing.Size(135, 45)
        Me.行事曆請假_bt.TabIndex = 14
        Me.行事曆請假_bt.Text = "行事曆請假"
        Me.行事曆請假_bt.UseVisualStyleBackColor = True
        Me.國定假日設定_pb.Location = New System.Drawing.Point(215, 620)
        Me.國定假日設定_pb.Name = "國定假日設定_pb"
        Me.國定假日設定_pb.Size = New System.Drawing.Size(45, 45)
        Me.國定假日設定_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.國定假日設定_pb.TabStop = False
        Me.國定假日設定_bt.Location = New System.Drawing.Point(265, 620)
        Me.國定假日設定_bt.Name = "國定假日設定_bt"
        Me.國定假日設定_bt.Size = New System.Drawing.Size(135, 45)
        Me.國定假日設定_bt.TabIndex = 15
        Me.國定假日設定_bt.Text = "國定假日設定"
        Me.國定假日設定_bt.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(640, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.Text = "加班"
        Me.加班申請_pb.Location = New System.Drawing.Point(640, 50)
        Me.加班申請_pb.Name = "加班申請_pb"
        Me.加班申請_pb.Size = New System.Drawing.Size(45, 45)
        Me.加班申請_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.加班申請_pb.TabStop = False
        Me.加班申請_bt.Location = New System.Drawing.Point(690, 50)
        Me.加班申請_bt.Name = "加班申請_bt"
        Me.加班申請_bt.Size = New System.Drawing.Size(135, 45)
        Me.加班申請_bt.TabIndex = 16
        Me.加班申請_bt.Text = "加班申請"
        Me.加班申請_bt.UseVisualStyleBackColor = True
        Me.加班核准_pb.Location = New System.Drawing.Point(835, 50)
        Me.加班核准_pb.Name = "加班核准_pb"
        Me.加班核准_pb.Size = New System.Drawing.Size(45, 45)
        Me.加班核准_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.加班核准_pb.TabStop = False
        Me.加班核准_bt.Location = New System.Drawing.Point(885, 50)
        Me.加班核准_bt.Name = "加班核准_bt"
        Me.加班核准_bt.Size = New System.Drawing.Size(135, 45)
        Me.加班核准_bt.TabIndex = 17
        Me.加班核准_bt.Text = "加班核准"
        Me.加班核准_bt.UseVisualStyleBackColor = True
        Me.加班申請資料_pb.Location = New System.Drawing.Point(1030, 50)
        Me.加班申請資料_pb.Name = "加班申請資料_pb"
        Me.加班申請資料_pb.Size = New System.Drawing.Size(45, 45)
        Me.加班申請資料_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.加班申請資料_pb.TabStop = False
        Me.加班申請資料_bt.Location = New System.Drawing.Point(1080, 50)
        Me.加班申請資料_bt.Name = "加班申請資料_bt"
        Me.加班申請資料_bt.Size = New System.Drawing.Size(135, 45)
        Me.加班申請資料_bt.TabIndex = 18
        Me.加班申請資料_bt.Text = "加班申請資料"
        Me.加班申請資料_bt.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(640, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.Text = "出勤"
        Me.考勤明細表_pb.Location = New System.Drawing.Point(640, 145)
        Me.考勤明細表_pb.Name = "考勤明細表_pb"
        Me.考勤明細表_pb.Size = New System.Drawing.Size(45, 45)
        Me.考勤明細表_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.考勤明細表_pb.TabStop = False
        Me.考勤明細表_bt.Location = New System.Drawing.Point(690, 145)
        Me.考勤明細表_bt.Name = "考勤明細表_bt"
        Me.考勤明細表_bt.Size = New System.Drawing.Size(135, 45)
        Me.考勤明細表_bt.TabIndex = 19
        Me.考勤明細表_bt.Text = "考勤明細表"
        Me.考勤明細表_bt.UseVisualStyleBackColor = True
        Me.到離職管理_pb.Location = New System.Drawing.Point(835, 145)
        Me.到離職管理_pb.Name = "到離職管理_pb"
        Me.到離職管理_pb.Size = New System.Drawing.Size(45, 45)
        Me.到離職管理_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.到離職管理_pb.TabStop = False
        Me.到離職管理_bt.Location = New System.Drawing.Point(885, 145)
        Me.到離職管理_bt.Name = "到離職管理_bt"
        Me.到離職管理_bt.Size = New System.Drawing.Size(135, 45)
        Me.到離職管理_bt.TabIndex = 20
        Me.到離職管理_bt.Text = "到離職管理"
        Me.到離職管理_bt.UseVisualStyleBackColor = True
        Me.ID卡配置設定_pb.Location = New System.Drawing.Point(1030, 145)
        Me.ID卡配置設定_pb.Name = "ID卡配置設定_pb"
        Me.ID卡配置設定_pb.Size = New System.Drawing.Size(45, 45)
        Me.ID卡配置設定_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ID卡配置設定_pb.TabStop = False
        Me.ID卡配置設定_bt.Location = New System.Drawing.Point(1080, 145)
        Me.ID卡配置設定_bt.Name = "ID卡配置設定_bt"
        Me.ID卡配置設定_bt.Size = New System.Drawing.Size(135, 45)
        Me.ID卡配置設定_bt.TabIndex = 21
        Me.ID卡配置設定_bt.Text = "ID卡配置設定"
        Me.ID卡配置設定_bt.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(640, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 20)
        Me.Label10.Text = "組織"
        Me.公司組織結構_pb.Location = New System.Drawing.Point(640, 240)
        Me.公司組織結構_pb.Name = "公司組織結構_pb"
        Me.公司組織結構_pb.Size = New System.Drawing.Size(45, 45)
        Me.公司組織結構_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.公司組織結構_pb.TabStop = False
        Me.公司組織結構_bt.Location = New System.Drawing.Point(690, 240)
        Me.公司組織結構_bt.Name = "公司組織結構_bt"
        Me.公司組織結構_bt.Size = New System.Drawing.Size(135, 45)
        Me.公司組織結構_bt.TabIndex = 22
        Me.公司組織結構_bt.Text = "公司組織結構"
        Me.公司組織結構_bt.UseVisualStyleBackColor = True
        Me.PictureBox12.Location = New System.Drawing.Point(835, 240)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(45, 45)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox12.TabStop = False
        Me.Button12.Location = New System.Drawing.Point(885, 240)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(135, 45)
        Me.Button12.TabIndex = 23
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(640, 305)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.Text = "帳號"
        Me.個人帳號管理_pb.Location = New System.Drawing.Point(640, 335)
        Me.個人帳號管理_pb.Name = "個人帳號管理_pb"
        Me.個人帳號管理_pb.Size = New System.Drawing.Size(45, 45)
        Me.個人帳號管理_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.個人帳號管理_pb.TabStop = False
        Me.個人帳號管理_bt.Location = New System.Drawing.Point(690, 335)
        Me.個人帳號管理_bt.Name = "個人帳號管理_bt"
        Me.個人帳號管理_bt.Size = New System.Drawing.Size(135, 45)
        Me.個人帳號管理_bt.TabIndex = 24
        Me.個人帳號管理_bt.Text = "個人帳號管理"
        Me.個人帳號管理_bt.UseVisualStyleBackColor = True
        Me.系統使用者管理_pb.Location = New System.Drawing.Point(835, 335)
        Me.系統使用者管理_pb.Name = "系統使用者管理_pb"
        Me.系統使用者管理_pb.Size = New System.Drawing.Size(45, 45)
        Me.系統使用者管理_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.系統使用者管理_pb.TabStop = False
        Me.系統使用者管理_bt.Location = New System.Drawing.Point(885, 335)
        Me.系統使用者管理_bt.Name = "系統使用者管理_bt"
        Me.系統使用者管理_bt.Size = New System.Drawing.Size(135, 45)
        Me.系統使用者管理_bt.TabIndex = 25
        Me.系統使用者管理_bt.Text = "系統使用者管理"
        Me.系統使用者管理_bt.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(640, 400)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 20)
        Me.Label12.Text = "權限"
        Me.系統權限預設表_pb.Location = New System.Drawing.Point(640, 430)
        Me.系統權限預設表_pb.Name = "系統權限預設表_pb"
        Me.系統權限預設表_pb.Size = New System.Drawing.Size(45, 45)
        Me.系統權限預設表_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.系統權限預設表_pb.TabStop = False
        Me.系統權限預設表_bt.Location = New System.Drawing.Point(690, 430)
        Me.系統權限預設表_bt.Name = "系統權限預設表_bt"
        Me.系統權限預設表_bt.Size = New System.Drawing.Size(135, 45)
        Me.系統權限預設表_bt.TabIndex = 26
        Me.系統權限預設表_bt.Text = "系統權限預設表"
        Me.系統權限預設表_bt.UseVisualStyleBackColor = True
        Me.部門權限設定_pb.Location = New System.Drawing.Point(835, 430)
        Me.部門權限設定_pb.Name = "部門權限設定_pb"
        Me.部門權限設定_pb.Size = New System.Drawing.Size(45, 45)
        Me.部門權限設定_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.部門權限設定_pb.TabStop = False
        Me.部門權限設定_bt.Location = New System.Drawing.Point(885, 430)
        Me.部門權限設定_bt.Name = "部門權限設定_bt"
        Me.部門權限設定_bt.Size = New System.Drawing.Size(135, 45)
        Me.部門權限設定_bt.TabIndex = 27
        Me.部門權限設定_bt.Text = "部門權限設定"
        Me.部門權限設定_bt.UseVisualStyleBackColor = True
        Me.系統組織結構與權限設定_pb.Location = New System.Drawing.Point(1030, 430)
        Me.系統組織結構與權限設定_pb.Name = "系統組織結構與權限設定_pb"
        Me.系統組織結構與權限設定_pb.Size = New System.Drawing.Size(45, 45)
        Me.系統組織結構與權限設定_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.系統組織結構與權限設定_pb.TabStop = False
        Me.系統組織結構與權限設定_bt.Location = New System.Drawing.Point(1080, 430)
        Me.系統組織結構與權限設定_bt.Name = "系統組織結構與權限設定_bt"
        Me.系統組織結構與權限設定_bt.Size = New System.Drawing.Size(135, 45)
        Me.系統組織結構與權限設定_bt.TabIndex = 28
        Me.系統組織結構與權限設定_bt.Text = "系統組織結構與權限設定"
        Me.系統組織結構與權限設定_bt.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(640, 495)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 20)
        Me.Label13.Text = "系統變數"
        Me.系統組織架構設定_pb.Location = New System.Drawing.Point(640, 525)
        Me.系統組織架構設定_pb.Name = "系統組織架構設定_pb"
        Me.系統組織架構設定_pb.Size = New System.Drawing.Size(45, 45)
        Me.系統組織架構設定_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.系統組織架構設定_pb.TabStop = False
        Me.系統組織架構設定_bt.Location = New System.Drawing.Point(690, 525)
        Me.系統組織架構設定_bt.Name = "系統組織架構設定_bt"
        Me.系統組織架構設定_bt.Size = New System.Drawing.Size(135, 45)
        Me.系統組織架構設定_bt.TabIndex = 29
        Me.系統組織架構設定_bt.Text = "系統組織架構設定"
        Me.系統組織架構設定_bt.UseVisualStyleBackColor = True
        Me.系統通用變數管理_pb.Location = New System.Drawing.Point(835, 525)
        Me.系統通用變數管理_pb.Name = "系統通用變數管理_pb"
        Me.系統通用變數管理_pb.Size = New System.Drawing.Size(45, 45)
        Me.系統通用變數管理_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.系統通用變數管理_pb.TabStop = False
        Me.系統通用變數管理_bt.Location = New System.Drawing.Point(885, 525)
        Me.系統通用變數管理_bt.Name = "系統通用變數管理_bt"
        Me.系統通用變數管理_bt.Size = New System.Drawing.Size(135, 45)
        Me.系統通用變數管理_bt.TabIndex = 30
        Me.系統通用變數管理_bt.Text = "系統通用變數管理"
        Me.系統通用變數管理_bt.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(640, 590)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 20)
        Me.Label14.Text = "電腦與版本"
        Me.系統對應電腦註冊_pb.Location = New System.Drawing.Point(640, 620)
        Me.系統對應電腦註冊_pb.Name = "系統對應電腦註冊_pb"
        Me.系統對應電腦註冊_pb.Size = New System.Drawing.Size(45, 45)
        Me.系統對應電腦註冊_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.系統對應電腦註冊_pb.TabStop = False
        Me.系統對應電腦註冊_bt.Location = New System.Drawing.Point(690, 620)
        Me.系統對應電腦註冊_bt.Name = "系統對應電腦註冊_bt"
        Me.系統對應電腦註冊_bt.Size = New System.Drawing.Size(135, 45)
        Me.系統對應電腦註冊_bt.TabIndex = 31
        Me.系統對應電腦註冊_bt.Text = "系統對應電腦註冊"
        Me.系統對應電腦註冊_bt.UseVisualStyleBackColor = True
        Me.系統執行檔版本管理_pb.Location = New System.Drawing.Point(835, 620)
        Me.系統執行檔版本管理_pb.Name = "系統執行檔版本管理_pb"
        Me.系統執行檔版本管理_pb.Size = New System.Drawing.Size(45, 45)
        Me.系統執行檔版本管理_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.系統執行檔版本管理_pb.TabStop = False
        Me.系統執行檔版本管理_bt.Location = New System.Drawing.Point(885, 620)
        Me.系統執行檔版本管理_bt.Name = "系統執行檔版本管理_bt"
        Me.系統執行檔版本管理_bt.Size = New System.Drawing.Size(135, 45)
        Me.系統執行檔版本管理_bt.TabIndex = 32
        Me.系統執行檔版本管理_bt.Text = "系統執行檔版本管理"
        Me.系統執行檔版本管理_bt.UseVisualStyleBackColor = True
        '
        'NORSALIX
        '
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Controls.Add(Me.流程空間_p)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "NORSALIX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NORSALIX"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.流程空間_p.ResumeLayout(False)
        Me.流程空間_p.PerformLayout()
        CType(Me.客戶資料表_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.洽談日報表_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.案場清單_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.客戶資料轉移_pt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.案件摘要表_pt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.太陽能資訊表_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.報修單_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.公函_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.公函審核_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.文件_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.休假申請_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.休假核准_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.休假歷史紀錄_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.行事曆請假_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.國定假日設定_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.加班申請_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.加班核准_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.加班申請資料_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.考勤明細表_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.到離職管理_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ID卡配置設定_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.公司組織結構_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.個人帳號管理_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.系統使用者管理_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.系統權限預設表_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.部門權限設定_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.系統組織結構與權限設定_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.系統組織架構設定_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.系統通用變數管理_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.系統對應電腦註冊_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.系統執行檔版本管理_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
