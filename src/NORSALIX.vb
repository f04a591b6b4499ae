' Declares the controls of a designer-generated Windows Forms form as fields, plus a few plain
' private fields. The form has a menu strip with nested menu items, a status strip with labels and
' a progress bar, a tooltip, two Windows Forms timers, and Button and PictureBox pairs whose names
' share a prefix. Every control field is declared Friend WithEvents, so Handles clauses in any
' part of this partial class can bind to it. Assigning a new instance to one of these fields
' detaches handlers from the old control and attaches them to the new one.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Timers
Imports System.Security.Cryptography
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that need disposal along with the form. It is Nothing until something
    ''' assigns it, so code that uses it must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' VB implements each WithEvents field as a property. Setting one to Nothing unhooks its
    ''' Handles-bound event handlers, and those handlers do not run again until a control is
    ''' assigned.
    ''' </summary>
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This field has the same name as its type. Inside the class, the bare name ToolTip means this
    ''' field, so code here that needs the type must write the full System.Windows.Forms.ToolTip.
    ''' The same applies to StatusStrip and MenuStrip.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' The _tsm suffix marks menu items. Several prefixes also appear on a _bt button and a _pb
    ''' picture box, but these are separate controls, each with its own events.
    ''' </summary>
    Friend WithEvents 個人帳號管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統設定_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 業務管理系統_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 案件管理系統_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 工務管理系統_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統使用者管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統權限預設表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統組織架構設定_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 部門權限設定_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統通用變數管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統編碼規則_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統對應電腦註冊_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統執行檔版本管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The _tss and _TSSL suffixes both mark status strip labels, and the case of a suffix differs
    ''' from field to field. A search by suffix should therefore ignore case.
    ''' </summary>
    Friend WithEvents 著作權_tss As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents 執行進度_tss As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The progress bar's Value must stay between Minimum and Maximum, which default to 0 and 100.
    ''' Setting a value outside that range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents 合計_TSSL As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents 人事管理系統_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ID卡配置設定_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 加班申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 加班核准_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行事曆請假_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 公司組織結構_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統組織結構與權限設定_tsm As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The type is fully qualified because the Imports of System.Timers brings a second Timer type
    ''' into scope. A Windows Forms timer raises Tick on the UI thread, so its handlers can update
    ''' these controls directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents 案件摘要表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 客戶資料表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 洽談日報表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TESTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 案場清單_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 報修單_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 文件管理系統_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 文件_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 公函_tsm As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' From here on, buttons and picture boxes come in pairs that share a prefix: _bt marks the
    ''' button and _pb the picture box. 案件摘要表_pt is the picture box for 案件摘要表_bt, so a search for
    ''' _pb alone will miss it.
    ''' </summary>
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents 太陽能資訊表_bt As System.Windows.Forms.Button
    Friend WithEvents 太陽能資訊表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 案件摘要表_bt As System.Windows.Forms.Button
    Friend WithEvents 案件摘要表_pt As System.Windows.Forms.PictureBox
    Friend WithEvents 到離職管理_bt As System.Windows.Forms.Button
    Friend WithEvents 到離職管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統權限預設表_bt As System.Windows.Forms.Button
    Friend WithEvents 系統權限預設表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統使用者管理_bt As System.Windows.Forms.Button
    Friend WithEvents 系統使用者管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統通用變數管理_bt As System.Windows.Forms.Button
    Friend WithEvents 系統通用變數管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 個人帳號管理_bt As System.Windows.Forms.Button
    Friend WithEvents 個人帳號管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統對應電腦註冊_bt As System.Windows.Forms.Button
    Friend WithEvents 系統對應電腦註冊_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 部門權限設定_bt As System.Windows.Forms.Button
    Friend WithEvents 部門權限設定_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統組織架構設定_bt As System.Windows.Forms.Button
    Friend WithEvents 系統組織架構設定_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統組織結構與權限設定_bt As System.Windows.Forms.Button
    Friend WithEvents 系統組織結構與權限設定_pb As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Separators only split menu groups and raise no click events that matter.
    ''' </summary>
    Friend WithEvents 到離職管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 休假申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 休假核准_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 休假歷史紀錄_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 國定假日設定_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 加班申請資料_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 考勤明細表_tsm As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' 原面板寬 and 原面板高 start at 0.0, and each array field below starts as Nothing. Indexing an array
    ''' before something has allocated it throws NullReferenceException.
    ''' </summary>
    Private 原面板寬 As Double
    Private 原面板高 As Double
    ''' <summary>
    ''' Starts at 0. VB checks integer overflow by default, so incrementing past Integer.MaxValue
    ''' throws OverflowException instead of wrapping around to a negative value.
    ''' </summary>
    Private m_ChildFormNumber As Integer

End Class
