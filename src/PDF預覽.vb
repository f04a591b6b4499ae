''' <summary>
''' 以對話框顯示全域 PDF路徑 所指 PDF 檔的各頁：每頁由 PDFium (NuGet Docnet.Core) 畫成一張圖，由上而下排列。
''' 檔案由 .NET 讀入再交給 PDFium，所以程式的反斜線路徑在 Mono 下 (MONO_IOMAP) 也讀得到。
''' </summary>
Public Class PDF預覽

    Private Sub PDF預覽_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "PDF預覽 - " & IO.Path.GetFileName(PDF路徑)
        頁面_pl.Controls.Clear()
        ' The whole file is loaded into memory and handed to Docnet as bytes. The document and
        ' page readers are disposed at the end of their blocks, after each page's pixels have been
        ' copied into a Bitmap held by its PictureBox.
        Using 文件 = Docnet.Core.DocLib.Instance.GetDocReader(IO.File.ReadAllBytes(PDF路徑), New Docnet.Core.Models.PageDimensions(1.5))
            For i = 0 To 文件.GetPageCount() - 1
                Using 頁 = 文件.GetPageReader(i)
                    Dim 圖 As New Bitmap(頁.GetPageWidth(), 頁.GetPageHeight(), Imaging.PixelFormat.Format32bppArgb)
                    Dim 點陣 = 圖.LockBits(New Rectangle(Point.Empty, 圖.Size), Imaging.ImageLockMode.WriteOnly, 圖.PixelFormat)
                    ' Copies four bytes per pixel to match Format32bppArgb; for example, a 600 ×
                    ' 800 page copies 1,920,000 bytes.
                    Runtime.InteropServices.Marshal.Copy(頁.GetImage(), 0, 點陣.Scan0, 圖.Width * 圖.Height * 4)
                    圖.UnlockBits(點陣)
                    頁面_pl.Controls.Add(New PictureBox With {.BackColor = Color.White, .Image = 圖, .Size = 圖.Size})
                End Using
            Next
        End Using
    End Sub
End Class
