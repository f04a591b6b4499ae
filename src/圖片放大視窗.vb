''' <summary>以對話框放大顯示全域 圖片傳遞 的圖片。</summary>
Public Class 圖片放大視窗

    ''' <summary>
    ''' 圖片傳遞 is read once here, so it must be set before the window opens.
    ''' </summary>
    Private Sub 圖片放大視窗_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        圖片_pb.Image = 圖片傳遞
    End Sub
End Class
