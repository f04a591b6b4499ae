''' <summary>
''' 只供編譯：SQL_人事系統管理 讀取 休假申請 畫面的這些控制項，但第一版沒有這個畫面，也沒有任何地方開啟它。
''' </summary>
Public Class 休假申請
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared with As New, each control exists as soon as the form object does, without being
    ''' added to Controls.
    ''' </summary>
    Friend 特假日期_tb As New TextBox
    Friend 員工編號_tb As New TextBox
    Friend 請假類別_cb As New ComboBox
    Friend 事由_tb As New TextBox
    Friend 資料指定圖庫_tb As New TextBox
    Friend 圖片流水號_tb As New TextBox
    Friend 請休假時數_cb As New ComboBox
End Class
