''' <summary>
''' 只供編譯：SQL_人事系統管理 讀取 加班審核 畫面的這些控制項，但第一版沒有這個畫面，也沒有任何地方開啟它。
''' </summary>
Public Class 加班審核
    Inherits System.Windows.Forms.Form

    Friend 審核人1_tb As New TextBox
    Friend 審核人2_tb As New TextBox
    Friend 特假日期_tb As New TextBox
    Friend 員工編號_tb As New TextBox
End Class
