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
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 控制表_dgv As DataGridView
    Friend WithEvents 列印_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 儲存_bt As Button
    Friend WithEvents 已儲存的公函_rb As RadioButton
    Friend WithEvents 已作廢的公函_rb As RadioButton
    Friend WithEvents 選擇日期_dtp As DateTimePicker
    Friend WithEvents Label29 As Label
    Friend WithEvents Label0 As Label
    Friend WithEvents Label1 As Label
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
    Friend WithEvents 字體_NUD As NumericUpDown
    Friend WithEvents 查詢_tb As Button
    Friend WithEvents 縮放_tb As Button
    Friend WithEvents 速別_tb As ComboBox
    Friend WithEvents 密等_tb As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents 標題_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 複製_bt As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents QRCode2_pb As PictureBox
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    Friend WithEvents 說明_rtb As RichTextBox
    Friend WithEvents 公函申請_pl As Panel
    Friend WithEvents 已過審_rb As RadioButton
    Friend WithEvents 送審確認_bt As Button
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
    Private ReadOnly QRCODE As New DotNetBarcode

    ''' <summary>
    ''' WithEvents fields are Nothing until assigned. Each assignment attaches the Handles-clause
    ''' handlers, so no control is usable before InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
