''' <summary>
''' 只供編譯：SQL_客戶系統管理 讀取 客戶資料表 畫面的這些控制項，但第一版沒有這個畫面，也沒有任何地方開啟它。
''' </summary>
Public Class 客戶資料表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field is created by its New initializer when the form instance is built, so code
    ''' reading any of them gets an empty control rather than Nothing. Friend makes them reachable
    ''' from anywhere in the same assembly.
    ''' </summary>
    Friend 流水號_tb As New TextBox
    Friend 客戶名稱_tb As New TextBox
    Friend 分類2_cb As New ComboBox
    Friend 電話_tb As New TextBox
    Friend 傳真_tb As New TextBox
    Friend 地址_tb As New TextBox
    Friend 姓名1_tb As New TextBox
    Friend 職務1_tb As New TextBox
    Friend 聯繫方式1_tb As New TextBox
    Friend 負責區域1_tb As New TextBox
    Friend 姓名2_tb As New TextBox
    Friend 職務2_tb As New TextBox
    Friend 聯繫方式2_tb As New TextBox
    Friend 負責區域2_tb As New TextBox
    Friend 姓名3_tb As New TextBox
    Friend 職務3_tb As New TextBox
    Friend 聯繫方式3_tb As New TextBox
    Friend 負責區域3_tb As New TextBox
    Friend 來源_tb As New TextBox
    Friend 簽約_tb As New TextBox
    Friend 客需_tb As New TextBox
    ''' <summary>
    ''' A new DateTimePicker's Value starts at the current date and time, so this picker yields a
    ''' date even if nothing sets it.
    ''' </summary>
    Friend 訪談日期_dtp As New DateTimePicker
    Friend 訪談編號_tb As New TextBox
    Friend 會議名稱_tb As New TextBox
    Friend 會議地點_tb As New TextBox
    Friend 出席人員_tb As New TextBox
    Friend 會議內容_tb As New TextBox
    Friend 附件編碼_lb As New Label
    Friend 附件編碼1_lb As New Label
End Class
