' Keeps the form's linked controls in step: the three spacing check boxes act as one choice, each
' combo box ending in 1 copies its selected index to its partner, and the worker check box sets a
' global flag. Spacing and worker changes then rebuild the user list through Set_使用者清單.
Partial Public Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the digit at 卡號碼段(轉換位置) to a letter: "1" becomes "A" through "9" becomes "I", and "0"
    ''' becomes "J". Any other value is left as is. 卡號碼段 must already be filled and 轉換位置 must be in
    ''' range.
    ''' </summary>
    Private Sub 轉換()
        If 卡號碼段(轉換位置) = "1" Then
            卡號碼段(轉換位置) = "A"
        ElseIf 卡號碼段(轉換位置) = "2" Then
            卡號碼段(轉換位置) = "B"
        ElseIf 卡號碼段(轉換位置) = "3" Then
            卡號碼段(轉換位置) = "C"
        ElseIf 卡號碼段(轉換位置) = "4" Then
            卡號碼段(轉換位置) = "D"
        ElseIf 卡號碼段(轉換位置) = "5" Then
            卡號碼段(轉換位置) = "E"
        ElseIf 卡號碼段(轉換位置) = "6" Then
            卡號碼段(轉換位置) = "F"
        ElseIf 卡號碼段(轉換位置) = "7" Then
            卡號碼段(轉換位置) = "G"
        ElseIf 卡號碼段(轉換位置) = "8" Then
            卡號碼段(轉換位置) = "H"
        ElseIf 卡號碼段(轉換位置) = "9" Then
            卡號碼段(轉換位置) = "I"
        ElseIf 卡號碼段(轉換位置) = "0" Then
            卡號碼段(轉換位置) = "J"
        End If
    End Sub
    ''' <summary>
    ''' Forcing this box to True, rather than toggling it, means clicking the already chosen spacing
    ''' leaves it chosen.
    ''' </summary>
    Private Sub 小間距1_ch_Click(sender As Object, e As EventArgs) Handles 小間距1_ch.Click
        小間距1_ch.Checked = True
        中間距1_ch.Checked = False
        大間距1_ch.Checked = False
        ' The rebuild runs only after the three flags are set, so exactly one is checked when it
        ' runs.
        Set_使用者清單()
    End Sub

    Private Sub 中間距1_ch_Click(sender As Object, e As EventArgs) Handles 中間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = True
        大間距1_ch.Checked = False
        Set_使用者清單()
    End Sub

    Private Sub 大間距1_ch_Click(sender As Object, e As EventArgs) Handles 大間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = False
        大間距1_ch.Checked = True
        Set_使用者清單()
    End Sub

    ''' <summary>
    ''' This is a one-way copy, so both combo boxes must hold matching item lists; an index the
    ''' target lacks throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub 部門1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 部門1_cb.SelectedIndexChanged
        部門_cb.SelectedIndex = 部門1_cb.SelectedIndex
    End Sub

    Private Sub 處別1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 處別1_cb.SelectedIndexChanged
        處別_cb.SelectedIndex = 處別1_cb.SelectedIndex
    End Sub

    Private Sub 課別1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 課別1_cb.SelectedIndexChanged
        課別_cb.SelectedIndex = 課別1_cb.SelectedIndex
    End Sub

    Private Sub 組別1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 組別1_cb.SelectedIndexChanged
        組別_cb.SelectedIndex = 組別1_cb.SelectedIndex
    End Sub

    Private Sub 職稱1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 職稱1_cb.SelectedIndexChanged
        職稱_cb.SelectedIndex = 職稱1_cb.SelectedIndex
        ' Default permissions are reapplied only while adding or editing a user, not while
        ' browsing.
        If 確認新增_bt.Enabled Or 修改_bt.Enabled Then
            指定預設權限_bt.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' 組別 alone is linked both ways; the echo stops because a ComboBox raises SelectedIndexChanged
    ''' only when the index actually changes.
    ''' </summary>
    Private Sub 組別_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 組別_cb.SelectedIndexChanged
        組別1_cb.SelectedIndex = 組別_cb.SelectedIndex
    End Sub

    Private Sub 工人_ch_Click(sender As Object, e As EventArgs) Handles 工人_ch.Click
        If 工人_ch.Checked Then
            全域變數.工人 = True
        Else
            全域變數.工人 = False
        End If
        Set_使用者清單()
    End Sub
End Class
