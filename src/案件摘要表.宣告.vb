' Holds the designer-managed half of the 案件摘要表 form: WithEvents references to its date pickers,
' clear buttons, tabs, split containers, labels and address text boxes, which lets event handlers
' bind to them through Handles clauses. It also holds private fields for an Excel session and for
' dragging.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 案件摘要表
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The seven 開始 pickers pair by number with the 結束 pickers declared below, giving seven
    ''' numbered 租賃條件 date ranges.
    ''' </summary>
    Friend WithEvents 租賃條件7開始_dtp As DateTimePicker
    Friend WithEvents 租賃條件6開始_dtp As DateTimePicker
    Friend WithEvents 租賃條件5開始_dtp As DateTimePicker
    Friend WithEvents 租賃條件4開始_dtp As DateTimePicker
    Friend WithEvents 租賃條件3開始_dtp As DateTimePicker
    Friend WithEvents 租賃條件2開始_dtp As DateTimePicker
    Friend WithEvents 租賃條件1開始_dtp As DateTimePicker
    Friend WithEvents SplitContainer25 As SplitContainer
    ''' <summary>
    ''' There are seven 清除 buttons, numbered 10 through 16 rather than from 1.
    ''' </summary>
    Friend WithEvents 清除16_bt As Button
    Friend WithEvents 清除15_bt As Button
    Friend WithEvents 清除14_bt As Button
    Friend WithEvents 清除13_bt As Button
    Friend WithEvents 清除12_bt As Button
    Friend WithEvents 清除11_bt As Button
    Friend WithEvents 清除10_bt As Button
    Friend WithEvents Label95 As Label
    Friend WithEvents 租賃條件7結束_dtp As DateTimePicker
    Friend WithEvents Label93 As Label
    Friend WithEvents 租賃條件6結束_dtp As DateTimePicker
    Friend WithEvents Label91 As Label
    Friend WithEvents 租賃條件5結束_dtp As DateTimePicker
    Friend WithEvents Label89 As Label
    Friend WithEvents 租賃條件4結束_dtp As DateTimePicker
    Friend WithEvents Label87 As Label
    Friend WithEvents 租賃條件3結束_dtp As DateTimePicker
    Friend WithEvents Label85 As Label
    Friend WithEvents 租賃條件2結束_dtp As DateTimePicker
    Friend WithEvents Label84 As Label
    Friend WithEvents 租賃條件1結束_dtp As DateTimePicker
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents Label56 As Label
    Friend WithEvents Label118 As Label
    ''' <summary>
    ''' Address boxes come in three numbered pairs, each 地址 box matched with the 鄰近地址 box of the
    ''' same number.
    ''' </summary>
    Friend WithEvents 地址1_tb As TextBox
    Friend WithEvents 鄰近地址1_tb As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label119 As Label
    Friend WithEvents Label120 As Label
    Friend WithEvents 地址2_tb As TextBox
    Friend WithEvents 鄰近地址2_tb As TextBox
    Friend WithEvents Label121 As Label
    Friend WithEvents Label122 As Label
    Friend WithEvents 地址3_tb As TextBox
    Friend WithEvents 鄰近地址3_tb As TextBox

    ''' <summary>
    ''' DGVX starts at 0 until code assigns it.
    ''' </summary>
    Private DGVX As Integer
    ''' <summary>
    ''' Class-level Dim fields are Private, and these Excel references stay Nothing until assigned,
    ''' so any code using them must create or open them first.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    ''' <summary>
    ''' OldX and OldY start at 0 and drag starts False for each new form instance.
    ''' </summary>
    Dim OldX As Long, OldY As Long, drag As Boolean   '是否啟動拖曳

End Class
