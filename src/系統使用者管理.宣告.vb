<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Set_格式設定 looks up CheckBox1 through CheckBox{權限數量} with Controls.Find, searching nested
    ''' containers by control name. The numbered names therefore carry meaning, and renaming or
    ''' removing any box in that range makes the lookup throw.
    ''' </summary>
    Friend WithEvents CheckBox72 As CheckBox
    Friend WithEvents CheckBox42 As CheckBox
    Friend WithEvents CheckBox39 As CheckBox
    Friend WithEvents CheckBox38 As CheckBox
    Friend WithEvents CheckBox37 As CheckBox
    Friend WithEvents CheckBox36 As CheckBox
    Friend WithEvents CheckBox35 As CheckBox
    Friend WithEvents CheckBox34 As CheckBox
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents CheckBox31 As CheckBox
    Friend WithEvents CheckBox30 As CheckBox
    Friend WithEvents CheckBox29 As CheckBox
    Friend WithEvents CheckBox28 As CheckBox
    Friend WithEvents CheckBox27 As CheckBox
    Friend WithEvents CheckBox26 As CheckBox
    Friend WithEvents CheckBox25 As CheckBox
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents 工程權限_tp As TabPage
    Friend WithEvents CheckBox54 As CheckBox
    Friend WithEvents CheckBox53 As CheckBox
    Friend WithEvents CheckBox110 As CheckBox
    Friend WithEvents CheckBox109 As CheckBox
    Friend WithEvents CheckBox108 As CheckBox
    Friend WithEvents CheckBox106 As CheckBox
    Friend WithEvents CheckBox105 As CheckBox
    Friend WithEvents CheckBox104 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox86 As CheckBox
    Friend WithEvents CheckBox85 As CheckBox
    Friend WithEvents CheckBox71 As CheckBox
    Friend WithEvents CheckBox70 As CheckBox
    Friend WithEvents CheckBox40 As CheckBox
    Friend WithEvents CheckBox69 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox59 As CheckBox
    Friend WithEvents CheckBox58 As CheckBox
    Friend WithEvents CheckBox57 As CheckBox
    Friend WithEvents CheckBox56 As CheckBox
    Friend WithEvents CheckBox50 As CheckBox
    Friend WithEvents CheckBox49 As CheckBox
    Friend WithEvents CheckBox48 As CheckBox
    Friend WithEvents CheckBox47 As CheckBox
    Friend WithEvents CheckBox46 As CheckBox
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents CheckBox32 As CheckBox
    Friend WithEvents CheckBox97 As CheckBox
    Friend WithEvents CheckBox66 As CheckBox
    Friend WithEvents CheckBox96 As CheckBox
    Friend WithEvents CheckBox65 As CheckBox
    Friend WithEvents CheckBox95 As CheckBox
    Friend WithEvents CheckBox94 As CheckBox
    Friend WithEvents CheckBox64 As CheckBox
    Friend WithEvents CheckBox68 As CheckBox
    Friend WithEvents CheckBox93 As CheckBox
    Friend WithEvents CheckBox92 As CheckBox
    Friend WithEvents CheckBox91 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox90 As CheckBox
    Friend WithEvents CheckBox78 As CheckBox
    Friend WithEvents CheckBox79 As CheckBox
    Friend WithEvents CheckBox76 As CheckBox
    Friend WithEvents CheckBox77 As CheckBox
    Friend WithEvents CheckBox55 As CheckBox
    Friend WithEvents CheckBox113 As CheckBox
    Friend WithEvents CheckBox112 As CheckBox
    Friend WithEvents CheckBox111 As CheckBox
    Friend WithEvents CheckBox89 As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents CheckBox100 As CheckBox
    Friend WithEvents CheckBox23 As CheckBox
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents CheckBox17 As CheckBox
    Friend WithEvents CheckBox67 As CheckBox
    Friend WithEvents CheckBox82 As CheckBox
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents CheckBox80 As CheckBox
    Friend WithEvents CheckBox81 As CheckBox
    Friend WithEvents 資料庫權限_tp As TabPage
    Friend WithEvents CheckBox88 As CheckBox
    Friend WithEvents CheckBox87 As CheckBox
    Friend WithEvents CheckBox84 As CheckBox
    Friend WithEvents CheckBox45 As CheckBox
    Friend WithEvents CheckBox44 As CheckBox
    Friend WithEvents CheckBox43 As CheckBox
    Friend WithEvents CheckBox41 As CheckBox
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    ''' <summary>
    ''' CheckBox1 is the first box that Set_格式設定 clears, because its loop starts at 1, not 0.
    ''' </summary>
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CheckBox83 As CheckBox
    ''' <summary>
    ''' 下拉清單_職稱 copies this box's Text into PA48 before it runs the title query. Its SelectedIndex
    ''' is also copied from 處別1_cb, so both lists must hold their items in the same order.
    ''' </summary>
    Friend WithEvents 處別_cb As ComboBox
    Friend WithEvents CheckBox121 As CheckBox
    ''' <summary>
    ''' Set_權限清單 sets DataSource to Nothing, then binds this grid to a new DataSet. That DataSet
    ''' holds the default permissions queried for the current 職稱_cb.Text, which is passed through
    ''' PA40.
    ''' </summary>
    Friend WithEvents 預設權限_dgv As DataGridView
    Friend WithEvents CheckBox120 As CheckBox
    Friend WithEvents CheckBox119 As CheckBox
    Friend WithEvents CheckBox118 As CheckBox
    Friend WithEvents CheckBox117 As CheckBox
    ''' <summary>
    ''' This box and 組別1_cb copy SelectedIndex to each other. The second copy finds the index
    ''' already equal, so the handlers stop there.
    ''' </summary>
    Friend WithEvents 組別_cb As ComboBox
    Friend WithEvents CheckBox115 As CheckBox
    ''' <summary>
    ''' This box only receives its SelectedIndex from 課別1_cb and never sends one back.
    ''' </summary>
    Friend WithEvents 課別_cb As ComboBox
    ''' <summary>
    ''' 下拉清單_職稱 fills this box in step with 級別_cb and 職稱1_cb, one item per row in each. The same
    ''' index therefore names the same title in all three lists.
    ''' </summary>
    Friend WithEvents 職稱_cb As ComboBox
    ''' <summary>
    ''' This box's first item is an empty string, followed by one full department name per row.
    ''' 部門1_cb holds the shortened names at the same indexes, which its SelectedIndexChanged handler
    ''' depends on.
    ''' </summary>
    Friend WithEvents 部門_cb As ComboBox
    ''' <summary>
    ''' This is the display copy of the user list. Columns 3, 4, 5 and 7 are cut at a space or "/".
    ''' Columns are hidden by position, and each row's color comes from its 級別 value.
    ''' </summary>
    Friend WithEvents 清單1_dgv As DataGridView
    ''' <summary>
    ''' This grid is bound to the untrimmed copy of the same query. Set_grid overwrites column 2
    ''' with asterisks while passwords are hidden.
    ''' </summary>
    Friend WithEvents 清單_dgv As DataGridView
    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' A click copies this box's state into 全域變數.工人 and then rebuilds both user grids.
    ''' </summary>
    Friend WithEvents 工人_ch As CheckBox
    Friend WithEvents 人事管理_tp As TabPage
    Friend WithEvents 文件管理_tp As TabPage

    ' 1.變數
    Dim 資料長度, 資料寬度, BBNN1, 轉換位置 As Integer
    ''' <summary>
    ''' Dim at class level makes a Private field that lives as long as the form. In the Dim list
    ''' above, the single As Integer applies to all four names, so each is an Integer starting at 0.
    ''' This String starts as Nothing, not as an empty string.
    ''' </summary>
    Dim 權限代號 As String
    Dim 權限名稱 As String
    ''' <summary>
    ''' This starts as Nothing. VB's = operator treats Nothing as equal to "", but calling a String
    ''' method such as Length or Trim on it throws, so check it with String.IsNullOrEmpty first.
    ''' </summary>
    Dim 權限編號 As String
End Class
