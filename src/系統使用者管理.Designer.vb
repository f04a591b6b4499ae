Partial Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    '注意:  以下為 Windows Form 設計工具所需的程序
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.姓名_lb = New System.Windows.Forms.Label()
        Me.姓名_tb = New System.Windows.Forms.TextBox()
        Me.帳號_lb = New System.Windows.Forms.Label()
        Me.帳號_tb = New System.Windows.Forms.TextBox()
        Me.密碼_lb = New System.Windows.Forms.Label()
        Me.密碼_tb = New System.Windows.Forms.TextBox()
        Me.NAS帳號_lb = New System.Windows.Forms.Label()
        Me.NAS帳號_tb = New System.Windows.Forms.TextBox()
        Me.NAS密碼_lb = New System.Windows.Forms.Label()
        Me.NAS密碼_tb = New System.Windows.Forms.TextBox()
        Me.部門_lb = New System.Windows.Forms.Label()
        Me.部門_cb = New System.Windows.Forms.ComboBox()
        Me.部門1_cb = New System.Windows.Forms.ComboBox()
        Me.處別_lb = New System.Windows.Forms.Label()
        Me.處別_cb = New System.Windows.Forms.ComboBox()
        Me.處別1_cb = New System.Windows.Forms.ComboBox()
        Me.課別_lb = New System.Windows.Forms.Label()
        Me.課別_cb = New System.Windows.Forms.ComboBox()
        Me.課別1_cb = New System.Windows.Forms.ComboBox()
        Me.組別_lb = New System.Windows.Forms.Label()
        Me.組別_cb = New System.Windows.Forms.ComboBox()
        Me.組別1_cb = New System.Windows.Forms.ComboBox()
        Me.職稱_lb = New System.Windows.Forms.Label()
        Me.職稱_cb = New System.Windows.Forms.ComboBox()
        Me.職稱1_cb = New System.Windows.Forms.ComboBox()
        Me.級別_cb = New System.Windows.Forms.ComboBox()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.確認新增_bt = New System.Windows.Forms.Button()
        Me.修改1_bt = New System.Windows.Forms.Button()
        Me.修改_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.顯示密碼_bt = New System.Windows.Forms.Button()
        Me.隱藏密碼_bt = New System.Windows.Forms.Button()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.指定預設權限_bt = New System.Windows.Forms.Button()
        Me.自動生成_bt = New System.Windows.Forms.Button()
        Me.語轉扭_bt = New System.Windows.Forms.Button()
        Me.小間距1_ch = New System.Windows.Forms.CheckBox()
        Me.中間距1_ch = New System.Windows.Forms.CheckBox()
        Me.大間距1_ch = New System.Windows.Forms.CheckBox()
        Me.工人_ch = New System.Windows.Forms.CheckBox()
        Me.系統權限 = New System.Windows.Forms.TabControl()
        Me.業務權限_tp = New System.Windows.Forms.TabPage()
        Me.採購權限_tp = New System.Windows.Forms.TabPage()
        Me.工程權限_tp = New System.Windows.Forms.TabPage()
        Me.資料庫權限_tp = New System.Windows.Forms.TabPage()
        Me.人事管理_tp = New System.Windows.Forms.TabPage()
        Me.文件管理_tp = New System.Windows.Forms.TabPage()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.CheckBox61 = New System.Windows.Forms.CheckBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.CheckBox63 = New System.Windows.Forms.CheckBox()
        Me.CheckBox64 = New System.Windows.Forms.CheckBox()
        Me.CheckBox65 = New System.Windows.Forms.CheckBox()
        Me.CheckBox66 = New System.Windows.Forms.CheckBox()
        Me.CheckBox67 = New System.Windows.Forms.CheckBox()
        Me.CheckBox68 = New System.Windows.Forms.CheckBox()
        Me.CheckBox69 = New System.Windows.Forms.CheckBox()
        Me.CheckBox70 = New System.Windows.Forms.CheckBox()
        Me.CheckBox71 = New System.Windows.Forms.CheckBox()
        Me.CheckBox72 = New System.Windows.Forms.CheckBox()
        Me.CheckBox73 = New System.Windows.Forms.CheckBox()
        Me.CheckBox74 = New System.Windows.Forms.CheckBox()
        Me.CheckBox75 = New System.Windows.Forms.CheckBox()
        Me.CheckBox76 = New System.Windows.Forms.CheckBox()
        Me.CheckBox77 = New System.Windows.Forms.CheckBox()
        Me.CheckBox78 = New System.Windows.Forms.CheckBox()
        Me.CheckBox79 = New System.Windows.Forms.CheckBox()
        Me.CheckBox80 = New System.Windows.Forms.CheckBox()
        Me.CheckBox81 = New System.Windows.Forms.CheckBox()
        Me.CheckBox82 = New System.Windows.Forms.CheckBox()
        Me.CheckBox83 = New System.Windows.Forms.CheckBox()
        Me.CheckBox84 = New System.Windows.Forms.CheckBox()
        Me.CheckBox85 = New System.Windows.Forms.CheckBox()
        Me.CheckBox86 = New System.Windows.Forms.CheckBox()
        Me.CheckBox87 = New System.Windows.Forms.CheckBox()
        Me.CheckBox88 = New System.Windows.Forms.CheckBox()
        Me.CheckBox89 = New System.Windows.Forms.CheckBox()
        Me.CheckBox90 = New System.Windows.Forms.CheckBox()
        Me.CheckBox91 = New System.Windows.Forms.CheckBox()
        Me.CheckBox92 = New System.Windows.Forms.CheckBox()
        Me.CheckBox93 = New System.Windows.Forms.CheckBox()
        Me.CheckBox94 = New System.Windows.Forms.CheckBox()
        Me.CheckBox95 = New System.Windows.Forms.CheckBox()
        Me.CheckBox96 = New System.Windows.Forms.CheckBox()
        Me.CheckBox97 = New System.Windows.Forms.CheckBox()
        Me.CheckBox98 = New System.Windows.Forms.CheckBox()
        Me.CheckBox99 = New System.Windows.Forms.CheckBox()
        Me.CheckBox100 = New System.Windows.Forms.CheckBox()
        Me.CheckBox101 = New System.Windows.Forms.CheckBox()
        Me.CheckBox102 = New System.Windows.Forms.CheckBox()
        Me.CheckBox103 = New System.Windows.Forms.CheckBox()
        Me.CheckBox104 = New System.Windows.Forms.CheckBox()
        Me.CheckBox105 = New System.Windows.Forms.CheckBox()
        Me.CheckBox106 = New System.Windows.Forms.CheckBox()
        Me.CheckBox107 = New System.Windows.Forms.CheckBox()
        Me.CheckBox108 = New System.Windows.Forms.CheckBox()
        Me.CheckBox109 = New System.Windows.Forms.CheckBox()
        Me.CheckBox110 = New System.Windows.Forms.CheckBox()
        Me.CheckBox111 = New System.Windows.Forms.CheckBox()
        Me.CheckBox112 = New System.Windows.Forms.CheckBox()
        Me.CheckBox113 = New System.Windows.Forms.CheckBox()
        Me.CheckBox114 = New System.Windows.Forms.CheckBox()
        Me.CheckBox115 = New System.Windows.Forms.CheckBox()
        Me.CheckBox116 = New System.Windows.Forms.CheckBox()
        Me.CheckBox117 = New System.Windows.Forms.CheckBox()
        Me.CheckBox118 = New System.Windows.Forms.CheckBox()
        Me.CheckBox119 = New System.Windows.Forms.CheckBox()
        Me.CheckBox120 = New System.Windows.Forms.CheckBox()
        Me.CheckBox121 = New System.Windows.Forms.CheckBox()
        Me.CheckBox122 = New System.Windows.Forms.CheckBox()
        Me.CheckBox123 = New System.Windows.Forms.CheckBox()
        Me.CheckBox124 = New System.Windows.Forms.CheckBox()
        Me.CheckBox125 = New System.Windows.Forms.CheckBox()
        Me.CheckBox126 = New System.Windows.Forms.CheckBox()
        Me.CheckBox127 = New System.Windows.Forms.CheckBox()
        Me.CheckBox128 = New System.Windows.Forms.CheckBox()
        Me.清單1_dgv = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.清單_dgv = New System.Windows.Forms.DataGridView()
        Me.預設權限_dgv = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.業務權限_tp.SuspendLayout()
        Me.採購權限_tp.SuspendLayout()
        Me.工程權限_tp.SuspendLayout()
        Me.資料庫權限_tp.SuspendLayout()
        Me.人事管理_tp.SuspendLayout()
        Me.文件管理_tp.SuspendLayout()
        Me.系統權限.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.清單1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.預設權限_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '姓名_lb
        '
        Me.姓名_lb.AutoSize = True
        Me.姓名_lb.Location = New System.Drawing.Point(12, 15)
        Me.姓名_lb.Name = "姓名_lb"
        Me.姓名_lb.Text = "姓名"
        '
        '姓名_tb
        '
        Me.姓名_tb.Location = New System.Drawing.Point(80, 12)
        Me.姓名_tb.Name = "姓名_tb"
        Me.姓名_tb.Size = New System.Drawing.Size(200, 25)
        '
        '帳號_lb
        '
        Me.帳號_lb.AutoSize = True
        Me.帳號_lb.Location = New System.Drawing.Point(12, 47)
        Me.帳號_lb.Name = "帳號_lb"
        Me.帳號_lb.Text = "帳號"
        '
        '帳號_tb
        '
        Me.帳號_tb.Location = New System.Drawing.Point(80, 44)
        Me.帳號_tb.Name = "帳號_tb"
        Me.帳號_tb.Size = New System.Drawing.Size(200, 25)
        '
        '密碼_lb
        '
        Me.密碼_lb.AutoSize = True
        Me.密碼_lb.Location = New System.Drawing.Point(12, 79)
        Me.密碼_lb.Name = "密碼_lb"
        Me.密碼_lb.Text = "密碼"
        '
        '密碼_tb
        '
        Me.密碼_tb.Location = New System.Drawing.Point(80, 76)
        Me.密碼_tb.Name = "密碼_tb"
        Me.密碼_tb.Size = New System.Drawing.Size(200, 25)
        '
        'NAS帳號_lb
        '
        Me.NAS帳號_lb.AutoSize = True
        Me.NAS帳號_lb.Location = New System.Drawing.Point(12, 111)
        Me.NAS帳號_lb.Name = "NAS帳號_lb"
        Me.NAS帳號_lb.Text = "NAS帳號"
        '
        'NAS帳號_tb
        '
        Me.NAS帳號_tb.Location = New System.Drawing.Point(80, 108)
        Me.NAS帳號_tb.Name = "NAS帳號_tb"
        Me.NAS帳號_tb.Size = New System.Drawing.Size(200, 25)
        '
        'NAS密碼_lb
        '
        Me.NAS密碼_lb.AutoSize = True
        Me.NAS密碼_lb.Location = New System.Drawing.Point(12, 143)
        Me.NAS密碼_lb.Name = "NAS密碼_lb"
        Me.NAS密碼_lb.Text = "NAS密碼"
        '
        'NAS密碼_tb
        '
        Me.NAS密碼_tb.Location = New System.Drawing.Point(80, 140)
        Me.NAS密碼_tb.Name = "NAS密碼_tb"
        Me.NAS密碼_tb.Size = New System.Drawing.Size(200, 25)
        '
        '部門_lb
        '
        Me.部門_lb.AutoSize = True
        Me.部門_lb.Location = New System.Drawing.Point(300, 15)
        Me.部門_lb.Name = "部門_lb"
        Me.部門_lb.Text = "部門"
        '
        '部門_cb
        '
        Me.部門_cb.Location = New System.Drawing.Point(350, 12)
        Me.部門_cb.Name = "部門_cb"
        Me.部門_cb.Size = New System.Drawing.Size(240, 25)
        '
        '部門1_cb
        '
        Me.部門1_cb.Location = New System.Drawing.Point(600, 12)
        Me.部門1_cb.Name = "部門1_cb"
        Me.部門1_cb.Size = New System.Drawing.Size(150, 25)
        '
        '處別_lb
        '
        Me.處別_lb.AutoSize = True
        Me.處別_lb.Location = New System.Drawing.Point(300, 47)
        Me.處別_lb.Name = "處別_lb"
        Me.處別_lb.Text = "處別"
        '
        '處別_cb
        '
        Me.處別_cb.Location = New System.Drawing.Point(350, 44)
        Me.處別_cb.Name = "處別_cb"
        Me.處別_cb.Size = New System.Drawing.Size(240, 25)
        '
        '處別1_cb
        '
        Me.處別1_cb.Location = New System.Drawing.Point(600, 44)
        Me.處別1_cb.Name = "處別1_cb"
        Me.處別1_cb.Size = New System.Drawing.Size(150, 25)
        '
        '課別_lb
        '
        Me.課別_lb.AutoSize = True
        Me.課別_lb.Location = New System.Drawing.Point(300, 79)
        Me.課別_lb.Name = "課別_lb"
        Me.課別_lb.Text = "課別"
        '
        '課別_cb
        '
        Me.課別_cb.Location = New System.Drawing.Point(350, 76)
        Me.課別_cb.Name = "課別_cb"
        Me.課別_cb.Size = New System.Drawing.Size(240, 25)
        '
        '課別1_cb
        '
        Me.課別1_cb.Location = New System.Drawing.Point(600, 76)
        Me.課別1_cb.Name = "課別1_cb"
        Me.課別1_cb.Size = New System.Drawing.Size(150, 25)
        '
        '組別_lb
        '
        Me.組別_lb.AutoSize = True
        Me.組別_lb.Location = New System.Drawing.Point(300, 111)
        Me.組別_lb.Name = "組別_lb"
        Me.組別_lb.Text = "組別"
        '
        '組別_cb
        '
        Me.組別_cb.Location = New System.Drawing.Point(350, 108)
        Me.組別_cb.Name = "組別_cb"
        Me.組別_cb.Size = New System.Drawing.Size(240, 25)
        '
        '組別1_cb
        '
        Me.組別1_cb.Location = New System.Drawing.Point(600, 108)
        Me.組別1_cb.Name = "組別1_cb"
        Me.組別1_cb.Size = New System.Drawing.Size(150, 25)
        '
        '職稱_lb
        '
        Me.職稱_lb.AutoSize = True
        Me.職稱_lb.Location = New System.Drawing.Point(300, 143)
        Me.職稱_lb.Name = "職稱_lb"
        Me.職稱_lb.Text = "職稱"
        '
        '職稱_cb
        '
        Me.職稱_cb.Location = New System.Drawing.Point(350, 140)
        Me.職稱_cb.Name = "職稱_cb"
        Me.職稱_cb.Size = New System.Drawing.Size(240, 25)
        '
        '職稱1_cb
        '
        Me.職稱1_cb.Location = New System.Drawing.Point(600, 140)
        Me.職稱1_cb.Name = "職稱1_cb"
        Me.職稱1_cb.Size = New System.Drawing.Size(150, 25)
        '
        '級別_cb
        '
        Me.級別_cb.Location = New System.Drawing.Point(760, 140)
        Me.級別_cb.Name = "級別_cb"
        Me.級別_cb.Size = New System.Drawing.Size(60, 25)
        '
        '新增_bt
        '
        Me.新增_bt.Location = New System.Drawing.Point(12, 176)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(95, 28)
        Me.新增_bt.Text = "新增"
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '確認新增_bt
        '
        Me.確認新增_bt.Location = New System.Drawing.Point(112, 176)
        Me.確認新增_bt.Name = "確認新增_bt"
        Me.確認新增_bt.Size = New System.Drawing.Size(95, 28)
        Me.確認新增_bt.Text = "新增存檔"
        Me.確認新增_bt.UseVisualStyleBackColor = True
        '
        '修改1_bt
        '
        Me.修改1_bt.Location = New System.Drawing.Point(212, 176)
        Me.修改1_bt.Name = "修改1_bt"
        Me.修改1_bt.Size = New System.Drawing.Size(95, 28)
        Me.修改1_bt.Text = "修改"
        Me.修改1_bt.UseVisualStyleBackColor = True
        '
        '修改_bt
        '
        Me.修改_bt.Location = New System.Drawing.Point(312, 176)
        Me.修改_bt.Name = "修改_bt"
        Me.修改_bt.Size = New System.Drawing.Size(95, 28)
        Me.修改_bt.Text = "修改存檔"
        Me.修改_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.Location = New System.Drawing.Point(412, 176)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(95, 28)
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '顯示密碼_bt
        '
        Me.顯示密碼_bt.Location = New System.Drawing.Point(512, 176)
        Me.顯示密碼_bt.Name = "顯示密碼_bt"
        Me.顯示密碼_bt.Size = New System.Drawing.Size(95, 28)
        Me.顯示密碼_bt.Text = "顯示密碼"
        Me.顯示密碼_bt.UseVisualStyleBackColor = True
        '
        '隱藏密碼_bt
        '
        Me.隱藏密碼_bt.Location = New System.Drawing.Point(612, 176)
        Me.隱藏密碼_bt.Name = "隱藏密碼_bt"
        Me.隱藏密碼_bt.Size = New System.Drawing.Size(95, 28)
        Me.隱藏密碼_bt.Text = "隱藏密碼"
        Me.隱藏密碼_bt.UseVisualStyleBackColor = True
        '
        '查詢_bt
        '
        Me.查詢_bt.Location = New System.Drawing.Point(712, 176)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(95, 28)
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        '指定預設權限_bt
        '
        Me.指定預設權限_bt.Location = New System.Drawing.Point(812, 176)
        Me.指定預設權限_bt.Name = "指定預設權限_bt"
        Me.指定預設權限_bt.Size = New System.Drawing.Size(95, 28)
        Me.指定預設權限_bt.Text = "指定預設權限"
        Me.指定預設權限_bt.UseVisualStyleBackColor = True
        '
        '自動生成_bt
        '
        Me.自動生成_bt.Location = New System.Drawing.Point(912, 176)
        Me.自動生成_bt.Name = "自動生成_bt"
        Me.自動生成_bt.Size = New System.Drawing.Size(95, 28)
        Me.自動生成_bt.Text = "自動生成"
        Me.自動生成_bt.UseVisualStyleBackColor = True
        '
        '語轉扭_bt
        '
        Me.語轉扭_bt.Location = New System.Drawing.Point(1012, 176)
        Me.語轉扭_bt.Name = "語轉扭_bt"
        Me.語轉扭_bt.Size = New System.Drawing.Size(95, 28)
        Me.語轉扭_bt.Text = "語轉扭"
        Me.語轉扭_bt.UseVisualStyleBackColor = True
        '
        '小間距1_ch
        '
        Me.小間距1_ch.AutoSize = True
        Me.小間距1_ch.Location = New System.Drawing.Point(12, 212)
        Me.小間距1_ch.Name = "小間距1_ch"
        Me.小間距1_ch.Text = "小間距"
        '
        '中間距1_ch
        '
        Me.中間距1_ch.AutoSize = True
        Me.中間距1_ch.Location = New System.Drawing.Point(92, 212)
        Me.中間距1_ch.Name = "中間距1_ch"
        Me.中間距1_ch.Text = "中間距"
        '
        '大間距1_ch
        '
        Me.大間距1_ch.AutoSize = True
        Me.大間距1_ch.Location = New System.Drawing.Point(172, 212)
        Me.大間距1_ch.Name = "大間距1_ch"
        Me.大間距1_ch.Text = "大間距"
        '
        '工人_ch
        '
        Me.工人_ch.AutoSize = True
        Me.工人_ch.Location = New System.Drawing.Point(252, 212)
        Me.工人_ch.Name = "工人_ch"
        Me.工人_ch.Text = "工人"
        '
        '系統權限
        '
        Me.系統權限.Controls.Add(Me.業務權限_tp)
        Me.系統權限.Controls.Add(Me.採購權限_tp)
        Me.系統權限.Controls.Add(Me.工程權限_tp)
        Me.系統權限.Controls.Add(Me.資料庫權限_tp)
        Me.系統權限.Controls.Add(Me.人事管理_tp)
        Me.系統權限.Controls.Add(Me.文件管理_tp)
        Me.系統權限.Location = New System.Drawing.Point(12, 240)
        Me.系統權限.Name = "系統權限"
        Me.系統權限.SelectedIndex = 0
        Me.系統權限.Size = New System.Drawing.Size(820, 190)
        '
        '業務權限_tp
        '
        Me.業務權限_tp.Controls.Add(Me.CheckBox3)
        Me.業務權限_tp.Controls.Add(Me.CheckBox5)
        Me.業務權限_tp.Controls.Add(Me.CheckBox7)
        Me.業務權限_tp.Controls.Add(Me.CheckBox9)
        Me.業務權限_tp.Controls.Add(Me.CheckBox11)
        Me.業務權限_tp.Controls.Add(Me.CheckBox12)
        Me.業務權限_tp.Controls.Add(Me.CheckBox13)
        Me.業務權限_tp.Controls.Add(Me.CheckBox14)
        Me.業務權限_tp.Controls.Add(Me.CheckBox15)
        Me.業務權限_tp.Controls.Add(Me.CheckBox17)
        Me.業務權限_tp.Controls.Add(Me.CheckBox18)
        Me.業務權限_tp.Controls.Add(Me.CheckBox19)
        Me.業務權限_tp.Controls.Add(Me.CheckBox20)
        Me.業務權限_tp.Controls.Add(Me.CheckBox21)
        Me.業務權限_tp.Controls.Add(Me.CheckBox24)
        Me.業務權限_tp.Controls.Add(Me.CheckBox28)
        Me.業務權限_tp.Controls.Add(Me.CheckBox29)
        Me.業務權限_tp.Controls.Add(Me.CheckBox30)
        Me.業務權限_tp.Controls.Add(Me.CheckBox31)
        Me.業務權限_tp.Controls.Add(Me.CheckBox42)
        Me.業務權限_tp.Controls.Add(Me.CheckBox69)
        Me.業務權限_tp.Location = New System.Drawing.Point(4, 25)
        Me.業務權限_tp.Name = "業務權限_tp"
        Me.業務權限_tp.Size = New System.Drawing.Size(812, 161)
        Me.業務權限_tp.Text = "業務權限"
        Me.業務權限_tp.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(6, 6)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "CC03"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(6, 31)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Text = "業務管理系統"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(6, 56)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Text = "CC07"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(6, 81)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Text = "CC09"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Text = "CC11"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(6, 131)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Text = "CC12"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(206, 6)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Text = "CC13"
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(206, 31)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Text = "CC14"
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(206, 56)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Text = "客戶資料轉移"
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(206, 81)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Text = "CC17"
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(206, 106)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Text = "CC18"
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(206, 131)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Text = "客戶資料表"
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(406, 6)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Text = "CC20"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(406, 31)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Text = "CC21"
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(406, 56)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Text = "CC24"
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(406, 81)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Text = "CC28"
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Location = New System.Drawing.Point(406, 106)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Text = "CC29"
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(406, 131)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Text = "CC30"
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(606, 6)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Text = "CC31"
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.Location = New System.Drawing.Point(606, 31)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Text = "洽談日報表"
        '
        'CheckBox69
        '
        Me.CheckBox69.AutoSize = True
        Me.CheckBox69.Location = New System.Drawing.Point(606, 56)
        Me.CheckBox69.Name = "CheckBox69"
        Me.CheckBox69.Text = "案場清單"
        '
        '採購權限_tp
        '
        Me.採購權限_tp.Controls.Add(Me.CheckBox32)
        Me.採購權限_tp.Controls.Add(Me.CheckBox33)
        Me.採購權限_tp.Controls.Add(Me.CheckBox34)
        Me.採購權限_tp.Controls.Add(Me.CheckBox35)
        Me.採購權限_tp.Controls.Add(Me.CheckBox36)
        Me.採購權限_tp.Controls.Add(Me.CheckBox37)
        Me.採購權限_tp.Controls.Add(Me.CheckBox38)
        Me.採購權限_tp.Controls.Add(Me.CheckBox39)
        Me.採購權限_tp.Controls.Add(Me.CheckBox45)
        Me.採購權限_tp.Controls.Add(Me.CheckBox46)
        Me.採購權限_tp.Controls.Add(Me.CheckBox47)
        Me.採購權限_tp.Controls.Add(Me.CheckBox48)
        Me.採購權限_tp.Controls.Add(Me.CheckBox49)
        Me.採購權限_tp.Controls.Add(Me.CheckBox50)
        Me.採購權限_tp.Controls.Add(Me.CheckBox52)
        Me.採購權限_tp.Controls.Add(Me.CheckBox53)
        Me.採購權限_tp.Controls.Add(Me.CheckBox54)
        Me.採購權限_tp.Controls.Add(Me.CheckBox55)
        Me.採購權限_tp.Controls.Add(Me.CheckBox56)
        Me.採購權限_tp.Controls.Add(Me.CheckBox57)
        Me.採購權限_tp.Controls.Add(Me.CheckBox58)
        Me.採購權限_tp.Controls.Add(Me.CheckBox59)
        Me.採購權限_tp.Location = New System.Drawing.Point(4, 25)
        Me.採購權限_tp.Name = "採購權限_tp"
        Me.採購權限_tp.Size = New System.Drawing.Size(812, 161)
        Me.採購權限_tp.Text = "採購權限"
        Me.採購權限_tp.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(6, 6)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Text = "CC32"
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(6, 31)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Text = "CC33"
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(6, 56)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Text = "CC34"
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(6, 81)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Text = "CC35"
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Text = "CC36"
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(6, 131)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Text = "CC37"
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(206, 6)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Text = "CC38"
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Location = New System.Drawing.Point(206, 31)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Text = "CC39"
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Location = New System.Drawing.Point(206, 56)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Text = "CC45"
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Location = New System.Drawing.Point(206, 81)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Text = "CC46"
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Location = New System.Drawing.Point(206, 106)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Text = "CC47"
        '
        'CheckBox48
        '
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Location = New System.Drawing.Point(206, 131)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Text = "CC48"
        '
        'CheckBox49
        '
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.Location = New System.Drawing.Point(406, 6)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Text = "CC49"
        '
        'CheckBox50
        '
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Location = New System.Drawing.Point(406, 31)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Text = "CC50"
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.Location = New System.Drawing.Point(406, 56)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Text = "CC52"
        '
        'CheckBox53
        '
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Location = New System.Drawing.Point(406, 81)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Text = "CC53"
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.Location = New System.Drawing.Point(406, 106)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Text = "CC54"
        '
        'CheckBox55
        '
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.Location = New System.Drawing.Point(406, 131)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Text = "CC55"
        '
        'CheckBox56
        '
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.Location = New System.Drawing.Point(606, 6)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Text = "CC56"
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.Location = New System.Drawing.Point(606, 31)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Text = "CC57"
        '
        'CheckBox58
        '
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.Location = New System.Drawing.Point(606, 56)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Text = "CC58"
        '
        'CheckBox59
        '
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.Location = New System.Drawing.Point(606, 81)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Text = "CC59"
        '
        '工程權限_tp
        '
        Me.工程權限_tp.Controls.Add(Me.CheckBox6)
        Me.工程權限_tp.Controls.Add(Me.CheckBox8)
        Me.工程權限_tp.Controls.Add(Me.CheckBox51)
        Me.工程權限_tp.Controls.Add(Me.CheckBox61)
        Me.工程權限_tp.Controls.Add(Me.CheckBox62)
        Me.工程權限_tp.Controls.Add(Me.CheckBox63)
        Me.工程權限_tp.Controls.Add(Me.CheckBox64)
        Me.工程權限_tp.Controls.Add(Me.CheckBox65)
        Me.工程權限_tp.Controls.Add(Me.CheckBox66)
        Me.工程權限_tp.Controls.Add(Me.CheckBox67)
        Me.工程權限_tp.Controls.Add(Me.CheckBox68)
        Me.工程權限_tp.Controls.Add(Me.CheckBox70)
        Me.工程權限_tp.Controls.Add(Me.CheckBox71)
        Me.工程權限_tp.Controls.Add(Me.CheckBox72)
        Me.工程權限_tp.Controls.Add(Me.CheckBox73)
        Me.工程權限_tp.Controls.Add(Me.CheckBox74)
        Me.工程權限_tp.Controls.Add(Me.CheckBox75)
        Me.工程權限_tp.Controls.Add(Me.CheckBox76)
        Me.工程權限_tp.Controls.Add(Me.CheckBox77)
        Me.工程權限_tp.Controls.Add(Me.CheckBox78)
        Me.工程權限_tp.Controls.Add(Me.CheckBox79)
        Me.工程權限_tp.Location = New System.Drawing.Point(4, 25)
        Me.工程權限_tp.Name = "工程權限_tp"
        Me.工程權限_tp.Size = New System.Drawing.Size(812, 161)
        Me.工程權限_tp.Text = "工程權限"
        Me.工程權限_tp.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(6, 6)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Text = "案件管理系統"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(6, 31)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Text = "工務管理系統"
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Location = New System.Drawing.Point(6, 56)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Text = "案件摘要表"
        '
        'CheckBox61
        '
        Me.CheckBox61.AutoSize = True
        Me.CheckBox61.Location = New System.Drawing.Point(6, 81)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Text = "CC61"
        '
        'CheckBox62
        '
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Text = "CC62"
        '
        'CheckBox63
        '
        Me.CheckBox63.AutoSize = True
        Me.CheckBox63.Location = New System.Drawing.Point(6, 131)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Text = "CC63"
        '
        'CheckBox64
        '
        Me.CheckBox64.AutoSize = True
        Me.CheckBox64.Location = New System.Drawing.Point(206, 6)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Text = "CC64"
        '
        'CheckBox65
        '
        Me.CheckBox65.AutoSize = True
        Me.CheckBox65.Location = New System.Drawing.Point(206, 31)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Text = "CC65"
        '
        'CheckBox66
        '
        Me.CheckBox66.AutoSize = True
        Me.CheckBox66.Location = New System.Drawing.Point(206, 56)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.Text = "CC66"
        '
        'CheckBox67
        '
        Me.CheckBox67.AutoSize = True
        Me.CheckBox67.Location = New System.Drawing.Point(206, 81)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Text = "CC67"
        '
        'CheckBox68
        '
        Me.CheckBox68.AutoSize = True
        Me.CheckBox68.Location = New System.Drawing.Point(206, 106)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.Text = "CC68"
        '
        'CheckBox70
        '
        Me.CheckBox70.AutoSize = True
        Me.CheckBox70.Location = New System.Drawing.Point(206, 131)
        Me.CheckBox70.Name = "CheckBox70"
        Me.CheckBox70.Text = "CC70"
        '
        'CheckBox71
        '
        Me.CheckBox71.AutoSize = True
        Me.CheckBox71.Location = New System.Drawing.Point(406, 6)
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.Text = "太陽能資訊表"
        '
        'CheckBox72
        '
        Me.CheckBox72.AutoSize = True
        Me.CheckBox72.Location = New System.Drawing.Point(406, 31)
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.Text = "CC72"
        '
        'CheckBox73
        '
        Me.CheckBox73.AutoSize = True
        Me.CheckBox73.Location = New System.Drawing.Point(406, 56)
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.Text = "CC73"
        '
        'CheckBox74
        '
        Me.CheckBox74.AutoSize = True
        Me.CheckBox74.Location = New System.Drawing.Point(406, 81)
        Me.CheckBox74.Name = "CheckBox74"
        Me.CheckBox74.Text = "CC74"
        '
        'CheckBox75
        '
        Me.CheckBox75.AutoSize = True
        Me.CheckBox75.Location = New System.Drawing.Point(406, 106)
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.Text = "CC75"
        '
        'CheckBox76
        '
        Me.CheckBox76.AutoSize = True
        Me.CheckBox76.Location = New System.Drawing.Point(406, 131)
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.Text = "CC76"
        '
        'CheckBox77
        '
        Me.CheckBox77.AutoSize = True
        Me.CheckBox77.Location = New System.Drawing.Point(606, 6)
        Me.CheckBox77.Name = "CheckBox77"
        Me.CheckBox77.Text = "CC77"
        '
        'CheckBox78
        '
        Me.CheckBox78.AutoSize = True
        Me.CheckBox78.Location = New System.Drawing.Point(606, 31)
        Me.CheckBox78.Name = "CheckBox78"
        Me.CheckBox78.Text = "CC78"
        '
        'CheckBox79
        '
        Me.CheckBox79.AutoSize = True
        Me.CheckBox79.Location = New System.Drawing.Point(606, 56)
        Me.CheckBox79.Name = "CheckBox79"
        Me.CheckBox79.Text = "CC79"
        '
        '資料庫權限_tp
        '
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox1)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox2)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox4)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox10)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox41)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox43)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox44)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox83)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox84)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox85)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox86)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox87)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox88)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox89)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox90)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox91)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox92)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox93)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox94)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox95)
        Me.資料庫權限_tp.Controls.Add(Me.CheckBox96)
        Me.資料庫權限_tp.Location = New System.Drawing.Point(4, 25)
        Me.資料庫權限_tp.Name = "資料庫權限_tp"
        Me.資料庫權限_tp.Size = New System.Drawing.Size(812, 161)
        Me.資料庫權限_tp.Text = "資料庫權限"
        Me.資料庫權限_tp.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 6)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "系統設定"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 31)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "系統使用者管理"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(6, 56)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Text = "系統執行檔版本管理"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(6, 81)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Text = "系統編碼規則"
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Text = "系統組織架構設定"
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Location = New System.Drawing.Point(6, 131)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Text = "系統通用變數管理"
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Location = New System.Drawing.Point(206, 6)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Text = "系統對應電腦註冊"
        '
        'CheckBox83
        '
        Me.CheckBox83.AutoSize = True
        Me.CheckBox83.Location = New System.Drawing.Point(206, 31)
        Me.CheckBox83.Name = "CheckBox83"
        Me.CheckBox83.Text = "CC83"
        '
        'CheckBox84
        '
        Me.CheckBox84.AutoSize = True
        Me.CheckBox84.Location = New System.Drawing.Point(206, 56)
        Me.CheckBox84.Name = "CheckBox84"
        Me.CheckBox84.Text = "系統權限預設表"
        '
        'CheckBox85
        '
        Me.CheckBox85.AutoSize = True
        Me.CheckBox85.Location = New System.Drawing.Point(206, 81)
        Me.CheckBox85.Name = "CheckBox85"
        Me.CheckBox85.Text = "CC85"
        '
        'CheckBox86
        '
        Me.CheckBox86.AutoSize = True
        Me.CheckBox86.Location = New System.Drawing.Point(206, 106)
        Me.CheckBox86.Name = "CheckBox86"
        Me.CheckBox86.Text = "CC86"
        '
        'CheckBox87
        '
        Me.CheckBox87.AutoSize = True
        Me.CheckBox87.Location = New System.Drawing.Point(206, 131)
        Me.CheckBox87.Name = "CheckBox87"
        Me.CheckBox87.Text = "部門權限設定"
        '
        'CheckBox88
        '
        Me.CheckBox88.AutoSize = True
        Me.CheckBox88.Location = New System.Drawing.Point(406, 6)
        Me.CheckBox88.Name = "CheckBox88"
        Me.CheckBox88.Text = "CC88"
        '
        'CheckBox89
        '
        Me.CheckBox89.AutoSize = True
        Me.CheckBox89.Location = New System.Drawing.Point(406, 31)
        Me.CheckBox89.Name = "CheckBox89"
        Me.CheckBox89.Text = "系統組織結構與權限設定"
        '
        'CheckBox90
        '
        Me.CheckBox90.AutoSize = True
        Me.CheckBox90.Location = New System.Drawing.Point(406, 56)
        Me.CheckBox90.Name = "CheckBox90"
        Me.CheckBox90.Text = "CC90"
        '
        'CheckBox91
        '
        Me.CheckBox91.AutoSize = True
        Me.CheckBox91.Location = New System.Drawing.Point(406, 81)
        Me.CheckBox91.Name = "CheckBox91"
        Me.CheckBox91.Text = "CC91"
        '
        'CheckBox92
        '
        Me.CheckBox92.AutoSize = True
        Me.CheckBox92.Location = New System.Drawing.Point(406, 106)
        Me.CheckBox92.Name = "CheckBox92"
        Me.CheckBox92.Text = "CC92"
        '
        'CheckBox93
        '
        Me.CheckBox93.AutoSize = True
        Me.CheckBox93.Location = New System.Drawing.Point(406, 131)
        Me.CheckBox93.Name = "CheckBox93"
        Me.CheckBox93.Text = "CC93"
        '
        'CheckBox94
        '
        Me.CheckBox94.AutoSize = True
        Me.CheckBox94.Location = New System.Drawing.Point(606, 6)
        Me.CheckBox94.Name = "CheckBox94"
        Me.CheckBox94.Text = "CC94"
        '
        'CheckBox95
        '
        Me.CheckBox95.AutoSize = True
        Me.CheckBox95.Location = New System.Drawing.Point(606, 31)
        Me.CheckBox95.Name = "CheckBox95"
        Me.CheckBox95.Text = "CC95"
        '
        'CheckBox96
        '
        Me.CheckBox96.AutoSize = True
        Me.CheckBox96.Location = New System.Drawing.Point(606, 56)
        Me.CheckBox96.Name = "CheckBox96"
        Me.CheckBox96.Text = "CC96"
        '
        '人事管理_tp
        '
        Me.人事管理_tp.Controls.Add(Me.CheckBox16)
        Me.人事管理_tp.Controls.Add(Me.CheckBox22)
        Me.人事管理_tp.Controls.Add(Me.CheckBox23)
        Me.人事管理_tp.Controls.Add(Me.CheckBox25)
        Me.人事管理_tp.Controls.Add(Me.CheckBox26)
        Me.人事管理_tp.Controls.Add(Me.CheckBox27)
        Me.人事管理_tp.Controls.Add(Me.CheckBox60)
        Me.人事管理_tp.Controls.Add(Me.CheckBox97)
        Me.人事管理_tp.Controls.Add(Me.CheckBox98)
        Me.人事管理_tp.Controls.Add(Me.CheckBox99)
        Me.人事管理_tp.Controls.Add(Me.CheckBox100)
        Me.人事管理_tp.Controls.Add(Me.CheckBox101)
        Me.人事管理_tp.Controls.Add(Me.CheckBox102)
        Me.人事管理_tp.Controls.Add(Me.CheckBox103)
        Me.人事管理_tp.Controls.Add(Me.CheckBox104)
        Me.人事管理_tp.Controls.Add(Me.CheckBox105)
        Me.人事管理_tp.Controls.Add(Me.CheckBox106)
        Me.人事管理_tp.Controls.Add(Me.CheckBox107)
        Me.人事管理_tp.Controls.Add(Me.CheckBox108)
        Me.人事管理_tp.Controls.Add(Me.CheckBox109)
        Me.人事管理_tp.Controls.Add(Me.CheckBox110)
        Me.人事管理_tp.Controls.Add(Me.CheckBox111)
        Me.人事管理_tp.Location = New System.Drawing.Point(4, 25)
        Me.人事管理_tp.Name = "人事管理_tp"
        Me.人事管理_tp.Size = New System.Drawing.Size(812, 161)
        Me.人事管理_tp.Text = "人事管理"
        Me.人事管理_tp.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(6, 6)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Text = "到離職管理"
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(6, 31)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Text = "人事管理系統"
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(6, 56)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Text = "ID卡配置設定"
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Location = New System.Drawing.Point(6, 81)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Text = "國定假日設定"
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Text = "加班核准"
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Location = New System.Drawing.Point(6, 131)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Text = "加班申請資料"
        '
        'CheckBox60
        '
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.Location = New System.Drawing.Point(206, 6)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Text = "休假歷史紀錄"
        '
        'CheckBox97
        '
        Me.CheckBox97.AutoSize = True
        Me.CheckBox97.Location = New System.Drawing.Point(206, 31)
        Me.CheckBox97.Name = "CheckBox97"
        Me.CheckBox97.Text = "CC97"
        '
        'CheckBox98
        '
        Me.CheckBox98.AutoSize = True
        Me.CheckBox98.Location = New System.Drawing.Point(206, 56)
        Me.CheckBox98.Name = "CheckBox98"
        Me.CheckBox98.Text = "CC98"
        '
        'CheckBox99
        '
        Me.CheckBox99.AutoSize = True
        Me.CheckBox99.Location = New System.Drawing.Point(206, 81)
        Me.CheckBox99.Name = "CheckBox99"
        Me.CheckBox99.Text = "CC99"
        '
        'CheckBox100
        '
        Me.CheckBox100.AutoSize = True
        Me.CheckBox100.Location = New System.Drawing.Point(206, 106)
        Me.CheckBox100.Name = "CheckBox100"
        Me.CheckBox100.Text = "CC100"
        '
        'CheckBox101
        '
        Me.CheckBox101.AutoSize = True
        Me.CheckBox101.Location = New System.Drawing.Point(206, 131)
        Me.CheckBox101.Name = "CheckBox101"
        Me.CheckBox101.Text = "休假核准"
        '
        'CheckBox102
        '
        Me.CheckBox102.AutoSize = True
        Me.CheckBox102.Location = New System.Drawing.Point(406, 6)
        Me.CheckBox102.Name = "CheckBox102"
        Me.CheckBox102.Text = "CC102"
        '
        'CheckBox103
        '
        Me.CheckBox103.AutoSize = True
        Me.CheckBox103.Location = New System.Drawing.Point(406, 31)
        Me.CheckBox103.Name = "CheckBox103"
        Me.CheckBox103.Text = "CC103"
        '
        'CheckBox104
        '
        Me.CheckBox104.AutoSize = True
        Me.CheckBox104.Location = New System.Drawing.Point(406, 56)
        Me.CheckBox104.Name = "CheckBox104"
        Me.CheckBox104.Text = "CC104"
        '
        'CheckBox105
        '
        Me.CheckBox105.AutoSize = True
        Me.CheckBox105.Location = New System.Drawing.Point(406, 81)
        Me.CheckBox105.Name = "CheckBox105"
        Me.CheckBox105.Text = "CC105"
        '
        'CheckBox106
        '
        Me.CheckBox106.AutoSize = True
        Me.CheckBox106.Location = New System.Drawing.Point(406, 106)
        Me.CheckBox106.Name = "CheckBox106"
        Me.CheckBox106.Text = "CC106"
        '
        'CheckBox107
        '
        Me.CheckBox107.AutoSize = True
        Me.CheckBox107.Location = New System.Drawing.Point(406, 131)
        Me.CheckBox107.Name = "CheckBox107"
        Me.CheckBox107.Text = "CC107"
        '
        'CheckBox108
        '
        Me.CheckBox108.AutoSize = True
        Me.CheckBox108.Location = New System.Drawing.Point(606, 6)
        Me.CheckBox108.Name = "CheckBox108"
        Me.CheckBox108.Text = "CC108"
        '
        'CheckBox109
        '
        Me.CheckBox109.AutoSize = True
        Me.CheckBox109.Location = New System.Drawing.Point(606, 31)
        Me.CheckBox109.Name = "CheckBox109"
        Me.CheckBox109.Text = "CC109"
        '
        'CheckBox110
        '
        Me.CheckBox110.AutoSize = True
        Me.CheckBox110.Location = New System.Drawing.Point(606, 56)
        Me.CheckBox110.Name = "CheckBox110"
        Me.CheckBox110.Text = "CC110"
        '
        'CheckBox111
        '
        Me.CheckBox111.AutoSize = True
        Me.CheckBox111.Location = New System.Drawing.Point(606, 81)
        Me.CheckBox111.Name = "CheckBox111"
        Me.CheckBox111.Text = "CC111"
        '
        '文件管理_tp
        '
        Me.文件管理_tp.Controls.Add(Me.CheckBox40)
        Me.文件管理_tp.Controls.Add(Me.CheckBox80)
        Me.文件管理_tp.Controls.Add(Me.CheckBox81)
        Me.文件管理_tp.Controls.Add(Me.CheckBox82)
        Me.文件管理_tp.Controls.Add(Me.CheckBox112)
        Me.文件管理_tp.Controls.Add(Me.CheckBox113)
        Me.文件管理_tp.Controls.Add(Me.CheckBox114)
        Me.文件管理_tp.Controls.Add(Me.CheckBox115)
        Me.文件管理_tp.Controls.Add(Me.CheckBox116)
        Me.文件管理_tp.Controls.Add(Me.CheckBox117)
        Me.文件管理_tp.Controls.Add(Me.CheckBox118)
        Me.文件管理_tp.Controls.Add(Me.CheckBox119)
        Me.文件管理_tp.Controls.Add(Me.CheckBox120)
        Me.文件管理_tp.Controls.Add(Me.CheckBox121)
        Me.文件管理_tp.Controls.Add(Me.CheckBox122)
        Me.文件管理_tp.Controls.Add(Me.CheckBox123)
        Me.文件管理_tp.Controls.Add(Me.CheckBox124)
        Me.文件管理_tp.Controls.Add(Me.CheckBox125)
        Me.文件管理_tp.Controls.Add(Me.CheckBox126)
        Me.文件管理_tp.Controls.Add(Me.CheckBox127)
        Me.文件管理_tp.Controls.Add(Me.CheckBox128)
        Me.文件管理_tp.Location = New System.Drawing.Point(4, 25)
        Me.文件管理_tp.Name = "文件管理_tp"
        Me.文件管理_tp.Size = New System.Drawing.Size(812, 161)
        Me.文件管理_tp.Text = "文件管理"
        Me.文件管理_tp.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Location = New System.Drawing.Point(6, 6)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Text = "文件管理系統"
        '
        'CheckBox80
        '
        Me.CheckBox80.AutoSize = True
        Me.CheckBox80.Location = New System.Drawing.Point(6, 31)
        Me.CheckBox80.Name = "CheckBox80"
        Me.CheckBox80.Text = "文件"
        '
        'CheckBox81
        '
        Me.CheckBox81.AutoSize = True
        Me.CheckBox81.Location = New System.Drawing.Point(6, 56)
        Me.CheckBox81.Name = "CheckBox81"
        Me.CheckBox81.Text = "公函"
        '
        'CheckBox82
        '
        Me.CheckBox82.AutoSize = True
        Me.CheckBox82.Location = New System.Drawing.Point(6, 81)
        Me.CheckBox82.Name = "CheckBox82"
        Me.CheckBox82.Text = "公函審核"
        '
        'CheckBox112
        '
        Me.CheckBox112.AutoSize = True
        Me.CheckBox112.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox112.Name = "CheckBox112"
        Me.CheckBox112.Text = "CC112"
        '
        'CheckBox113
        '
        Me.CheckBox113.AutoSize = True
        Me.CheckBox113.Location = New System.Drawing.Point(6, 131)
        Me.CheckBox113.Name = "CheckBox113"
        Me.CheckBox113.Text = "CC113"
        '
        'CheckBox114
        '
        Me.CheckBox114.AutoSize = True
        Me.CheckBox114.Location = New System.Drawing.Point(206, 6)
        Me.CheckBox114.Name = "CheckBox114"
        Me.CheckBox114.Text = "CC114"
        '
        'CheckBox115
        '
        Me.CheckBox115.AutoSize = True
        Me.CheckBox115.Location = New System.Drawing.Point(206, 31)
        Me.CheckBox115.Name = "CheckBox115"
        Me.CheckBox115.Text = "CC115"
        '
        'CheckBox116
        '
        Me.CheckBox116.AutoSize = True
        Me.CheckBox116.Location = New System.Drawing.Point(206, 56)
        Me.CheckBox116.Name = "CheckBox116"
        Me.CheckBox116.Text = "CC116"
        '
        'CheckBox117
        '
        Me.CheckBox117.AutoSize = True
        Me.CheckBox117.Location = New System.Drawing.Point(206, 81)
        Me.CheckBox117.Name = "CheckBox117"
        Me.CheckBox117.Text = "CC117"
        '
        'CheckBox118
        '
        Me.CheckBox118.AutoSize = True
        Me.CheckBox118.Location = New System.Drawing.Point(206, 106)
        Me.CheckBox118.Name = "CheckBox118"
        Me.CheckBox118.Text = "CC118"
        '
        'CheckBox119
        '
        Me.CheckBox119.AutoSize = True
        Me.CheckBox119.Location = New System.Drawing.Point(206, 131)
        Me.CheckBox119.Name = "CheckBox119"
        Me.CheckBox119.Text = "CC119"
        '
        'CheckBox120
        '
        Me.CheckBox120.AutoSize = True
        Me.CheckBox120.Location = New System.Drawing.Point(406, 6)
        Me.CheckBox120.Name = "CheckBox120"
        Me.CheckBox120.Text = "CC120"
        '
        'CheckBox121
        '
        Me.CheckBox121.AutoSize = True
        Me.CheckBox121.Location = New System.Drawing.Point(406, 31)
        Me.CheckBox121.Name = "CheckBox121"
        Me.CheckBox121.Text = "CC121"
        '
        'CheckBox122
        '
        Me.CheckBox122.AutoSize = True
        Me.CheckBox122.Location = New System.Drawing.Point(406, 56)
        Me.CheckBox122.Name = "CheckBox122"
        Me.CheckBox122.Text = "CC122"
        '
        'CheckBox123
        '
        Me.CheckBox123.AutoSize = True
        Me.CheckBox123.Location = New System.Drawing.Point(406, 81)
        Me.CheckBox123.Name = "CheckBox123"
        Me.CheckBox123.Text = "CC123"
        '
        'CheckBox124
        '
        Me.CheckBox124.AutoSize = True
        Me.CheckBox124.Location = New System.Drawing.Point(406, 106)
        Me.CheckBox124.Name = "CheckBox124"
        Me.CheckBox124.Text = "CC124"
        '
        'CheckBox125
        '
        Me.CheckBox125.AutoSize = True
        Me.CheckBox125.Location = New System.Drawing.Point(406, 131)
        Me.CheckBox125.Name = "CheckBox125"
        Me.CheckBox125.Text = "CC125"
        '
        'CheckBox126
        '
        Me.CheckBox126.AutoSize = True
        Me.CheckBox126.Location = New System.Drawing.Point(606, 6)
        Me.CheckBox126.Name = "CheckBox126"
        Me.CheckBox126.Text = "CC126"
        '
        'CheckBox127
        '
        Me.CheckBox127.AutoSize = True
        Me.CheckBox127.Location = New System.Drawing.Point(606, 31)
        Me.CheckBox127.Name = "CheckBox127"
        Me.CheckBox127.Text = "CC127"
        '
        'CheckBox128
        '
        Me.CheckBox128.AutoSize = True
        Me.CheckBox128.Location = New System.Drawing.Point(606, 56)
        Me.CheckBox128.Name = "CheckBox128"
        Me.CheckBox128.Text = "CC128"
        '
        '清單1_dgv
        '
        Me.清單1_dgv.AllowUserToAddRows = False
        Me.清單1_dgv.Location = New System.Drawing.Point(12, 440)
        Me.清單1_dgv.Name = "清單1_dgv"
        Me.清單1_dgv.ReadOnly = True
        Me.清單1_dgv.Size = New System.Drawing.Size(1200, 400)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.清單_dgv)
        Me.Panel1.Controls.Add(Me.預設權限_dgv)
        Me.Panel1.Location = New System.Drawing.Point(840, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(372, 418)
        '
        '清單_dgv
        '
        Me.清單_dgv.AllowUserToAddRows = False
        Me.清單_dgv.Location = New System.Drawing.Point(0, 0)
        Me.清單_dgv.Name = "清單_dgv"
        Me.清單_dgv.ReadOnly = True
        Me.清單_dgv.Size = New System.Drawing.Size(372, 300)
        '
        '預設權限_dgv
        '
        Me.預設權限_dgv.AllowUserToAddRows = False
        Me.預設權限_dgv.Location = New System.Drawing.Point(0, 306)
        Me.預設權限_dgv.Name = "預設權限_dgv"
        Me.預設權限_dgv.ReadOnly = True
        Me.預設權限_dgv.Size = New System.Drawing.Size(372, 112)
        '
        '系統使用者管理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1224, 852)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.清單1_dgv)
        Me.Controls.Add(Me.系統權限)
        Me.Controls.Add(Me.工人_ch)
        Me.Controls.Add(Me.大間距1_ch)
        Me.Controls.Add(Me.中間距1_ch)
        Me.Controls.Add(Me.小間距1_ch)
        Me.Controls.Add(Me.語轉扭_bt)
        Me.Controls.Add(Me.自動生成_bt)
        Me.Controls.Add(Me.指定預設權限_bt)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.隱藏密碼_bt)
        Me.Controls.Add(Me.顯示密碼_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.修改_bt)
        Me.Controls.Add(Me.修改1_bt)
        Me.Controls.Add(Me.確認新增_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.級別_cb)
        Me.Controls.Add(Me.職稱1_cb)
        Me.Controls.Add(Me.職稱_cb)
        Me.Controls.Add(Me.職稱_lb)
        Me.Controls.Add(Me.組別1_cb)
        Me.Controls.Add(Me.組別_cb)
        Me.Controls.Add(Me.組別_lb)
        Me.Controls.Add(Me.課別1_cb)
        Me.Controls.Add(Me.課別_cb)
        Me.Controls.Add(Me.課別_lb)
        Me.Controls.Add(Me.處別1_cb)
        Me.Controls.Add(Me.處別_cb)
        Me.Controls.Add(Me.處別_lb)
        Me.Controls.Add(Me.部門1_cb)
        Me.Controls.Add(Me.部門_cb)
        Me.Controls.Add(Me.部門_lb)
        Me.Controls.Add(Me.NAS密碼_tb)
        Me.Controls.Add(Me.NAS密碼_lb)
        Me.Controls.Add(Me.NAS帳號_tb)
        Me.Controls.Add(Me.NAS帳號_lb)
        Me.Controls.Add(Me.密碼_tb)
        Me.Controls.Add(Me.密碼_lb)
        Me.Controls.Add(Me.帳號_tb)
        Me.Controls.Add(Me.帳號_lb)
        Me.Controls.Add(Me.姓名_tb)
        Me.Controls.Add(Me.姓名_lb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Name = "系統使用者管理"
        Me.Text = "系統使用者管理"
        CType(Me.清單1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.預設權限_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.業務權限_tp.ResumeLayout(False)
        Me.業務權限_tp.PerformLayout()
        Me.採購權限_tp.ResumeLayout(False)
        Me.採購權限_tp.PerformLayout()
        Me.工程權限_tp.ResumeLayout(False)
        Me.工程權限_tp.PerformLayout()
        Me.資料庫權限_tp.ResumeLayout(False)
        Me.資料庫權限_tp.PerformLayout()
        Me.人事管理_tp.ResumeLayout(False)
        Me.人事管理_tp.PerformLayout()
        Me.文件管理_tp.ResumeLayout(False)
        Me.文件管理_tp.PerformLayout()
        Me.系統權限.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 自動生成_bt As System.Windows.Forms.Button
    Friend WithEvents 處別1_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 組別1_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 課別1_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 職稱1_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 級別_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 部門1_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 語轉扭_bt As System.Windows.Forms.Button
    Friend WithEvents NAS密碼_tb As System.Windows.Forms.TextBox
    Friend WithEvents NAS帳號_lb As System.Windows.Forms.Label
    Friend WithEvents NAS密碼_lb As System.Windows.Forms.Label
    Friend WithEvents NAS帳號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 修改1_bt As System.Windows.Forms.Button
    Friend WithEvents 處別_lb As System.Windows.Forms.Label
    Friend WithEvents 指定預設權限_bt As System.Windows.Forms.Button
    Friend WithEvents 組別_lb As System.Windows.Forms.Label
    Friend WithEvents 查詢_bt As System.Windows.Forms.Button
    Friend WithEvents 職稱_lb As System.Windows.Forms.Label
    Friend WithEvents 隱藏密碼_bt As System.Windows.Forms.Button
    Friend WithEvents 部門_lb As System.Windows.Forms.Label
    Friend WithEvents 顯示密碼_bt As System.Windows.Forms.Button
    Friend WithEvents 新增_bt As System.Windows.Forms.Button
    Friend WithEvents 刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 修改_bt As System.Windows.Forms.Button
    Friend WithEvents 密碼_tb As System.Windows.Forms.TextBox
    Friend WithEvents 帳號_lb As System.Windows.Forms.Label
    Friend WithEvents 確認新增_bt As System.Windows.Forms.Button
    Friend WithEvents 密碼_lb As System.Windows.Forms.Label
    Friend WithEvents 姓名_lb As System.Windows.Forms.Label
    Friend WithEvents 帳號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 姓名_tb As System.Windows.Forms.TextBox
    Friend WithEvents 課別_lb As System.Windows.Forms.Label
    Friend WithEvents 大間距1_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 中間距1_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 小間距1_ch As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox63 As System.Windows.Forms.CheckBox
    Friend WithEvents 系統權限 As System.Windows.Forms.TabControl
    Friend WithEvents 業務權限_tp As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox62 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox61 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox60 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox107 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox128 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox127 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox126 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox125 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox124 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox123 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox116 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox114 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox99 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox98 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox101 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox102 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox103 As System.Windows.Forms.CheckBox
    Friend WithEvents 採購權限_tp As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox75 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox73 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox74 As System.Windows.Forms.CheckBox

End Class
