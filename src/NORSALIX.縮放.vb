' Rescales a fixed set of controls whenever the form changes size, so they keep the proportions
' they had against a reference panel size. The SizeChanged handler sets the form background, reads
' the current size of 流程空間_p, and turns each stored reference size and position into pixels for 33
' buttons, 33 icons and 14 captions. It clears the panel background before that layout and sets it
' again afterwards, whether or not the layout ran. The reference arrays and 原面板寬/原面板高 are only
' read here, so they must hold their values before the first resize that should move anything. The
' private 重登計時 zeroes two counters and restarts Timer1, leaving Timer2 stopped.
Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every output comes from the reference arrays and the panel's current size, never from a
    ''' control's present size or place. Repeated resizes therefore do not pile up rounding: growing
    ''' to 1200 wide and back to 800 returns the first button of the example below to width 100,
    ''' since 800 * 100 / 800 = 100. The scale follows 流程空間_p, not the form, so controls move only
    ''' as far as the panel itself changes size when the form does.
    ''' </summary>
    Private Sub NORSALIX_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The form background is assigned again on each size change, including changes where the
        ' layout below is skipped by the zero check.
        Me.BackgroundImage = My.Resources._2024052001
        ' Stretch fills the whole client area with the image and does not keep its aspect ratio,
        ' so a wide window widens the picture.
        Me.BackgroundImageLayout = ImageLayout.Stretch


        ' The layout runs only when 原面板寬, 原面板高, 原按鈕寬(0) and 原按鈕高(0) are all nonzero. 原面板寬 and 原面板高 are
        ' the divisors of every line below, and a zero would give an infinite result that cannot
        ' convert to a pixel count. When the check fails, no control moves, but the panel
        ' background below End If is still set.
        If (原面板寬 = 0) Or (原面板高 = 0) Or (原按鈕寬(0) = 0) Or (原按鈕高(0) = 0) Then
        Else

            流程空間_p.BackgroundImage = Nothing

            ' Each value is the panel size times a reference value divided by 原面板寬 (widths and x)
            ' or 原面板高 (heights and y). For example, with a panel 1200 wide, 原面板寬 = 800, 原按鈕寬(0) = 100
            ' and 原按鈕X(0) = 40, the first button gets width 150 at x 60. Size and Point take
            ' Integers, so each Double is rounded to the nearest whole pixel, ties to even.
            ' Touching controls can therefore gap or overlap by one pixel.
            Dim 面板寬, 面板高 As Double
            面板寬 = 流程空間_p.Size.Width
            面板高 = 流程空間_p.Size.Height
            客戶資料表_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(0) / 原面板寬, 面板高 * 原按鈕高(0) / 原面板高)
            客戶資料表_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(0) / 原面板寬, 面板高 * 原按鈕Y(0) / 原面板高)
            洽談日報表_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(1) / 原面板寬, 面板高 * 原按鈕高(1) / 原面板高)
            洽談日報表_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(1) / 原面板寬, 面板高 * 原按鈕Y(1) / 原面板高)
            案場清單_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(2) / 原面板寬, 面板高 * 原按鈕高(2) / 原面板高)
            案場清單_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(2) / 原面板寬, 面板高 * 原按鈕Y(2) / 原面板高)
            客戶資料轉移_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(3) / 原面板寬, 面板高 * 原按鈕高(3) / 原面板高)
            客戶資料轉移_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(3) / 原面板寬, 面板高 * 原按鈕Y(3) / 原面板高)
            休假歷史紀錄_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(4) / 原面板寬, 面板高 * 原按鈕高(4) / 原面板高)
            休假歷史紀錄_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(4) / 原面板寬, 面板高 * 原按鈕Y(4) / 原面板高)
            加班申請資料_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(5) / 原面板寬, 面板高 * 原按鈕高(5) / 原面板高)
            加班申請資料_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(5) / 原面板寬, 面板高 * 原按鈕Y(5) / 原面板高)
            休假核准_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(6) / 原面板寬, 面板高 * 原按鈕高(6) / 原面板高)
            休假核准_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(6) / 原面板寬, 面板高 * 原按鈕Y(6) / 原面板高)
            加班核准_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(7) / 原面板寬, 面板高 * 原按鈕高(7) / 原面板高)
            加班核准_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(7) / 原面板寬, 面板高 * 原按鈕Y(7) / 原面板高)
            休假申請_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(8) / 原面板寬, 面板高 * 原按鈕高(8) / 原面板高)
            休假申請_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(8) / 原面板寬, 面板高 * 原按鈕Y(8) / 原面板高)
            加班申請_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(9) / 原面板寬, 面板高 * 原按鈕高(9) / 原面板高)
            加班申請_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(9) / 原面板寬, 面板高 * 原按鈕Y(9) / 原面板高)
            公司組織結構_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(10) / 原面板寬, 面板高 * 原按鈕高(10) / 原面板高)
            公司組織結構_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(10) / 原面板寬, 面板高 * 原按鈕Y(10) / 原面板高)
            ' Button12 takes slot 11 of 原按鈕寬/原按鈕高/原按鈕X/原按鈕Y like any named button. Each index ties one
            ' control to one set of four values. Changing an index moves that control onto another
            ' control's size and place. The buttons use indices 0 to 32, so each of these arrays
            ' needs at least 33 entries.
            Button12.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(11) / 原面板寬, 面板高 * 原按鈕高(11) / 原面板高)
            ' X is divided by 原面板寬 and Y by 原面板高 on their own, so a panel that grows only in width
            ' shifts this button sideways without moving it up or down.
            Button12.Location = New System.Drawing.Point(面板寬 * 原按鈕X(11) / 原面板寬, 面板高 * 原按鈕Y(11) / 原面板高)
            考勤明細表_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(12) / 原面板寬, 面板高 * 原按鈕高(12) / 原面板高)
            考勤明細表_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(12) / 原面板寬, 面板高 * 原按鈕Y(12) / 原面板高)
            行事曆請假_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(13) / 原面板寬, 面板高 * 原按鈕高(13) / 原面板高)
            行事曆請假_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(13) / 原面板寬, 面板高 * 原按鈕Y(13) / 原面板高)
            ' ID卡配置設定_bt uses slot 14 here and ID卡配置設定_pb uses slot 14 in the icon block, so a
            ' button and its icon share one index number across the two sets of arrays.
            ID卡配置設定_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(14) / 原面板寬, 面板高 * 原按鈕高(14) / 原面板高)
            ' Size and Location are set in two steps, so for a moment the control has its new size
            ' at its old place. Both values are final once this line has run.
            ID卡配置設定_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(14) / 原面板寬, 面板高 * 原按鈕Y(14) / 原面板高)
            國定假日設定_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(15) / 原面板寬, 面板高 * 原按鈕高(15) / 原面板高)
            國定假日設定_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(15) / 原面板寬, 面板高 * 原按鈕Y(15) / 原面板高)
            到離職管理_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(16) / 原面板寬, 面板高 * 原按鈕高(16) / 原面板高)
            到離職管理_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(16) / 原面板寬, 面板高 * 原按鈕Y(16) / 原面板高)
            案件摘要表_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(17) / 原面板寬, 面板高 * 原按鈕高(17) / 原面板高)
            案件摘要表_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(17) / 原面板寬, 面板高 * 原按鈕Y(17) / 原面板高)
            太陽能資訊表_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(18) / 原面板寬, 面板高 * 原按鈕高(18) / 原面板高)
            太陽能資訊表_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(18) / 原面板寬, 面板高 * 原按鈕Y(18) / 原面板高)
            ' Button20 takes slot 19, one below the number in its name, the same offset as
            ' Button12 at slot 11. The generic names sit between named buttons with no gap in the
            ' index sequence.
            Button20.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(19) / 原面板寬, 面板高 * 原按鈕高(19) / 原面板高)
            Button20.Location = New System.Drawing.Point(面板寬 * 原按鈕X(19) / 原面板寬, 面板高 * 原按鈕Y(19) / 原面板高)
            公函_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(20) / 原面板寬, 面板高 * 原按鈕高(20) / 原面板高)
            公函_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(20) / 原面板寬, 面板高 * 原按鈕Y(20) / 原面板高)
            公函審核_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(21) / 原面板寬, 面板高 * 原按鈕高(21) / 原面板高)
            公函審核_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(21) / 原面板寬, 面板高 * 原按鈕Y(21) / 原面板高)
            文件_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(22) / 原面板寬, 面板高 * 原按鈕高(22) / 原面板高)
            文件_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(22) / 原面板寬, 面板高 * 原按鈕Y(22) / 原面板高)
            系統執行檔版本管理_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(23) / 原面板寬, 面板高 * 原按鈕高(23) / 原面板高)
            系統執行檔版本管理_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(23) / 原面板寬, 面板高 * 原按鈕Y(23) / 原面板高)
            系統對應電腦註冊_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(24) / 原面板寬, 面板高 * 原按鈕高(24) / 原面板高)
            系統對應電腦註冊_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(24) / 原面板寬, 面板高 * 原按鈕Y(24) / 原面板高)
            個人帳號管理_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(25) / 原面板寬, 面板高 * 原按鈕高(25) / 原面板高)
            個人帳號管理_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(25) / 原面板寬, 面板高 * 原按鈕Y(25) / 原面板高)
            系統通用變數管理_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(26) / 原面板寬, 面板高 * 原按鈕高(26) / 原面板高)
            系統通用變數管理_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(26) / 原面板寬, 面板高 * 原按鈕Y(26) / 原面板高)
            系統使用者管理_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(27) / 原面板寬, 面板高 * 原按鈕高(27) / 原面板高)
            系統使用者管理_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(27) / 原面板寬, 面板高 * 原按鈕Y(27) / 原面板高)
            系統權限預設表_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(28) / 原面板寬, 面板高 * 原按鈕高(28) / 原面板高)
            系統權限預設表_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(28) / 原面板寬, 面板高 * 原按鈕Y(28) / 原面板高)
            系統組織結構與權限設定_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(29) / 原面板寬, 面板高 * 原按鈕高(29) / 原面板高)
            系統組織結構與權限設定_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(29) / 原面板寬, 面板高 * 原按鈕Y(29) / 原面板高)
            系統組織架構設定_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(30) / 原面板寬, 面板高 * 原按鈕高(30) / 原面板高)
            系統組織架構設定_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(30) / 原面板寬, 面板高 * 原按鈕Y(30) / 原面板高)
            部門權限設定_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(31) / 原面板寬, 面板高 * 原按鈕高(31) / 原面板高)
            部門權限設定_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(31) / 原面板寬, 面板高 * 原按鈕Y(31) / 原面板高)
            報修單_bt.Size = New System.Drawing.Size(面板寬 * 原按鈕寬(32) / 原面板寬, 面板高 * 原按鈕高(32) / 原面板高)
            報修單_bt.Location = New System.Drawing.Point(面板寬 * 原按鈕X(32) / 原面板寬, 面板高 * 原按鈕Y(32) / 原面板高)

            客戶資料表_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(0) / 原面板寬, 面板高 * 原圖示高(0) / 原面板高)
            客戶資料表_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(0) / 原面板寬, 面板高 * 原圖示Y(0) / 原面板高)
            洽談日報表_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(1) / 原面板寬, 面板高 * 原圖示高(1) / 原面板高)
            洽談日報表_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(1) / 原面板寬, 面板高 * 原圖示Y(1) / 原面板高)
            案場清單_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(2) / 原面板寬, 面板高 * 原圖示高(2) / 原面板高)
            案場清單_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(2) / 原面板寬, 面板高 * 原圖示Y(2) / 原面板高)
            客戶資料轉移_pt.Size = New System.Drawing.Size(面板寬 * 原圖示寬(3) / 原面板寬, 面板高 * 原圖示高(3) / 原面板高)
            客戶資料轉移_pt.Location = New System.Drawing.Point(面板寬 * 原圖示X(3) / 原面板寬, 面板高 * 原圖示Y(3) / 原面板高)
            休假歷史紀錄_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(4) / 原面板寬, 面板高 * 原圖示高(4) / 原面板高)
            休假歷史紀錄_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(4) / 原面板寬, 面板高 * 原圖示Y(4) / 原面板高)
            加班申請資料_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(5) / 原面板寬, 面板高 * 原圖示高(5) / 原面板高)
            加班申請資料_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(5) / 原面板寬, 面板高 * 原圖示Y(5) / 原面板高)
            休假核准_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(6) / 原面板寬, 面板高 * 原圖示高(6) / 原面板高)
            休假核准_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(6) / 原面板寬, 面板高 * 原圖示Y(6) / 原面板高)
            加班核准_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(7) / 原面板寬, 面板高 * 原圖示高(7) / 原面板高)
            加班核准_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(7) / 原面板寬, 面板高 * 原圖示Y(7) / 原面板高)
            休假申請_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(8) / 原面板寬, 面板高 * 原圖示高(8) / 原面板高)
            休假申請_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(8) / 原面板寬, 面板高 * 原圖示Y(8) / 原面板高)
            加班申請_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(9) / 原面板寬, 面板高 * 原圖示高(9) / 原面板高)
            加班申請_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(9) / 原面板寬, 面板高 * 原圖示Y(9) / 原面板高)
            公司組織結構_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(10) / 原面板寬, 面板高 * 原圖示高(10) / 原面板高)
            公司組織結構_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(10) / 原面板寬, 面板高 * 原圖示Y(10) / 原面板高)
            ' PictureBox12 takes slot 11 of 原圖示寬/原圖示高/原圖示X/原圖示Y. The icons use their own arrays, not
            ' the button arrays, so an icon can be placed apart from its button while sharing the
            ' same index. These arrays also need at least 33 entries.
            PictureBox12.Size = New System.Drawing.Size(面板寬 * 原圖示寬(11) / 原面板寬, 面板高 * 原圖示高(11) / 原面板高)
            ' Only 原按鈕寬(0) and 原按鈕高(0) are checked for zero above. A zero elsewhere in these icon
            ' arrays is not caught; it gives an icon of zero width or height, or one placed at
            ' coordinate 0, and does not skip it.
            PictureBox12.Location = New System.Drawing.Point(面板寬 * 原圖示X(11) / 原面板寬, 面板高 * 原圖示Y(11) / 原面板高)
            考勤明細表_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(12) / 原面板寬, 面板高 * 原圖示高(12) / 原面板高)
            考勤明細表_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(12) / 原面板寬, 面板高 * 原圖示Y(12) / 原面板高)
            行事曆請假_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(13) / 原面板寬, 面板高 * 原圖示高(13) / 原面板高)
            行事曆請假_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(13) / 原面板寬, 面板高 * 原圖示Y(13) / 原面板高)
            ' With 原面板高 = 600 and a panel 450 high, a reference height of 40 gives 450 * 40 / 600
            ' = 30 pixels, and a reference y of 100 gives 75.
            ID卡配置設定_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(14) / 原面板寬, 面板高 * 原圖示高(14) / 原面板高)
            ID卡配置設定_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(14) / 原面板寬, 面板高 * 原圖示Y(14) / 原面板高)
            國定假日設定_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(15) / 原面板寬, 面板高 * 原圖示高(15) / 原面板高)
            國定假日設定_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(15) / 原面板寬, 面板高 * 原圖示Y(15) / 原面板高)
            到離職管理_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(16) / 原面板寬, 面板高 * 原圖示高(16) / 原面板高)
            到離職管理_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(16) / 原面板寬, 面板高 * 原圖示Y(16) / 原面板高)
            案件摘要表_pt.Size = New System.Drawing.Size(面板寬 * 原圖示寬(17) / 原面板寬, 面板高 * 原圖示高(17) / 原面板高)
            案件摘要表_pt.Location = New System.Drawing.Point(面板寬 * 原圖示X(17) / 原面板寬, 面板高 * 原圖示Y(17) / 原面板高)
            太陽能資訊表_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(18) / 原面板寬, 面板高 * 原圖示高(18) / 原面板高)
            太陽能資訊表_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(18) / 原面板寬, 面板高 * 原圖示Y(18) / 原面板高)
            ' PictureBox20 takes icon slot 19, the same index Button20 uses in the button arrays,
            ' so the pair is rescaled together even though their reference values can differ.
            PictureBox20.Size = New System.Drawing.Size(面板寬 * 原圖示寬(19) / 原面板寬, 面板高 * 原圖示高(19) / 原面板高)
            ' Each icon's place is computed apart from its button's, so the gap between them
            ' scales in proportion. A 10-pixel gap at 原面板寬 = 800 becomes 1200 * 10 / 800 = 15
            ' pixels in a panel 1200 wide, before rounding.
            PictureBox20.Location = New System.Drawing.Point(面板寬 * 原圖示X(19) / 原面板寬, 面板高 * 原圖示Y(19) / 原面板高)
            公函_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(20) / 原面板寬, 面板高 * 原圖示高(20) / 原面板高)
            公函_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(20) / 原面板寬, 面板高 * 原圖示Y(20) / 原面板高)
            公函審核_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(21) / 原面板寬, 面板高 * 原圖示高(21) / 原面板高)
            公函審核_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(21) / 原面板寬, 面板高 * 原圖示Y(21) / 原面板高)
            文件_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(22) / 原面板寬, 面板高 * 原圖示高(22) / 原面板高)
            文件_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(22) / 原面板寬, 面板高 * 原圖示Y(22) / 原面板高)
            系統執行檔版本管理_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(23) / 原面板寬, 面板高 * 原圖示高(23) / 原面板高)
            系統執行檔版本管理_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(23) / 原面板寬, 面板高 * 原圖示Y(23) / 原面板高)
            系統對應電腦註冊_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(24) / 原面板寬, 面板高 * 原圖示高(24) / 原面板高)
            系統對應電腦註冊_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(24) / 原面板寬, 面板高 * 原圖示Y(24) / 原面板高)
            個人帳號管理_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(25) / 原面板寬, 面板高 * 原圖示高(25) / 原面板高)
            個人帳號管理_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(25) / 原面板寬, 面板高 * 原圖示Y(25) / 原面板高)
            系統通用變數管理_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(26) / 原面板寬, 面板高 * 原圖示高(26) / 原面板高)
            系統通用變數管理_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(26) / 原面板寬, 面板高 * 原圖示Y(26) / 原面板高)
            系統使用者管理_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(27) / 原面板寬, 面板高 * 原圖示高(27) / 原面板高)
            系統使用者管理_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(27) / 原面板寬, 面板高 * 原圖示Y(27) / 原面板高)
            系統權限預設表_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(28) / 原面板寬, 面板高 * 原圖示高(28) / 原面板高)
            系統權限預設表_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(28) / 原面板寬, 面板高 * 原圖示Y(28) / 原面板高)
            系統組織結構與權限設定_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(29) / 原面板寬, 面板高 * 原圖示高(29) / 原面板高)
            系統組織結構與權限設定_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(29) / 原面板寬, 面板高 * 原圖示Y(29) / 原面板高)
            系統組織架構設定_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(30) / 原面板寬, 面板高 * 原圖示高(30) / 原面板高)
            系統組織架構設定_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(30) / 原面板寬, 面板高 * 原圖示Y(30) / 原面板高)
            部門權限設定_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(31) / 原面板寬, 面板高 * 原圖示高(31) / 原面板高)
            部門權限設定_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(31) / 原面板寬, 面板高 * 原圖示Y(31) / 原面板高)
            報修單_pb.Size = New System.Drawing.Size(面板寬 * 原圖示寬(32) / 原面板寬, 面板高 * 原圖示高(32) / 原面板高)
            報修單_pb.Location = New System.Drawing.Point(面板寬 * 原圖示X(32) / 原面板寬, 面板高 * 原圖示Y(32) / 原面板高)

            ' The captions use 原標籤寬/原標籤高 for size and 原標籤X/原標籤Y for position, indices 0 to 13, over
            ' the same 原面板寬/原面板高 base as the buttons and icons. All three groups therefore keep
            ' their relative places. Only Size and Location change, so the caption font stays the
            ' same at any window size.
            Label1.Size = New System.Drawing.Size(面板寬 * 原標籤寬(0) / 原面板寬, 面板高 * 原標籤高(0) / 原面板高)
            ' Label1 through Label14 read indices 0 through 13, one below the number in each name.
            ' Adding a caption means extending all four 原標籤 arrays, not the button or icon arrays.
            Label1.Location = New System.Drawing.Point(面板寬 * 原標籤X(0) / 原面板寬, 面板高 * 原標籤Y(0) / 原面板高)
            Label2.Size = New System.Drawing.Size(面板寬 * 原標籤寬(1) / 原面板寬, 面板高 * 原標籤高(1) / 原面板高)
            Label2.Location = New System.Drawing.Point(面板寬 * 原標籤X(1) / 原面板寬, 面板高 * 原標籤Y(1) / 原面板高)
            Label3.Size = New System.Drawing.Size(面板寬 * 原標籤寬(2) / 原面板寬, 面板高 * 原標籤高(2) / 原面板高)
            Label3.Location = New System.Drawing.Point(面板寬 * 原標籤X(2) / 原面板寬, 面板高 * 原標籤Y(2) / 原面板高)
            Label4.Size = New System.Drawing.Size(面板寬 * 原標籤寬(3) / 原面板寬, 面板高 * 原標籤高(3) / 原面板高)
            Label4.Location = New System.Drawing.Point(面板寬 * 原標籤X(3) / 原面板寬, 面板高 * 原標籤Y(3) / 原面板高)
            Label5.Size = New System.Drawing.Size(面板寬 * 原標籤寬(4) / 原面板寬, 面板高 * 原標籤高(4) / 原面板高)
            Label5.Location = New System.Drawing.Point(面板寬 * 原標籤X(4) / 原面板寬, 面板高 * 原標籤Y(4) / 原面板高)
            Label6.Size = New System.Drawing.Size(面板寬 * 原標籤寬(5) / 原面板寬, 面板高 * 原標籤高(5) / 原面板高)
            Label6.Location = New System.Drawing.Point(面板寬 * 原標籤X(5) / 原面板寬, 面板高 * 原標籤Y(5) / 原面板高)
            Label7.Size = New System.Drawing.Size(面板寬 * 原標籤寬(6) / 原面板寬, 面板高 * 原標籤高(6) / 原面板高)
            Label7.Location = New System.Drawing.Point(面板寬 * 原標籤X(6) / 原面板寬, 面板高 * 原標籤Y(6) / 原面板高)
            Label8.Size = New System.Drawing.Size(面板寬 * 原標籤寬(7) / 原面板寬, 面板高 * 原標籤高(7) / 原面板高)
            Label8.Location = New System.Drawing.Point(面板寬 * 原標籤X(7) / 原面板寬, 面板高 * 原標籤Y(7) / 原面板高)
            Label9.Size = New System.Drawing.Size(面板寬 * 原標籤寬(8) / 原面板寬, 面板高 * 原標籤高(8) / 原面板高)
            Label9.Location = New System.Drawing.Point(面板寬 * 原標籤X(8) / 原面板寬, 面板高 * 原標籤Y(8) / 原面板高)
            Label10.Size = New System.Drawing.Size(面板寬 * 原標籤寬(9) / 原面板寬, 面板高 * 原標籤高(9) / 原面板高)
            Label10.Location = New System.Drawing.Point(面板寬 * 原標籤X(9) / 原面板寬, 面板高 * 原標籤Y(9) / 原面板高)
            Label11.Size = New System.Drawing.Size(面板寬 * 原標籤寬(10) / 原面板寬, 面板高 * 原標籤高(10) / 原面板高)
            Label11.Location = New System.Drawing.Point(面板寬 * 原標籤X(10) / 原面板寬, 面板高 * 原標籤Y(10) / 原面板高)
            Label12.Size = New System.Drawing.Size(面板寬 * 原標籤寬(11) / 原面板寬, 面板高 * 原標籤高(11) / 原面板高)
            Label12.Location = New System.Drawing.Point(面板寬 * 原標籤X(11) / 原面板寬, 面板高 * 原標籤Y(11) / 原面板高)
            Label13.Size = New System.Drawing.Size(面板寬 * 原標籤寬(12) / 原面板寬, 面板高 * 原標籤高(12) / 原面板高)
            Label13.Location = New System.Drawing.Point(面板寬 * 原標籤X(12) / 原面板寬, 面板高 * 原標籤Y(12) / 原面板高)
            Label14.Size = New System.Drawing.Size(面板寬 * 原標籤寬(13) / 原面板寬, 面板高 * 原標籤高(13) / 原面板高)
            ' Label14 reads index 13, the last caption slot, so each 原標籤 array needs at least 14
            ' entries. A shorter array throws IndexOutOfRangeException here, after the buttons and
            ' icons have already been moved, and the panel background after End If is then not
            ' set.
            Label14.Location = New System.Drawing.Point(面板寬 * 原標籤X(13) / 原面板寬, 面板高 * 原標籤Y(13) / 原面板高)

        End If

        流程空間_p.BackgroundImage = My.Resources._1729236891152
        流程空間_p.BackgroundImageLayout = ImageLayout.Stretch

    End Sub

    ''' <summary>
    ''' Returns timing to a start state: both counters go back to zero and only Timer1 runs
    ''' afterwards. Timer2 stays stopped after this call even if it was running before.
    ''' </summary>
    Private Sub 重登計時()
        ' The counters are cleared before any timer is touched. WinForms timers tick on the UI
        ' thread, so no Tick handler can run between these lines and see a half-reset state.
        timeNow = 0
        timeNow2 = 0
        ' Turning Timer1 off and then on again makes its next tick come a full Interval after this
        ' call, not at whatever time was left in the interval already under way. Setting Enabled
        ' to True alone on a running timer changes nothing and keeps the old schedule.
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer1.Enabled = True
    End Sub

End Class
