''' <summary>
''' 只供編譯：SQL_人事系統管理.SQL_核准修改 讀取 休假核准 畫面的這些控制項，但第一版沒有這個畫面，也沒有任何地方開啟它。
''' </summary>
Public Class 休假核准
    Inherits System.Windows.Forms.Form

    Friend 請假日期_tb As New TextBox
    Friend 員工編號_tb As New TextBox
End Class
