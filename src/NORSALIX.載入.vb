' Records the main form's starting layout when it loads, then builds the window title. The Load
' handler copies the size and position of the flow panel, of each menu button, of each button's
' icon and of each label into form-level fields and arrays. A button and its icon share the same
' slot number. The arrays must already be allocated before Load runs, because the handler only
' writes into them by index. After the capture, Load calls 主頁標題, which appends the connection
' type, the user, the version and, for level "00" only, the IP to the caption. 主頁開啟 is set to True
' as the final step.
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per form instance, when WinForms raises Load before the form is first shown, so
    ''' the values read here are the layout the controls have before the user can resize or move
    ''' anything. It fills 33 button slots, 33 icon slots and 14 label slots. Control names do not
    ''' always match the slot: Button12 and PictureBox12 sit at index 11, and Button20 and
    ''' PictureBox20 sit at index 19. The icons at indexes 3 and 17 are the controls ending in _pt
    ''' rather than _pb. 主頁開啟 is set last, so it becomes True only if every capture and the title
    ''' step finished without an exception.
    ''' </summary>
    Private Sub NORSALIX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' 原面板寬 and 原面板高 hold the panel's starting width and height. For example, a 900×560 panel
        ' gives 原面板寬 = 900 and 原面板高 = 560.
        原面板寬 = 流程空間_p.Size.Width
        原面板高 = 流程空間_p.Size.Height

        ' Button entries use indexes 0 to 32 in 原按鈕寬, 原按鈕高, 原按鈕X and 原按鈕Y. Whatever arrays back these
        ' must have at least 33 slots, or index 32 throws IndexOutOfRangeException.
        原按鈕寬(0) = 客戶資料表_bt.Size.Width
        原按鈕高(0) = 客戶資料表_bt.Size.Height
        原按鈕X(0) = 客戶資料表_bt.Location.X
        原按鈕Y(0) = 客戶資料表_bt.Location.Y

        原按鈕寬(1) = 洽談日報表_bt.Size.Width
        原按鈕高(1) = 洽談日報表_bt.Size.Height
        原按鈕X(1) = 洽談日報表_bt.Location.X
        原按鈕Y(1) = 洽談日報表_bt.Location.Y

        原按鈕寬(2) = 案場清單_bt.Size.Width
        原按鈕高(2) = 案場清單_bt.Size.Height
        原按鈕X(2) = 案場清單_bt.Location.X
        原按鈕Y(2) = 案場清單_bt.Location.Y

        原按鈕寬(3) = 客戶資料轉移_bt.Size.Width
        原按鈕高(3) = 客戶資料轉移_bt.Size.Height
        原按鈕X(3) = 客戶資料轉移_bt.Location.X
        原按鈕Y(3) = 客戶資料轉移_bt.Location.Y

        原按鈕寬(4) = 休假歷史紀錄_bt.Size.Width
        原按鈕高(4) = 休假歷史紀錄_bt.Size.Height
        原按鈕X(4) = 休假歷史紀錄_bt.Location.X
        原按鈕Y(4) = 休假歷史紀錄_bt.Location.Y

        原按鈕寬(5) = 加班申請資料_bt.Size.Width
        原按鈕高(5) = 加班申請資料_bt.Size.Height
        原按鈕X(5) = 加班申請資料_bt.Location.X
        原按鈕Y(5) = 加班申請資料_bt.Location.Y

        原按鈕寬(6) = 休假核准_bt.Size.Width
        原按鈕高(6) = 休假核准_bt.Size.Height
        原按鈕X(6) = 休假核准_bt.Location.X
        原按鈕Y(6) = 休假核准_bt.Location.Y

        原按鈕寬(7) = 加班核准_bt.Size.Width
        原按鈕高(7) = 加班核准_bt.Size.Height
        原按鈕X(7) = 加班核准_bt.Location.X
        原按鈕Y(7) = 加班核准_bt.Location.Y

        原按鈕寬(8) = 休假申請_bt.Size.Width
        原按鈕高(8) = 休假申請_bt.Size.Height
        原按鈕X(8) = 休假申請_bt.Location.X
        原按鈕Y(8) = 休假申請_bt.Location.Y

        原按鈕寬(9) = 加班申請_bt.Size.Width
        原按鈕高(9) = 加班申請_bt.Size.Height
        原按鈕X(9) = 加班申請_bt.Location.X
        原按鈕Y(9) = 加班申請_bt.Location.Y

        原按鈕寬(10) = 公司組織結構_bt.Size.Width
        原按鈕高(10) = 公司組織結構_bt.Size.Height
        原按鈕X(10) = 公司組織結構_bt.Location.X
        原按鈕Y(10) = 公司組織結構_bt.Location.Y

        原按鈕寬(11) = Button12.Size.Width
        原按鈕高(11) = Button12.Size.Height
        原按鈕X(11) = Button12.Location.X
        原按鈕Y(11) = Button12.Location.Y

        原按鈕寬(12) = 考勤明細表_bt.Size.Width
        原按鈕高(12) = 考勤明細表_bt.Size.Height
        原按鈕X(12) = 考勤明細表_bt.Location.X
        原按鈕Y(12) = 考勤明細表_bt.Location.Y

        原按鈕寬(13) = 行事曆請假_bt.Size.Width
        原按鈕高(13) = 行事曆請假_bt.Size.Height
        原按鈕X(13) = 行事曆請假_bt.Location.X
        原按鈕Y(13) = 行事曆請假_bt.Location.Y

        原按鈕寬(14) = ID卡配置設定_bt.Size.Width
        原按鈕高(14) = ID卡配置設定_bt.Size.Height
        原按鈕X(14) = ID卡配置設定_bt.Location.X
        原按鈕Y(14) = ID卡配置設定_bt.Location.Y

        原按鈕寬(15) = 國定假日設定_bt.Size.Width
        原按鈕高(15) = 國定假日設定_bt.Size.Height
        原按鈕X(15) = 國定假日設定_bt.Location.X
        原按鈕Y(15) = 國定假日設定_bt.Location.Y

        原按鈕寬(16) = 到離職管理_bt.Size.Width
        原按鈕高(16) = 到離職管理_bt.Size.Height
        原按鈕X(16) = 到離職管理_bt.Location.X
        原按鈕Y(16) = 到離職管理_bt.Location.Y

        原按鈕寬(17) = 案件摘要表_bt.Size.Width
        原按鈕高(17) = 案件摘要表_bt.Size.Height
        原按鈕X(17) = 案件摘要表_bt.Location.X
        原按鈕Y(17) = 案件摘要表_bt.Location.Y

        原按鈕寬(18) = 太陽能資訊表_bt.Size.Width
        原按鈕高(18) = 太陽能資訊表_bt.Size.Height
        原按鈕X(18) = 太陽能資訊表_bt.Location.X
        原按鈕Y(18) = 太陽能資訊表_bt.Location.Y

        原按鈕寬(19) = Button20.Size.Width
        原按鈕高(19) = Button20.Size.Height
        原按鈕X(19) = Button20.Location.X
        原按鈕Y(19) = Button20.Location.Y

        原按鈕寬(20) = 公函_bt.Size.Width
        原按鈕高(20) = 公函_bt.Size.Height
        原按鈕X(20) = 公函_bt.Location.X
        原按鈕Y(20) = 公函_bt.Location.Y

        原按鈕寬(21) = 公函審核_bt.Size.Width
        原按鈕高(21) = 公函審核_bt.Size.Height
        原按鈕X(21) = 公函審核_bt.Location.X
        原按鈕Y(21) = 公函審核_bt.Location.Y

        原按鈕寬(22) = 文件_bt.Size.Width
        原按鈕高(22) = 文件_bt.Size.Height
        原按鈕X(22) = 文件_bt.Location.X
        原按鈕Y(22) = 文件_bt.Location.Y

        原按鈕寬(23) = 系統執行檔版本管理_bt.Size.Width
        原按鈕高(23) = 系統執行檔版本管理_bt.Size.Height
        原按鈕X(23) = 系統執行檔版本管理_bt.Location.X
        原按鈕Y(23) = 系統執行檔版本管理_bt.Location.Y

        原按鈕寬(24) = 系統對應電腦註冊_bt.Size.Width
        原按鈕高(24) = 系統對應電腦註冊_bt.Size.Height
        原按鈕X(24) = 系統對應電腦註冊_bt.Location.X
        原按鈕Y(24) = 系統對應電腦註冊_bt.Location.Y

        原按鈕寬(25) = 個人帳號管理_bt.Size.Width
        原按鈕高(25) = 個人帳號管理_bt.Size.Height
        原按鈕X(25) = 個人帳號管理_bt.Location.X
        原按鈕Y(25) = 個人帳號管理_bt.Location.Y

        原按鈕寬(26) = 系統通用變數管理_bt.Size.Width
        原按鈕高(26) = 系統通用變數管理_bt.Size.Height
        原按鈕X(26) = 系統通用變數管理_bt.Location.X
        原按鈕Y(26) = 系統通用變數管理_bt.Location.Y

        原按鈕寬(27) = 系統使用者管理_bt.Size.Width
        原按鈕高(27) = 系統使用者管理_bt.Size.Height
        原按鈕X(27) = 系統使用者管理_bt.Location.X
        原按鈕Y(27) = 系統使用者管理_bt.Location.Y

        原按鈕寬(28) = 系統權限預設表_bt.Size.Width
        原按鈕高(28) = 系統權限預設表_bt.Size.Height
        原按鈕X(28) = 系統權限預設表_bt.Location.X
        原按鈕Y(28) = 系統權限預設表_bt.Location.Y

        原按鈕寬(29) = 系統組織結構與權限設定_bt.Size.Width
        原按鈕高(29) = 系統組織結構與權限設定_bt.Size.Height
        原按鈕X(29) = 系統組織結構與權限設定_bt.Location.X
        原按鈕Y(29) = 系統組織結構與權限設定_bt.Location.Y

        原按鈕寬(30) = 系統組織架構設定_bt.Size.Width
        原按鈕高(30) = 系統組織架構設定_bt.Size.Height
        原按鈕X(30) = 系統組織架構設定_bt.Location.X
        原按鈕Y(30) = 系統組織架構設定_bt.Location.Y

        原按鈕寬(31) = 部門權限設定_bt.Size.Width
        原按鈕高(31) = 部門權限設定_bt.Size.Height
        原按鈕X(31) = 部門權限設定_bt.Location.X
        原按鈕Y(31) = 部門權限設定_bt.Location.Y

        原按鈕寬(32) = 報修單_bt.Size.Width
        原按鈕高(32) = 報修單_bt.Size.Height
        原按鈕X(32) = 報修單_bt.Location.X
        原按鈕Y(32) = 報修單_bt.Location.Y

        ' Icon entries mirror the button entries index for index: 原圖示寬, 原圖示高, 原圖示X and 原圖示Y slot i
        ' belong to the same menu item as button slot i. A new menu item must take the same free
        ' index in both groups, or a button and its icon will be tracked under different entries.
        原圖示寬(0) = 客戶資料表_pb.Size.Width
        原圖示高(0) = 客戶資料表_pb.Size.Height
        原圖示X(0) = 客戶資料表_pb.Location.X
        原圖示Y(0) = 客戶資料表_pb.Location.Y

        原圖示寬(1) = 洽談日報表_pb.Size.Width
        原圖示高(1) = 洽談日報表_pb.Size.Height
        原圖示X(1) = 洽談日報表_pb.Location.X
        原圖示Y(1) = 洽談日報表_pb.Location.Y

        原圖示寬(2) = 案場清單_pb.Size.Width
        原圖示高(2) = 案場清單_pb.Size.Height
        原圖示X(2) = 案場清單_pb.Location.X
        原圖示Y(2) = 案場清單_pb.Location.Y

        原圖示寬(3) = 客戶資料轉移_pt.Size.Width
        原圖示高(3) = 客戶資料轉移_pt.Size.Height
        原圖示X(3) = 客戶資料轉移_pt.Location.X
        原圖示Y(3) = 客戶資料轉移_pt.Location.Y

        原圖示寬(4) = 休假歷史紀錄_pb.Size.Width
        原圖示高(4) = 休假歷史紀錄_pb.Size.Height
        原圖示X(4) = 休假歷史紀錄_pb.Location.X
        原圖示Y(4) = 休假歷史紀錄_pb.Location.Y

        原圖示寬(5) = 加班申請資料_pb.Size.Width
        原圖示高(5) = 加班申請資料_pb.Size.Height
        原圖示X(5) = 加班申請資料_pb.Location.X
        原圖示Y(5) = 加班申請資料_pb.Location.Y

        原圖示寬(6) = 休假核准_pb.Size.Width
        原圖示高(6) = 休假核准_pb.Size.Height
        原圖示X(6) = 休假核准_pb.Location.X
        原圖示Y(6) = 休假核准_pb.Location.Y

        原圖示寬(7) = 加班核准_pb.Size.Width
        原圖示高(7) = 加班核准_pb.Size.Height
        原圖示X(7) = 加班核准_pb.Location.X
        原圖示Y(7) = 加班核准_pb.Location.Y

        原圖示寬(8) = 休假申請_pb.Size.Width
        原圖示高(8) = 休假申請_pb.Size.Height
        原圖示X(8) = 休假申請_pb.Location.X
        原圖示Y(8) = 休假申請_pb.Location.Y

        原圖示寬(9) = 加班申請_pb.Size.Width
        原圖示高(9) = 加班申請_pb.Size.Height
        原圖示X(9) = 加班申請_pb.Location.X
        原圖示Y(9) = 加班申請_pb.Location.Y

        原圖示寬(10) = 公司組織結構_pb.Size.Width
        原圖示高(10) = 公司組織結構_pb.Size.Height
        原圖示X(10) = 公司組織結構_pb.Location.X
        原圖示Y(10) = 公司組織結構_pb.Location.Y

        原圖示寬(11) = PictureBox12.Size.Width
        原圖示高(11) = PictureBox12.Size.Height
        原圖示X(11) = PictureBox12.Location.X
        原圖示Y(11) = PictureBox12.Location.Y

        原圖示寬(12) = 考勤明細表_pb.Size.Width
        原圖示高(12) = 考勤明細表_pb.Size.Height
        原圖示X(12) = 考勤明細表_pb.Location.X
        原圖示Y(12) = 考勤明細表_pb.Location.Y

        原圖示寬(13) = 行事曆請假_pb.Size.Width
        原圖示高(13) = 行事曆請假_pb.Size.Height
        原圖示X(13) = 行事曆請假_pb.Location.X
        原圖示Y(13) = 行事曆請假_pb.Location.Y

        原圖示寬(14) = ID卡配置設定_pb.Size.Width
        原圖示高(14) = ID卡配置設定_pb.Size.Height
        原圖示X(14) = ID卡配置設定_pb.Location.X
        原圖示Y(14) = ID卡配置設定_pb.Location.Y

        原圖示寬(15) = 國定假日設定_pb.Size.Width
        原圖示高(15) = 國定假日設定_pb.Size.Height
        原圖示X(15) = 國定假日設定_pb.Location.X
        原圖示Y(15) = 國定假日設定_pb.Location.Y

        原圖示寬(16) = 到離職管理_pb.Size.Width
        原圖示高(16) = 到離職管理_pb.Size.Height
        原圖示X(16) = 到離職管理_pb.Location.X
        原圖示Y(16) = 到離職管理_pb.Location.Y

        原圖示寬(17) = 案件摘要表_pt.Size.Width
        原圖示高(17) = 案件摘要表_pt.Size.Height
        原圖示X(17) = 案件摘要表_pt.Location.X
        原圖示Y(17) = 案件摘要表_pt.Location.Y

        原圖示寬(18) = 太陽能資訊表_pb.Size.Width
        原圖示高(18) = 太陽能資訊表_pb.Size.Height
        原圖示X(18) = 太陽能資訊表_pb.Location.X
        原圖示Y(18) = 太陽能資訊表_pb.Location.Y

        原圖示寬(19) = PictureBox20.Size.Width
        原圖示高(19) = PictureBox20.Size.Height
        原圖示X(19) = PictureBox20.Location.X
        原圖示Y(19) = PictureBox20.Location.Y

        原圖示寬(20) = 公函_pb.Size.Width
        原圖示高(20) = 公函_pb.Size.Height
        原圖示X(20) = 公函_pb.Location.X
        原圖示Y(20) = 公函_pb.Location.Y

        原圖示寬(21) = 公函審核_pb.Size.Width
        原圖示高(21) = 公函審核_pb.Size.Height
        原圖示X(21) = 公函審核_pb.Location.X
        原圖示Y(21) = 公函審核_pb.Location.Y

        原圖示寬(22) = 文件_pb.Size.Width
        原圖示高(22) = 文件_pb.Size.Height
        原圖示X(22) = 文件_pb.Location.X
        原圖示Y(22) = 文件_pb.Location.Y

        原圖示寬(23) = 系統執行檔版本管理_pb.Size.Width
        原圖示高(23) = 系統執行檔版本管理_pb.Size.Height
        原圖示X(23) = 系統執行檔版本管理_pb.Location.X
        原圖示Y(23) = 系統執行檔版本管理_pb.Location.Y

        原圖示寬(24) = 系統對應電腦註冊_pb.Size.Width
        原圖示高(24) = 系統對應電腦註冊_pb.Size.Height
        原圖示X(24) = 系統對應電腦註冊_pb.Location.X
        原圖示Y(24) = 系統對應電腦註冊_pb.Location.Y

        原圖示寬(25) = 個人帳號管理_pb.Size.Width
        原圖示高(25) = 個人帳號管理_pb.Size.Height
        原圖示X(25) = 個人帳號管理_pb.Location.X
        原圖示Y(25) = 個人帳號管理_pb.Location.Y

        原圖示寬(26) = 系統通用變數管理_pb.Size.Width
        原圖示高(26) = 系統通用變數管理_pb.Size.Height
        原圖示X(26) = 系統通用變數管理_pb.Location.X
        原圖示Y(26) = 系統通用變數管理_pb.Location.Y

        原圖示寬(27) = 系統使用者管理_pb.Size.Width
        原圖示高(27) = 系統使用者管理_pb.Size.Height
        原圖示X(27) = 系統使用者管理_pb.Location.X
        原圖示Y(27) = 系統使用者管理_pb.Location.Y

        原圖示寬(28) = 系統權限預設表_pb.Size.Width
        原圖示高(28) = 系統權限預設表_pb.Size.Height
        原圖示X(28) = 系統權限預設表_pb.Location.X
        原圖示Y(28) = 系統權限預設表_pb.Location.Y

        原圖示寬(29) = 系統組織結構與權限設定_pb.Size.Width
        原圖示高(29) = 系統組織結構與權限設定_pb.Size.Height
        原圖示X(29) = 系統組織結構與權限設定_pb.Location.X
        原圖示Y(29) = 系統組織結構與權限設定_pb.Location.Y

        原圖示寬(30) = 系統組織架構設定_pb.Size.Width
        原圖示高(30) = 系統組織架構設定_pb.Size.Height
        原圖示X(30) = 系統組織架構設定_pb.Location.X
        原圖示Y(30) = 系統組織架構設定_pb.Location.Y

        原圖示寬(31) = 部門權限設定_pb.Size.Width
        原圖示高(31) = 部門權限設定_pb.Size.Height
        原圖示X(31) = 部門權限設定_pb.Location.X
        原圖示Y(31) = 部門權限設定_pb.Location.Y

        原圖示寬(32) = 報修單_pb.Size.Width
        原圖示高(32) = 報修單_pb.Size.Height
        原圖示X(32) = 報修單_pb.Location.X
        原圖示Y(32) = 報修單_pb.Location.Y

        ' Labels use indexes 0 to 13 in 原標籤寬, 原標籤高, 原標籤X and 原標籤Y, one below the number in each name:
        ' Label1 is index 0 and Label14 is index 13. Those arrays need at least 14 slots.
        原標籤寬(0) = Label1.Size.Width
        原標籤高(0) = Label1.Size.Height
        原標籤X(0) = Label1.Location.X
        原標籤Y(0) = Label1.Location.Y

        原標籤寬(1) = Label2.Size.Width
        原標籤高(1) = Label2.Size.Height
        原標籤X(1) = Label2.Location.X
        原標籤Y(1) = Label2.Location.Y

        原標籤寬(2) = Label3.Size.Width
        原標籤高(2) = Label3.Size.Height
        原標籤X(2) = Label3.Location.X
        原標籤Y(2) = Label3.Location.Y

        原標籤寬(3) = Label4.Size.Width
        原標籤高(3) = Label4.Size.Height
        原標籤X(3) = Label4.Location.X
        原標籤Y(3) = Label4.Location.Y

        原標籤寬(4) = Label5.Size.Width
        原標籤高(4) = Label5.Size.Height
        原標籤X(4) = Label5.Location.X
        原標籤Y(4) = Label5.Location.Y

        原標籤寬(5) = Label6.Size.Width
        原標籤高(5) = Label6.Size.Height
        原標籤X(5) = Label6.Location.X
        原標籤Y(5) = Label6.Location.Y

        原標籤寬(6) = Label7.Size.Width
        原標籤高(6) = Label7.Size.Height
        原標籤X(6) = Label7.Location.X
        原標籤Y(6) = Label7.Location.Y

        原標籤寬(7) = Label8.Size.Width
        原標籤高(7) = Label8.Size.Height
        原標籤X(7) = Label8.Location.X
        原標籤Y(7) = Label8.Location.Y

        原標籤寬(8) = Label9.Size.Width
        原標籤高(8) = Label9.Size.Height
        原標籤X(8) = Label9.Location.X
        原標籤Y(8) = Label9.Location.Y

        原標籤寬(9) = Label10.Size.Width
        原標籤高(9) = Label10.Size.Height
        原標籤X(9) = Label10.Location.X
        原標籤Y(9) = Label10.Location.Y

        原標籤寬(10) = Label11.Size.Width
        原標籤高(10) = Label11.Size.Height
        原標籤X(10) = Label11.Location.X
        原標籤Y(10) = Label11.Location.Y

        原標籤寬(11) = Label12.Size.Width
        原標籤高(11) = Label12.Size.Height
        原標籤X(11) = Label12.Location.X
        原標籤Y(11) = Label12.Location.Y

        原標籤寬(12) = Label13.Size.Width
        原標籤高(12) = Label13.Size.Height
        原標籤X(12) = Label13.Location.X
        原標籤Y(12) = Label13.Location.Y

        原標籤寬(13) = Label14.Size.Width
        原標籤高(13) = Label14.Size.Height
        原標籤X(13) = Label14.Location.X
        原標籤Y(13) = Label14.Location.Y

        主頁標題()

        主頁開啟 = True

    End Sub

    ''' <summary>The title: the designer caption plus the line, the user and the version.</summary>
    Private Sub 主頁標題()
        ' Level "00" is the only value that adds the IP segment; any other level string takes the
        ' Else branch. Both branches append to the current Me.Text instead of replacing it. Each
        ' further call would therefore tack on another complete suffix, and Load calls this
        ' exactly once.
        If 登入人級別 = "00" Then
            ' Worked example: a caption Main, g_conn_type LAN, gUserName user1, 版本 V and 登入人IP X
            ' give "Main  --  LAN  --  user1  --  系統版本  :V -- IP : X". The earlier separators have
            ' two spaces on each side of "--", but the IP separator uses single spaces, and no
            ' space follows the colon before the version.
            Me.Text = Me.Text + "  --  " + g_conn_type + "  --  " + gUserName + "  --  系統版本  :" + 版本 + " -- IP : " + 登入人IP
        Else
            ' Produces the same text as the level "00" branch without the trailing IP segment, so
            ' the example above would end at "系統版本  :V". 登入人IP is not read at all on this path, so
            ' its value has no effect on the title for other levels.
            Me.Text = Me.Text + "  --  " + g_conn_type + "  --  " + gUserName + "  --  系統版本  :" + 版本
        End If
    End Sub
End Class
