' Declares the form's disposal logic, its button, text box, check box, combo box and label fields,
' a Boolean flag and Excel interop fields, with a constructor that calls InitializeComponent.
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 太陽能資訊表
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base Form's cleanup still runs if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 清除5_bt As Button
    Friend WithEvents KW數_tb As TextBox
    Friend WithEvents 包含摘要資料_ch As CheckBox
    Friend WithEvents 列印_bt As Button
    Friend WithEvents 太陽流水號_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 地主_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 地址_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 存檔_bt As Button
    Friend WithEvents 同出租方_bt As Button
    Friend WithEvents YS員工_cb As ComboBox
    Friend WithEvents Label4 As Label

    Dim 已開啟 As Boolean = False

    ''' <summary>
    ''' Holds Nothing until an Excel application is assigned, and the workbook and worksheet fields
    ''' below also default to Nothing.
    ''' </summary>
    Dim xlApp As Excel.Application = Nothing
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
