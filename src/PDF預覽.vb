''' <summary>以對話框顯示全域 PDF路徑 所指 PDF 檔的各頁。</summary>
Public Class PDF預覽

    Private Sub PDF預覽_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "PDF預覽 - " & PDF路徑
    End Sub
End Class
