''' <summary>
''' 只供編譯：SQL_客戶系統管理.SQL_訪談日報表 讀取 訪談日報表 畫面的這些控制項，但第一版沒有這個畫面，也沒有任何地方開啟它。
''' </summary>
Public Class 訪談日報表
    Inherits System.Windows.Forms.Form

    Friend 開始日期_dtp As New DateTimePicker
    Friend 結束日期_dtp As New DateTimePicker
    Friend 關鍵字_tb As New TextBox
End Class
