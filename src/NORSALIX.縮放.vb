Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles every size change of the form, including ones made in code, and places every menu
    ''' button, icon and caption inside 流程空間_p in proportion to the panel's current size. The panel
    ''' background is cleared while controls move and set again at the end, so it is drawn once at
    ''' the new size.
    ''' </summary>
    Private Sub NORSALIX_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' This is set before the guard, so the form background is applied even when the controls
        ' are not laid out.
        Me.BackgroundImage = My.Resources._2024052001
        ' Stretch fills the whole client area without keeping the image's aspect ratio.
        Me.BackgroundImageLayout = ImageLayout.Stretch


        ' The layout runs only when ZX1, ZY1, ZX2(0) and ZY2(0) are all nonzero. ZX1 and ZY1 are
        ' the divisors of every line below, and a zero would give an infinite result that cannot
        ' convert to a pixel count. When the check fails, no control moves, but the panel
        ' background below End If is still set.
        If (ZX1 = 0) Or (ZY1 = 0) Or (ZX2(0) = 0) Or (ZY2(0) = 0) Then
        Else

            流程空間_p.BackgroundImage = Nothing

            ' Each value is the panel size times a reference value divided by ZX1 (widths and x)
            ' or ZY1 (heights and y). For example, with a panel 1200 wide, ZX1 = 800, ZX2(0) = 100
            ' and SX1(0) = 40, the first button gets width 150 at x 60. Size and Point take
            ' Integers, so each Double is rounded to the nearest whole pixel, ties to even.
            ' Touching controls can therefore gap or overlap by one pixel.
            Dim WWW, HHH As Double
            WWW = 流程空間_p.Size.Width
            HHH = 流程空間_p.Size.Height
            客戶資料表_bt.Size = New System.Drawing.Size(WWW * ZX2(0) / ZX1, HHH * ZY2(0) / ZY1)
            客戶資料表_bt.Location = New System.Drawing.Point(WWW * SX1(0) / ZX1, HHH * SY1(0) / ZY1)
            洽談日報表_bt.Size = New System.Drawing.Size(WWW * ZX2(1) / ZX1, HHH * ZY2(1) / ZY1)
            洽談日報表_bt.Location = New System.Drawing.Point(WWW * SX1(1) / ZX1, HHH * SY1(1) / ZY1)
            案場清單_bt.Size = New System.Drawing.Size(WWW * ZX2(2) / ZX1, HHH * ZY2(2) / ZY1)
            案場清單_bt.Location = New System.Drawing.Point(WWW * SX1(2) / ZX1, HHH * SY1(2) / ZY1)
            客戶資料轉移_bt.Size = New System.Drawing.Size(WWW * ZX2(3) / ZX1, HHH * ZY2(3) / ZY1)
            客戶資料轉移_bt.Location = New System.Drawing.Point(WWW * SX1(3) / ZX1, HHH * SY1(3) / ZY1)
            休假歷史紀錄_bt.Size = New System.Drawing.Size(WWW * ZX2(4) / ZX1, HHH * ZY2(4) / ZY1)
            休假歷史紀錄_bt.Location = New System.Drawing.Point(WWW * SX1(4) / ZX1, HHH * SY1(4) / ZY1)
            加班申請資料_bt.Size = New System.Drawing.Size(WWW * ZX2(5) / ZX1, HHH * ZY2(5) / ZY1)
            加班申請資料_bt.Location = New System.Drawing.Point(WWW * SX1(5) / ZX1, HHH * SY1(5) / ZY1)
            休假核准_bt.Size = New System.Drawing.Size(WWW * ZX2(6) / ZX1, HHH * ZY2(6) / ZY1)
            休假核准_bt.Location = New System.Drawing.Point(WWW * SX1(6) / ZX1, HHH * SY1(6) / ZY1)
            加班核准_bt.Size = New System.Drawing.Size(WWW * ZX2(7) / ZX1, HHH * ZY2(7) / ZY1)
            加班核准_bt.Location = New System.Drawing.Point(WWW * SX1(7) / ZX1, HHH * SY1(7) / ZY1)
            休假申請_bt.Size = New System.Drawing.Size(WWW * ZX2(8) / ZX1, HHH * ZY2(8) / ZY1)
            休假申請_bt.Location = New System.Drawing.Point(WWW * SX1(8) / ZX1, HHH * SY1(8) / ZY1)
            加班申請_bt.Size = New System.Drawing.Size(WWW * ZX2(9) / ZX1, HHH * ZY2(9) / ZY1)
            加班申請_bt.Location = New System.Drawing.Point(WWW * SX1(9) / ZX1, HHH * SY1(9) / ZY1)
            公司組織結構_bt.Size = New System.Drawing.Size(WWW * ZX2(10) / ZX1, HHH * ZY2(10) / ZY1)
            公司組織結構_bt.Location = New System.Drawing.Point(WWW * SX1(10) / ZX1, HHH * SY1(10) / ZY1)
            ' Button12 takes slot 11 of ZX2/ZY2/SX1/SY1 like any named button. Each index ties one
            ' control to one set of four values. Changing an index moves that control onto another
            ' control's size and place. The buttons use indices 0 to 32, so each of these arrays
            ' needs at least 33 entries.
            Button12.Size = New System.Drawing.Size(WWW * ZX2(11) / ZX1, HHH * ZY2(11) / ZY1)
            Button12.Location = New System.Drawing.Point(WWW * SX1(11) / ZX1, HHH * SY1(11) / ZY1)
            考勤明細表_bt.Size = New System.Drawing.Size(WWW * ZX2(12) / ZX1, HHH * ZY2(12) / ZY1)
            考勤明細表_bt.Location = New System.Drawing.Point(WWW * SX1(12) / ZX1, HHH * SY1(12) / ZY1)
            行事曆請假_bt.Size = New System.Drawing.Size(WWW * ZX2(13) / ZX1, HHH * ZY2(13) / ZY1)
            行事曆請假_bt.Location = New System.Drawing.Point(WWW * SX1(13) / ZX1, HHH * SY1(13) / ZY1)
            ID卡配置設定_bt.Size = New System.Drawing.Size(WWW * ZX2(14) / ZX1, HHH * ZY2(14) / ZY1)
            ID卡配置設定_bt.Location = New System.Drawing.Point(WWW * SX1(14) / ZX1, HHH * SY1(14) / ZY1)
            國定假日設定_bt.Size = New System.Drawing.Size(WWW * ZX2(15) / ZX1, HHH * ZY2(15) / ZY1)
            國定假日設定_bt.Location = New System.Drawing.Point(WWW * SX1(15) / ZX1, HHH * SY1(15) / ZY1)
            到離職管理_bt.Size = New System.Drawing.Size(WWW * ZX2(16) / ZX1, HHH * ZY2(16) / ZY1)
            到離職管理_bt.Location = New System.Drawing.Point(WWW * SX1(16) / ZX1, HHH * SY1(16) / ZY1)
            案件摘要表_bt.Size = New System.Drawing.Size(WWW * ZX2(17) / ZX1, HHH * ZY2(17) / ZY1)
            案件摘要表_bt.Location = New System.Drawing.Point(WWW * SX1(17) / ZX1, HHH * SY1(17) / ZY1)
            太陽能資訊表_bt.Size = New System.Drawing.Size(WWW * ZX2(18) / ZX1, HHH * ZY2(18) / ZY1)
            太陽能資訊表_bt.Location = New System.Drawing.Point(WWW * SX1(18) / ZX1, HHH * SY1(18) / ZY1)
            ' Button20 takes slot 19, between 太陽能資訊表_bt (18) and 公函_bt (20).
            Button20.Size = New System.Drawing.Size(WWW * ZX2(19) / ZX1, HHH * ZY2(19) / ZY1)
            Button20.Location = New System.Drawing.Point(WWW * SX1(19) / ZX1, HHH * SY1(19) / ZY1)
            公函_bt.Size = New System.Drawing.Size(WWW * ZX2(20) / ZX1, HHH * ZY2(20) / ZY1)
            公函_bt.Location = New System.Drawing.Point(WWW * SX1(20) / ZX1, HHH * SY1(20) / ZY1)
            公函審核_bt.Size = New System.Drawing.Size(WWW * ZX2(21) / ZX1, HHH * ZY2(21) / ZY1)
            公函審核_bt.Location = New System.Drawing.Point(WWW * SX1(21) / ZX1, HHH * SY1(21) / ZY1)
            文件_bt.Size = New System.Drawing.Size(WWW * ZX2(22) / ZX1, HHH * ZY2(22) / ZY1)
            文件_bt.Location = New System.Drawing.Point(WWW * SX1(22) / ZX1, HHH * SY1(22) / ZY1)
            系統執行檔版本管理_bt.Size = New System.Drawing.Size(WWW * ZX2(23) / ZX1, HHH * ZY2(23) / ZY1)
            系統執行檔版本管理_bt.Location = New System.Drawing.Point(WWW * SX1(23) / ZX1, HHH * SY1(23) / ZY1)
            系統對應電腦註冊_bt.Size = New System.Drawing.Size(WWW * ZX2(24) / ZX1, HHH * ZY2(24) / ZY1)
            系統對應電腦註冊_bt.Location = New System.Drawing.Point(WWW * SX1(24) / ZX1, HHH * SY1(24) / ZY1)
            個人帳號管理_bt.Size = New System.Drawing.Size(WWW * ZX2(25) / ZX1, HHH * ZY2(25) / ZY1)
            個人帳號管理_bt.Location = New System.Drawing.Point(WWW * SX1(25) / ZX1, HHH * SY1(25) / ZY1)
            系統通用變數管理_bt.Size = New System.Drawing.Size(WWW * ZX2(26) / ZX1, HHH * ZY2(26) / ZY1)
            系統通用變數管理_bt.Location = New System.Drawing.Point(WWW * SX1(26) / ZX1, HHH * SY1(26) / ZY1)
            系統使用者管理_bt.Size = New System.Drawing.Size(WWW * ZX2(27) / ZX1, HHH * ZY2(27) / ZY1)
            系統使用者管理_bt.Location = New System.Drawing.Point(WWW * SX1(27) / ZX1, HHH * SY1(27) / ZY1)
            系統權限預設表_bt.Size = New System.Drawing.Size(WWW * ZX2(28) / ZX1, HHH * ZY2(28) / ZY1)
            系統權限預設表_bt.Location = New System.Drawing.Point(WWW * SX1(28) / ZX1, HHH * SY1(28) / ZY1)
            系統組織結構與權限設定_bt.Size = New System.Drawing.Size(WWW * ZX2(29) / ZX1, HHH * ZY2(29) / ZY1)
            系統組織結構與權限設定_bt.Location = New System.Drawing.Point(WWW * SX1(29) / ZX1, HHH * SY1(29) / ZY1)
            系統組織架構設定_bt.Size = New System.Drawing.Size(WWW * ZX2(30) / ZX1, HHH * ZY2(30) / ZY1)
            系統組織架構設定_bt.Location = New System.Drawing.Point(WWW * SX1(30) / ZX1, HHH * SY1(30) / ZY1)
            部門權限設定_bt.Size = New System.Drawing.Size(WWW * ZX2(31) / ZX1, HHH * ZY2(31) / ZY1)
            部門權限設定_bt.Location = New System.Drawing.Point(WWW * SX1(31) / ZX1, HHH * SY1(31) / ZY1)
            報修單_bt.Size = New System.Drawing.Size(WWW * ZX2(32) / ZX1, HHH * ZY2(32) / ZY1)
            報修單_bt.Location = New System.Drawing.Point(WWW * SX1(32) / ZX1, HHH * SY1(32) / ZY1)

            客戶資料表_pb.Size = New System.Drawing.Size(WWW * AX2(0) / ZX1, HHH * AY2(0) / ZY1)
            客戶資料表_pb.Location = New System.Drawing.Point(WWW * XX1(0) / ZX1, HHH * XY1(0) / ZY1)
            洽談日報表_pb.Size = New System.Drawing.Size(WWW * AX2(1) / ZX1, HHH * AY2(1) / ZY1)
            洽談日報表_pb.Location = New System.Drawing.Point(WWW * XX1(1) / ZX1, HHH * XY1(1) / ZY1)
            案場清單_pb.Size = New System.Drawing.Size(WWW * AX2(2) / ZX1, HHH * AY2(2) / ZY1)
            案場清單_pb.Location = New System.Drawing.Point(WWW * XX1(2) / ZX1, HHH * XY1(2) / ZY1)
            客戶資料轉移_pt.Size = New System.Drawing.Size(WWW * AX2(3) / ZX1, HHH * AY2(3) / ZY1)
            客戶資料轉移_pt.Location = New System.Drawing.Point(WWW * XX1(3) / ZX1, HHH * XY1(3) / ZY1)
            休假歷史紀錄_pb.Size = New System.Drawing.Size(WWW * AX2(4) / ZX1, HHH * AY2(4) / ZY1)
            休假歷史紀錄_pb.Location = New System.Drawing.Point(WWW * XX1(4) / ZX1, HHH * XY1(4) / ZY1)
            加班申請資料_pb.Size = New System.Drawing.Size(WWW * AX2(5) / ZX1, HHH * AY2(5) / ZY1)
            加班申請資料_pb.Location = New System.Drawing.Point(WWW * XX1(5) / ZX1, HHH * XY1(5) / ZY1)
            休假核准_pb.Size = New System.Drawing.Size(WWW * AX2(6) / ZX1, HHH * AY2(6) / ZY1)
            休假核准_pb.Location = New System.Drawing.Point(WWW * XX1(6) / ZX1, HHH * XY1(6) / ZY1)
            加班核准_pb.Size = New System.Drawing.Size(WWW * AX2(7) / ZX1, HHH * AY2(7) / ZY1)
            加班核准_pb.Location = New System.Drawing.Point(WWW * XX1(7) / ZX1, HHH * XY1(7) / ZY1)
            休假申請_pb.Size = New System.Drawing.Size(WWW * AX2(8) / ZX1, HHH * AY2(8) / ZY1)
            休假申請_pb.Location = New System.Drawing.Point(WWW * XX1(8) / ZX1, HHH * XY1(8) / ZY1)
            加班申請_pb.Size = New System.Drawing.Size(WWW * AX2(9) / ZX1, HHH * AY2(9) / ZY1)
            加班申請_pb.Location = New System.Drawing.Point(WWW * XX1(9) / ZX1, HHH * XY1(9) / ZY1)
            公司組織結構_pb.Size = New System.Drawing.Size(WWW * AX2(10) / ZX1, HHH * AY2(10) / ZY1)
            公司組織結構_pb.Location = New System.Drawing.Point(WWW * XX1(10) / ZX1, HHH * XY1(10) / ZY1)
            ' PictureBox12 takes slot 11 of AX2/AY2/XX1/XY1. The icons use their own arrays, not
            ' the button arrays, so an icon can be placed apart from its button while sharing the
            ' same index. These arrays also need at least 33 entries.
            PictureBox12.Size = New System.Drawing.Size(WWW * AX2(11) / ZX1, HHH * AY2(11) / ZY1)
            PictureBox12.Location = New System.Drawing.Point(WWW * XX1(11) / ZX1, HHH * XY1(11) / ZY1)
            考勤明細表_pb.Size = New System.Drawing.Size(WWW * AX2(12) / ZX1, HHH * AY2(12) / ZY1)
            考勤明細表_pb.Location = New System.Drawing.Point(WWW * XX1(12) / ZX1, HHH * XY1(12) / ZY1)
            行事曆請假_pb.Size = New System.Drawing.Size(WWW * AX2(13) / ZX1, HHH * AY2(13) / ZY1)
            行事曆請假_pb.Location = New System.Drawing.Point(WWW * XX1(13) / ZX1, HHH * XY1(13) / ZY1)
            ID卡配置設定_pb.Size = New System.Drawing.Size(WWW * AX2(14) / ZX1, HHH * AY2(14) / ZY1)
            ID卡配置設定_pb.Location = New System.Drawing.Point(WWW * XX1(14) / ZX1, HHH * XY1(14) / ZY1)
            國定假日設定_pb.Size = New System.Drawing.Size(WWW * AX2(15) / ZX1, HHH * AY2(15) / ZY1)
            國定假日設定_pb.Location = New System.Drawing.Point(WWW * XX1(15) / ZX1, HHH * XY1(15) / ZY1)
            到離職管理_pb.Size = New System.Drawing.Size(WWW * AX2(16) / ZX1, HHH * AY2(16) / ZY1)
            到離職管理_pb.Location = New System.Drawing.Point(WWW * XX1(16) / ZX1, HHH * XY1(16) / ZY1)
            案件摘要表_pt.Size = New System.Drawing.Size(WWW * AX2(17) / ZX1, HHH * AY2(17) / ZY1)
            案件摘要表_pt.Location = New System.Drawing.Point(WWW * XX1(17) / ZX1, HHH * XY1(17) / ZY1)
            太陽能資訊表_pb.Size = New System.Drawing.Size(WWW * AX2(18) / ZX1, HHH * AY2(18) / ZY1)
            太陽能資訊表_pb.Location = New System.Drawing.Point(WWW * XX1(18) / ZX1, HHH * XY1(18) / ZY1)
            ' PictureBox20 takes slot 19 of the icon arrays and pairs with Button20 by index.
            PictureBox20.Size = New System.Drawing.Size(WWW * AX2(19) / ZX1, HHH * AY2(19) / ZY1)
            PictureBox20.Location = New System.Drawing.Point(WWW * XX1(19) / ZX1, HHH * XY1(19) / ZY1)
            公函_pb.Size = New System.Drawing.Size(WWW * AX2(20) / ZX1, HHH * AY2(20) / ZY1)
            公函_pb.Location = New System.Drawing.Point(WWW * XX1(20) / ZX1, HHH * XY1(20) / ZY1)
            公函審核_pb.Size = New System.Drawing.Size(WWW * AX2(21) / ZX1, HHH * AY2(21) / ZY1)
            公函審核_pb.Location = New System.Drawing.Point(WWW * XX1(21) / ZX1, HHH * XY1(21) / ZY1)
            文件_pb.Size = New System.Drawing.Size(WWW * AX2(22) / ZX1, HHH * AY2(22) / ZY1)
            文件_pb.Location = New System.Drawing.Point(WWW * XX1(22) / ZX1, HHH * XY1(22) / ZY1)
            系統執行檔版本管理_pb.Size = New System.Drawing.Size(WWW * AX2(23) / ZX1, HHH * AY2(23) / ZY1)
            系統執行檔版本管理_pb.Location = New System.Drawing.Point(WWW * XX1(23) / ZX1, HHH * XY1(23) / ZY1)
            系統對應電腦註冊_pb.Size = New System.Drawing.Size(WWW * AX2(24) / ZX1, HHH * AY2(24) / ZY1)
            系統對應電腦註冊_pb.Location = New System.Drawing.Point(WWW * XX1(24) / ZX1, HHH * XY1(24) / ZY1)
            個人帳號管理_pb.Size = New System.Drawing.Size(WWW * AX2(25) / ZX1, HHH * AY2(25) / ZY1)
            個人帳號管理_pb.Location = New System.Drawing.Point(WWW * XX1(25) / ZX1, HHH * XY1(25) / ZY1)
            系統通用變數管理_pb.Size = New System.Drawing.Size(WWW * AX2(26) / ZX1, HHH * AY2(26) / ZY1)
            系統通用變數管理_pb.Location = New System.Drawing.Point(WWW * XX1(26) / ZX1, HHH * XY1(26) / ZY1)
            系統使用者管理_pb.Size = New System.Drawing.Size(WWW * AX2(27) / ZX1, HHH * AY2(27) / ZY1)
            系統使用者管理_pb.Location = New System.Drawing.Point(WWW * XX1(27) / ZX1, HHH * XY1(27) / ZY1)
            系統權限預設表_pb.Size = New System.Drawing.Size(WWW * AX2(28) / ZX1, HHH * AY2(28) / ZY1)
            系統權限預設表_pb.Location = New System.Drawing.Point(WWW * XX1(28) / ZX1, HHH * XY1(28) / ZY1)
            系統組織結構與權限設定_pb.Size = New System.Drawing.Size(WWW * AX2(29) / ZX1, HHH * AY2(29) / ZY1)
            系統組織結構與權限設定_pb.Location = New System.Drawing.Point(WWW * XX1(29) / ZX1, HHH * XY1(29) / ZY1)
            系統組織架構設定_pb.Size = New System.Drawing.Size(WWW * AX2(30) / ZX1, HHH * AY2(30) / ZY1)
            系統組織架構設定_pb.Location = New System.Drawing.Point(WWW * XX1(30) / ZX1, HHH * XY1(30) / ZY1)
            部門權限設定_pb.Size = New System.Drawing.Size(WWW * AX2(31) / ZX1, HHH * AY2(31) / ZY1)
            部門權限設定_pb.Location = New System.Drawing.Point(WWW * XX1(31) / ZX1, HHH * XY1(31) / ZY1)
            報修單_pb.Size = New System.Drawing.Size(WWW * AX2(32) / ZX1, HHH * AY2(32) / ZY1)
            報修單_pb.Location = New System.Drawing.Point(WWW * XX1(32) / ZX1, HHH * XY1(32) / ZY1)

            ' The captions use QX2/QY2 for size and WX1/WY1 for position, indices 0 to 13, over
            ' the same ZX1/ZY1 base as the buttons and icons. All three groups therefore keep
            ' their relative places. Only Size and Location change, so the caption font stays the
            ' same at any window size.
            Label1.Size = New System.Drawing.Size(WWW * QX2(0) / ZX1, HHH * QY2(0) / ZY1)
            Label1.Location = New System.Drawing.Point(WWW * WX1(0) / ZX1, HHH * WY1(0) / ZY1)
            Label2.Size = New System.Drawing.Size(WWW * QX2(1) / ZX1, HHH * QY2(1) / ZY1)
            Label2.Location = New System.Drawing.Point(WWW * WX1(1) / ZX1, HHH * WY1(1) / ZY1)
            Label3.Size = New System.Drawing.Size(WWW * QX2(2) / ZX1, HHH * QY2(2) / ZY1)
            Label3.Location = New System.Drawing.Point(WWW * WX1(2) / ZX1, HHH * WY1(2) / ZY1)
            Label4.Size = New System.Drawing.Size(WWW * QX2(3) / ZX1, HHH * QY2(3) / ZY1)
            Label4.Location = New System.Drawing.Point(WWW * WX1(3) / ZX1, HHH * WY1(3) / ZY1)
            Label5.Size = New System.Drawing.Size(WWW * QX2(4) / ZX1, HHH * QY2(4) / ZY1)
            Label5.Location = New System.Drawing.Point(WWW * WX1(4) / ZX1, HHH * WY1(4) / ZY1)
            Label6.Size = New System.Drawing.Size(WWW * QX2(5) / ZX1, HHH * QY2(5) / ZY1)
            Label6.Location = New System.Drawing.Point(WWW * WX1(5) / ZX1, HHH * WY1(5) / ZY1)
            Label7.Size = New System.Drawing.Size(WWW * QX2(6) / ZX1, HHH * QY2(6) / ZY1)
            Label7.Location = New System.Drawing.Point(WWW * WX1(6) / ZX1, HHH * WY1(6) / ZY1)
            Label8.Size = New System.Drawing.Size(WWW * QX2(7) / ZX1, HHH * QY2(7) / ZY1)
            Label8.Location = New System.Drawing.Point(WWW * WX1(7) / ZX1, HHH * WY1(7) / ZY1)
            Label9.Size = New System.Drawing.Size(WWW * QX2(8) / ZX1, HHH * QY2(8) / ZY1)
            Label9.Location = New System.Drawing.Point(WWW * WX1(8) / ZX1, HHH * WY1(8) / ZY1)
            Label10.Size = New System.Drawing.Size(WWW * QX2(9) / ZX1, HHH * QY2(9) / ZY1)
            Label10.Location = New System.Drawing.Point(WWW * WX1(9) / ZX1, HHH * WY1(9) / ZY1)
            Label11.Size = New System.Drawing.Size(WWW * QX2(10) / ZX1, HHH * QY2(10) / ZY1)
            Label11.Location = New System.Drawing.Point(WWW * WX1(10) / ZX1, HHH * WY1(10) / ZY1)
            Label12.Size = New System.Drawing.Size(WWW * QX2(11) / ZX1, HHH * QY2(11) / ZY1)
            Label12.Location = New System.Drawing.Point(WWW * WX1(11) / ZX1, HHH * WY1(11) / ZY1)
            Label13.Size = New System.Drawing.Size(WWW * QX2(12) / ZX1, HHH * QY2(12) / ZY1)
            Label13.Location = New System.Drawing.Point(WWW * WX1(12) / ZX1, HHH * WY1(12) / ZY1)
            Label14.Size = New System.Drawing.Size(WWW * QX2(13) / ZX1, HHH * QY2(13) / ZY1)
            Label14.Location = New System.Drawing.Point(WWW * WX1(13) / ZX1, HHH * WY1(13) / ZY1)

        End If

        流程空間_p.BackgroundImage = My.Resources._1729236891152
        流程空間_p.BackgroundImageLayout = ImageLayout.Stretch

    End Sub

    ''' <summary>
    ''' Restarts the re-login timing. Both counters go back to zero, and after this only Timer1
    ''' runs. Timer2 stays off until something else enables it.
    ''' </summary>
    Private Sub 重登計時()
        ' The counters are cleared before the timers are touched. Ticks run on the same UI thread,
        ' so no tick can see the old counts once this method has run.
        timeNow = 0
        timeNow2 = 0
        ' Turning Timer1 off before on is what restarts its interval. Setting Enabled to True on a
        ' running Windows Forms timer leaves its current countdown as it was.
        Timer1.Enabled = False
        ' Timer2 is stopped here and not started again in this method.
        Timer2.Enabled = False
        Timer1.Enabled = True
    End Sub

End Class
