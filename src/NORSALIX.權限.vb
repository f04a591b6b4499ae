' When the main form is first shown, it sets each menu item's visibility and each matching
' button's enabled state from the value CC gives for one index, so a paired item and button always
' agree. Group headers such as 業務管理系統_tsm have no button and only get Visible. It then loads the
' two idle timeout values, starts 重登計時, and may open the personal account form. Closing this form
' also closes the login form.
Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown fires only on first display; a login after an idle logout runs it again from NORSALIX_VisibleChanged.
    ''' </summary>
    Private Sub NORSALIX_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        業務管理系統_tsm.Visible = CC(5)
        客戶資料表_tsm.Visible = CC(19)
        客戶資料表_bt.Enabled = CC(19)

        洽談日報表_tsm.Visible = CC(42)
        洽談日報表_bt.Enabled = CC(42)

        客戶資料轉移_tsm.Visible = CC(15)
        客戶資料轉移_bt.Enabled = CC(15)

        案場清單_tsm.Visible = CC(69)
        案場清單_bt.Enabled = CC(69)

        案件管理系統_tsm.Visible = CC(6)
        案件摘要表_tsm.Visible = CC(51)
        案件摘要表_bt.Enabled = CC(51)

        太陽能資訊表_tsm.Visible = CC(71)
        太陽能資訊表_bt.Enabled = CC(71)
        工務管理系統_tsm.Visible = CC(8)
        文件管理系統_tsm.Visible = CC(40)
        文件_tsm.Visible = CC(80)
        文件_bt.Enabled = CC(80)
        公函_tsm.Visible = CC(81)
        公函_bt.Enabled = CC(81)
        公函審核_tsm.Visible = CC(82)
        公函審核_bt.Enabled = CC(82)
        人事管理系統_tsm.Visible = CC(22)
        ID卡配置設定_tsm.Visible = CC(23)
        ID卡配置設定_bt.Enabled = CC(23)
        到離職管理_tsm.Visible = CC(16)
        到離職管理_bt.Enabled = CC(16)
        休假核准_tsm.Visible = CC(101)
        休假核准_bt.Enabled = CC(101)
        休假歷史紀錄_tsm.Visible = CC(60)
        休假歷史紀錄_bt.Enabled = CC(60)
        國定假日設定_tsm.Visible = CC(25)
        國定假日設定_bt.Enabled = CC(25)
        加班核准_tsm.Visible = CC(26)
        加班核准_bt.Enabled = CC(26)
        加班申請資料_tsm.Visible = CC(27)
        加班申請資料_bt.Enabled = CC(27)

        系統設定_tsm.Visible = CC(1)


        系統使用者管理_tsm.Visible = CC(2)
        系統使用者管理_bt.Enabled = CC(2)

        系統權限預設表_tsm.Visible = CC(84)
        系統權限預設表_bt.Enabled = CC(84)
        系統組織架構設定_tsm.Visible = CC(41)
        系統組織架構設定_bt.Enabled = CC(41)
        部門權限設定_tsm.Visible = CC(87)
        部門權限設定_bt.Enabled = CC(87)
        系統組織結構與權限設定_tsm.Visible = CC(89)
        系統組織結構與權限設定_bt.Enabled = CC(89)

        系統通用變數管理_tsm.Visible = CC(43)
        系統通用變數管理_bt.Enabled = CC(43)
        系統對應電腦註冊_tsm.Visible = CC(44)
        系統對應電腦註冊_bt.Enabled = CC(44)
        系統執行檔版本管理_tsm.Visible = CC(4)
        系統執行檔版本管理_bt.Enabled = CC(4)
        系統編碼規則_tsm.Visible = CC(10)

        ' The shared dr and conn are used right after this call, so the reader must be ready when
        ' it returns. Only the first row is read; if there is none, timeExit and timeExit2 keep
        ' their earlier values.
        Call SQL_系統閒置時間設定讀取()
        If dr.Read Then
            ' The conversion to Integer throws on a DBNull column, so both columns need values in the row.
            timeExit = dr.Item("timeExit")
            timeExit2 = dr.Item("timeExit2")
        End If
        ' The connection is closed here whether or not a row was found.
        conn.Close()

        ' This runs only after the idle values are loaded, so anything it reads from timeExit and
        ' timeExit2 reflects the stored row.
        Call 重登計時()

        ' When the account name equals the text in the login form's 密碼驗證_tb box, 個人帳號管理 opens
        ' modally and blocks this form until it is closed.
        If gUser帳號 = LoginForm1.密碼驗證_tb.Text Then
            個人帳號管理.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' The login form is closed as well, so it does not stay open after the main window is gone.
    ''' </summary>
    Private Sub NORSALIX_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        LoginForm1.Close()
    End Sub

End Class
