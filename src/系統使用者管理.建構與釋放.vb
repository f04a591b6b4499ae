' Partial form class whose constructor builds its controls, and whose Dispose override releases
' the designer component container before base disposal.
Partial Public Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項

    Dim 卡號碼段(11) As String
    Dim 權限選取 As Boolean = False
    Dim file_name As String = ""
    Dim RI As Integer = -1
    Dim SK As String = "要查找的 KEY"
    Dim Str As String = Application.StartupPath

    Dim 對話框(36) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on explicit disposal, and only if the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base disposal run even when releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
