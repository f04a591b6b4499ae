Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records the designer-set size and location of the flow panel and of every menu button, icon
    ''' and label. The values are read once here, so they must be taken before any code moves or
    ''' resizes these controls, or later use would start from a changed layout.
    ''' </summary>
    Private Sub NORSALIX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ZX1 and ZY1 hold the panel's starting width and height. For example, a 900×560 panel
        ' gives ZX1 = 900 and ZY1 = 560.
        ZX1 = 流程空間_p.Size.Width
        ZY1 = 流程空間_p.Size.Height

        ' Button entries use indexes 0 to 32 in ZX2, ZY2, SX1 and SY1. Whatever arrays back these
        ' must have at least 33 slots, or index 32 throws IndexOutOfRangeException.
        ZX2(0) = 客戶資料表_bt.Size.Width
        ZY2(0) = 客戶資料表_bt.Size.Height
        SX1(0) = 客戶資料表_bt.Location.X
        SY1(0) = 客戶資料表_bt.Location.Y

        ZX2(1) = 洽談日報表_bt.Size.Width
        ZY2(1) = 洽談日報表_bt.Size.Height
        SX1(1) = 洽談日報表_bt.Location.X
        SY1(1) = 洽談日報表_bt.Location.Y

        ZX2(2) = 案場清單_bt.Size.Width
        ZY2(2) = 案場清單_bt.Size.Height
        SX1(2) = 案場清單_bt.Location.X
        SY1(2) = 案場清單_bt.Location.Y

        ZX2(3) = 客戶資料轉移_bt.Size.Width
        ZY2(3) = 客戶資料轉移_bt.Size.Height
        SX1(3) = 客戶資料轉移_bt.Location.X
        SY1(3) = 客戶資料轉移_bt.Location.Y

        ZX2(4) = 休假歷史紀錄_bt.Size.Width
        ZY2(4) = 休假歷史紀錄_bt.Size.Height
        SX1(4) = 休假歷史紀錄_bt.Location.X
        SY1(4) = 休假歷史紀錄_bt.Location.Y

        ZX2(5) = 加班申請資料_bt.Size.Width
        ZY2(5) = 加班申請資料_bt.Size.Height
        SX1(5) = 加班申請資料_bt.Location.X
        SY1(5) = 加班申請資料_bt.Location.Y

        ZX2(6) = 休假核准_bt.Size.Width
        ZY2(6) = 休假核准_bt.Size.Height
        SX1(6) = 休假核准_bt.Location.X
        SY1(6) = 休假核准_bt.Location.Y

        ZX2(7) = 加班核准_bt.Size.Width
        ZY2(7) = 加班核准_bt.Size.Height
        SX1(7) = 加班核准_bt.Location.X
        SY1(7) = 加班核准_bt.Location.Y

        ZX2(8) = 休假申請_bt.Size.Width
        ZY2(8) = 休假申請_bt.Size.Height
        SX1(8) = 休假申請_bt.Location.X
        SY1(8) = 休假申請_bt.Location.Y

        ZX2(9) = 加班申請_bt.Size.Width
        ZY2(9) = 加班申請_bt.Size.Height
        SX1(9) = 加班申請_bt.Location.X
        SY1(9) = 加班申請_bt.Location.Y

        ZX2(10) = 公司組織結構_bt.Size.Width
        ZY2(10) = 公司組織結構_bt.Size.Height
        SX1(10) = 公司組織結構_bt.Location.X
        SY1(10) = 公司組織結構_bt.Location.Y

        ' Button12 sits at index 11. Its icon PictureBox12 uses the same index in the icon arrays,
        ' so keep the pairing if either control is renamed or moved.
        ZX2(11) = Button12.Size.Width
        ZY2(11) = Button12.Size.Height
        SX1(11) = Button12.Location.X
        SY1(11) = Button12.Location.Y

        ZX2(12) = 考勤明細表_bt.Size.Width
        ZY2(12) = 考勤明細表_bt.Size.Height
        SX1(12) = 考勤明細表_bt.Location.X
        SY1(12) = 考勤明細表_bt.Location.Y

        ZX2(13) = 行事曆請假_bt.Size.Width
        ZY2(13) = 行事曆請假_bt.Size.Height
        SX1(13) = 行事曆請假_bt.Location.X
        SY1(13) = 行事曆請假_bt.Location.Y

        ZX2(14) = ID卡配置設定_bt.Size.Width
        ZY2(14) = ID卡配置設定_bt.Size.Height
        SX1(14) = ID卡配置設定_bt.Location.X
        SY1(14) = ID卡配置設定_bt.Location.Y

        ZX2(15) = 國定假日設定_bt.Size.Width
        ZY2(15) = 國定假日設定_bt.Size.Height
        SX1(15) = 國定假日設定_bt.Location.X
        SY1(15) = 國定假日設定_bt.Location.Y

        ZX2(16) = 到離職管理_bt.Size.Width
        ZY2(16) = 到離職管理_bt.Size.Height
        SX1(16) = 到離職管理_bt.Location.X
        SY1(16) = 到離職管理_bt.Location.Y

        ZX2(17) = 案件摘要表_bt.Size.Width
        ZY2(17) = 案件摘要表_bt.Size.Height
        SX1(17) = 案件摘要表_bt.Location.X
        SY1(17) = 案件摘要表_bt.Location.Y

        ZX2(18) = 太陽能資訊表_bt.Size.Width
        ZY2(18) = 太陽能資訊表_bt.Size.Height
        SX1(18) = 太陽能資訊表_bt.Location.X
        SY1(18) = 太陽能資訊表_bt.Location.Y

        ' Button20 and PictureBox20 both sit at index 19, one below the number in their names.
        ZX2(19) = Button20.Size.Width
        ZY2(19) = Button20.Size.Height
        SX1(19) = Button20.Location.X
        SY1(19) = Button20.Location.Y

        ZX2(20) = 公函_bt.Size.Width
        ZY2(20) = 公函_bt.Size.Height
        SX1(20) = 公函_bt.Location.X
        SY1(20) = 公函_bt.Location.Y

        ZX2(21) = 公函審核_bt.Size.Width
        ZY2(21) = 公函審核_bt.Size.Height
        SX1(21) = 公函審核_bt.Location.X
        SY1(21) = 公函審核_bt.Location.Y

        ZX2(22) = 文件_bt.Size.Width
        ZY2(22) = 文件_bt.Size.Height
        SX1(22) = 文件_bt.Location.X
        SY1(22) = 文件_bt.Location.Y

        ZX2(23) = 系統執行檔版本管理_bt.Size.Width
        ZY2(23) = 系統執行檔版本管理_bt.Size.Height
        SX1(23) = 系統執行檔版本管理_bt.Location.X
        SY1(23) = 系統執行檔版本管理_bt.Location.Y

        ZX2(24) = 系統對應電腦註冊_bt.Size.Width
        ZY2(24) = 系統對應電腦註冊_bt.Size.Height
        SX1(24) = 系統對應電腦註冊_bt.Location.X
        SY1(24) = 系統對應電腦註冊_bt.Location.Y

        ZX2(25) = 個人帳號管理_bt.Size.Width
        ZY2(25) = 個人帳號管理_bt.Size.Height
        SX1(25) = 個人帳號管理_bt.Location.X
        SY1(25) = 個人帳號管理_bt.Location.Y

        ZX2(26) = 系統通用變數管理_bt.Size.Width
        ZY2(26) = 系統通用變數管理_bt.Size.Height
        SX1(26) = 系統通用變數管理_bt.Location.X
        SY1(26) = 系統通用變數管理_bt.Location.Y

        ZX2(27) = 系統使用者管理_bt.Size.Width
        ZY2(27) = 系統使用者管理_bt.Size.Height
        SX1(27) = 系統使用者管理_bt.Location.X
        SY1(27) = 系統使用者管理_bt.Location.Y

        ZX2(28) = 系統權限預設表_bt.Size.Width
        ZY2(28) = 系統權限預設表_bt.Size.Height
        SX1(28) = 系統權限預設表_bt.Location.X
        SY1(28) = 系統權限預設表_bt.Location.Y

        ZX2(29) = 系統組織結構與權限設定_bt.Size.Width
        ZY2(29) = 系統組織結構與權限設定_bt.Size.Height
        SX1(29) = 系統組織結構與權限設定_bt.Location.X
        SY1(29) = 系統組織結構與權限設定_bt.Location.Y

        ZX2(30) = 系統組織架構設定_bt.Size.Width
        ZY2(30) = 系統組織架構設定_bt.Size.Height
        SX1(30) = 系統組織架構設定_bt.Location.X
        SY1(30) = 系統組織架構設定_bt.Location.Y

        ZX2(31) = 部門權限設定_bt.Size.Width
        ZY2(31) = 部門權限設定_bt.Size.Height
        SX1(31) = 部門權限設定_bt.Location.X
        SY1(31) = 部門權限設定_bt.Location.Y

        ZX2(32) = 報修單_bt.Size.Width
        ZY2(32) = 報修單_bt.Size.Height
        SX1(32) = 報修單_bt.Location.X
        SY1(32) = 報修單_bt.Location.Y

        ' Icon entries mirror the button entries index for index: AX2, AY2, XX1 and XY1 slot i
        ' belong to the same menu item as button slot i. A new menu item must take the same free
        ' index in both groups, or a button and its icon will be tracked under different entries.
        AX2(0) = 客戶資料表_pb.Size.Width
        AY2(0) = 客戶資料表_pb.Size.Height
        XX1(0) = 客戶資料表_pb.Location.X
        XY1(0) = 客戶資料表_pb.Location.Y

        AX2(1) = 洽談日報表_pb.Size.Width
        AY2(1) = 洽談日報表_pb.Size.Height
        XX1(1) = 洽談日報表_pb.Location.X
        XY1(1) = 洽談日報表_pb.Location.Y

        AX2(2) = 案場清單_pb.Size.Width
        AY2(2) = 案場清單_pb.Size.Height
        XX1(2) = 案場清單_pb.Location.X
        XY1(2) = 案場清單_pb.Location.Y

        ' This icon's name ends in _pt rather than _pb. Search for both suffixes when locating the
        ' icons.
        AX2(3) = 客戶資料轉移_pt.Size.Width
        AY2(3) = 客戶資料轉移_pt.Size.Height
        XX1(3) = 客戶資料轉移_pt.Location.X
        XY1(3) = 客戶資料轉移_pt.Location.Y

        AX2(4) = 休假歷史紀錄_pb.Size.Width
        AY2(4) = 休假歷史紀錄_pb.Size.Height
        XX1(4) = 休假歷史紀錄_pb.Location.X
        XY1(4) = 休假歷史紀錄_pb.Location.Y

        AX2(5) = 加班申請資料_pb.Size.Width
        AY2(5) = 加班申請資料_pb.Size.Height
        XX1(5) = 加班申請資料_pb.Location.X
        XY1(5) = 加班申請資料_pb.Location.Y

        AX2(6) = 休假核准_pb.Size.Width
        AY2(6) = 休假核准_pb.Size.Height
        XX1(6) = 休假核准_pb.Location.X
        XY1(6) = 休假核准_pb.Location.Y

        AX2(7) = 加班核准_pb.Size.Width
        AY2(7) = 加班核准_pb.Size.Height
        XX1(7) = 加班核准_pb.Location.X
        XY1(7) = 加班核准_pb.Location.Y

        AX2(8) = 休假申請_pb.Size.Width
        AY2(8) = 休假申請_pb.Size.Height
        XX1(8) = 休假申請_pb.Location.X
        XY1(8) = 休假申請_pb.Location.Y

        AX2(9) = 加班申請_pb.Size.Width
        AY2(9) = 加班申請_pb.Size.Height
        XX1(9) = 加班申請_pb.Location.X
        XY1(9) = 加班申請_pb.Location.Y

        AX2(10) = 公司組織結構_pb.Size.Width
        AY2(10) = 公司組織結構_pb.Size.Height
        XX1(10) = 公司組織結構_pb.Location.X
        XY1(10) = 公司組織結構_pb.Location.Y

        AX2(11) = PictureBox12.Size.Width
        AY2(11) = PictureBox12.Size.Height
        XX1(11) = PictureBox12.Location.X
        XY1(11) = PictureBox12.Location.Y

        AX2(12) = 考勤明細表_pb.Size.Width
        AY2(12) = 考勤明細表_pb.Size.Height
        XX1(12) = 考勤明細表_pb.Location.X
        XY1(12) = 考勤明細表_pb.Location.Y

        AX2(13) = 行事曆請假_pb.Size.Width
        AY2(13) = 行事曆請假_pb.Size.Height
        XX1(13) = 行事曆請假_pb.Location.X
        XY1(13) = 行事曆請假_pb.Location.Y

        AX2(14) = ID卡配置設定_pb.Size.Width
        AY2(14) = ID卡配置設定_pb.Size.Height
        XX1(14) = ID卡配置設定_pb.Location.X
        XY1(14) = ID卡配置設定_pb.Location.Y

        AX2(15) = 國定假日設定_pb.Size.Width
        AY2(15) = 國定假日設定_pb.Size.Height
        XX1(15) = 國定假日設定_pb.Location.X
        XY1(15) = 國定假日設定_pb.Location.Y

        AX2(16) = 到離職管理_pb.Size.Width
        AY2(16) = 到離職管理_pb.Size.Height
        XX1(16) = 到離職管理_pb.Location.X
        XY1(16) = 到離職管理_pb.Location.Y

        ' Also a _pt icon, paired with 案件摘要表_bt at index 17.
        AX2(17) = 案件摘要表_pt.Size.Width
        AY2(17) = 案件摘要表_pt.Size.Height
        XX1(17) = 案件摘要表_pt.Location.X
        XY1(17) = 案件摘要表_pt.Location.Y

        AX2(18) = 太陽能資訊表_pb.Size.Width
        AY2(18) = 太陽能資訊表_pb.Size.Height
        XX1(18) = 太陽能資訊表_pb.Location.X
        XY1(18) = 太陽能資訊表_pb.Location.Y

        AX2(19) = PictureBox20.Size.Width
        AY2(19) = PictureBox20.Size.Height
        XX1(19) = PictureBox20.Location.X
        XY1(19) = PictureBox20.Location.Y

        AX2(20) = 公函_pb.Size.Width
        AY2(20) = 公函_pb.Size.Height
        XX1(20) = 公函_pb.Location.X
        XY1(20) = 公函_pb.Location.Y

        AX2(21) = 公函審核_pb.Size.Width
        AY2(21) = 公函審核_pb.Size.Height
        XX1(21) = 公函審核_pb.Location.X
        XY1(21) = 公函審核_pb.Location.Y

        AX2(22) = 文件_pb.Size.Width
        AY2(22) = 文件_pb.Size.Height
        XX1(22) = 文件_pb.Location.X
        XY1(22) = 文件_pb.Location.Y

        AX2(23) = 系統執行檔版本管理_pb.Size.Width
        AY2(23) = 系統執行檔版本管理_pb.Size.Height
        XX1(23) = 系統執行檔版本管理_pb.Location.X
        XY1(23) = 系統執行檔版本管理_pb.Location.Y

        AX2(24) = 系統對應電腦註冊_pb.Size.Width
        AY2(24) = 系統對應電腦註冊_pb.Size.Height
        XX1(24) = 系統對應電腦註冊_pb.Location.X
        XY1(24) = 系統對應電腦註冊_pb.Location.Y

        AX2(25) = 個人帳號管理_pb.Size.Width
        AY2(25) = 個人帳號管理_pb.Size.Height
        XX1(25) = 個人帳號管理_pb.Location.X
        XY1(25) = 個人帳號管理_pb.Location.Y

        AX2(26) = 系統通用變數管理_pb.Size.Width
        AY2(26) = 系統通用變數管理_pb.Size.Height
        XX1(26) = 系統通用變數管理_pb.Location.X
        XY1(26) = 系統通用變數管理_pb.Location.Y

        AX2(27) = 系統使用者管理_pb.Size.Width
        AY2(27) = 系統使用者管理_pb.Size.Height
        XX1(27) = 系統使用者管理_pb.Location.X
        XY1(27) = 系統使用者管理_pb.Location.Y

        AX2(28) = 系統權限預設表_pb.Size.Width
        AY2(28) = 系統權限預設表_pb.Size.Height
        XX1(28) = 系統權限預設表_pb.Location.X
        XY1(28) = 系統權限預設表_pb.Location.Y

        AX2(29) = 系統組織結構與權限設定_pb.Size.Width
        AY2(29) = 系統組織結構與權限設定_pb.Size.Height
        XX1(29) = 系統組織結構與權限設定_pb.Location.X
        XY1(29) = 系統組織結構與權限設定_pb.Location.Y

        AX2(30) = 系統組織架構設定_pb.Size.Width
        AY2(30) = 系統組織架構設定_pb.Size.Height
        XX1(30) = 系統組織架構設定_pb.Location.X
        XY1(30) = 系統組織架構設定_pb.Location.Y

        AX2(31) = 部門權限設定_pb.Size.Width
        AY2(31) = 部門權限設定_pb.Size.Height
        XX1(31) = 部門權限設定_pb.Location.X
        XY1(31) = 部門權限設定_pb.Location.Y

        AX2(32) = 報修單_pb.Size.Width
        AY2(32) = 報修單_pb.Size.Height
        XX1(32) = 報修單_pb.Location.X
        XY1(32) = 報修單_pb.Location.Y

        ' Labels use indexes 0 to 13 in QX2, QY2, WX1 and WY1, one below the number in each name:
        ' Label1 is index 0 and Label14 is index 13. Those arrays need at least 14 slots.
        QX2(0) = Label1.Size.Width
        QY2(0) = Label1.Size.Height
        WX1(0) = Label1.Location.X
        WY1(0) = Label1.Location.Y

        QX2(1) = Label2.Size.Width
        QY2(1) = Label2.Size.Height
        WX1(1) = Label2.Location.X
        WY1(1) = Label2.Location.Y

        QX2(2) = Label3.Size.Width
        QY2(2) = Label3.Size.Height
        WX1(2) = Label3.Location.X
        WY1(2) = Label3.Location.Y

        QX2(3) = Label4.Size.Width
        QY2(3) = Label4.Size.Height
        WX1(3) = Label4.Location.X
        WY1(3) = Label4.Location.Y

        QX2(4) = Label5.Size.Width
        QY2(4) = Label5.Size.Height
        WX1(4) = Label5.Location.X
        WY1(4) = Label5.Location.Y

        QX2(5) = Label6.Size.Width
        QY2(5) = Label6.Size.Height
        WX1(5) = Label6.Location.X
        WY1(5) = Label6.Location.Y

        QX2(6) = Label7.Size.Width
        QY2(6) = Label7.Size.Height
        WX1(6) = Label7.Location.X
        WY1(6) = Label7.Location.Y

        QX2(7) = Label8.Size.Width
        QY2(7) = Label8.Size.Height
        WX1(7) = Label8.Location.X
        WY1(7) = Label8.Location.Y

        QX2(8) = Label9.Size.Width
        QY2(8) = Label9.Size.Height
        WX1(8) = Label9.Location.X
        WY1(8) = Label9.Location.Y

        QX2(9) = Label10.Size.Width
        QY2(9) = Label10.Size.Height
        WX1(9) = Label10.Location.X
        WY1(9) = Label10.Location.Y

        QX2(10) = Label11.Size.Width
        QY2(10) = Label11.Size.Height
        WX1(10) = Label11.Location.X
        WY1(10) = Label11.Location.Y

        QX2(11) = Label12.Size.Width
        QY2(11) = Label12.Size.Height
        WX1(11) = Label12.Location.X
        WY1(11) = Label12.Location.Y

        QX2(12) = Label13.Size.Width
        QY2(12) = Label13.Size.Height
        WX1(12) = Label13.Location.X
        WY1(12) = Label13.Location.Y

        QX2(13) = Label14.Size.Width
        QY2(13) = Label14.Size.Height
        WX1(13) = Label14.Location.X
        WY1(13) = Label14.Location.Y

        主頁標題()

        主頁開啟 = True

    End Sub

    ''' <summary>The title: the designer caption plus the line, the user and the version.</summary>
    Private Sub 主頁標題()
        ' Only level "00" sees the login IP in the title. Every other level gets the same title
        ' without it. The comparison is against the string "00", so a level stored as "0" or with
        ' padding falls to the shorter title.
        If 登入人級別 = "00" Then
            ' The text is appended to the designer caption rather than replacing it. Running this
            ' again on the same form would add the suffix twice.
            Me.Text = Me.Text + "  --  " + g_conn_type + "  --  " + gUserName + "  --  系統版本  :" + 版本 + " -- IP : " + 登入人IP
        Else
            Me.Text = Me.Text + "  --  " + g_conn_type + "  --  " + gUserName + "  --  系統版本  :" + 版本
        End If
    End Sub
End Class
