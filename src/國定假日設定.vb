''' <summary>
''' 只供編譯：SQL_人事系統管理 讀取 國定假日設定 畫面的這些控制項，但第一版沒有這個畫面，也沒有任何地方開啟它。
''' </summary>
Public Class 國定假日設定
    Inherits System.Windows.Forms.Form

    Friend 請假日期_tb As New TextBox
    Friend 請假類別_cb As New ComboBox
    Friend TextBox5 As New TextBox
End Class
