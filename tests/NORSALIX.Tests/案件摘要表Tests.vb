Imports System.Drawing
Imports NORSALIX.My

Public Class 案件摘要表Tests
    ''' <summary>Logs in with 案件管理系統 (CC6) and 案件摘要表 (CC51) and opens the screen from its button.</summary>
    Friend Shared Function Open() As 案件摘要表
        Dim main = Session.LogIn("a", "01", 6, 51)
        main.案件摘要表_bt.PerformClick()
        Dim f = MyProject.Forms.案件摘要表
        Ui.WaitUntil(Function() f.清單1_dgv.DataSource IsNot Nothing)
        Return f
    End Function

    <Fact>
    Public Sub OpensFromItsButtonWithItsTabsGridsAndTheCaseList()
        Ui.Run(
            Sub()
                Db.Reset()
                Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 製錶, 圖片庫) VALUES (N'YS-20240105-001', N'台中市西屯區一段 12 地號', N'測試員a', N'圖片庫')")
                Db.Exec("INSERT INTO 案件摘要總表 (單據編號, [地址/地號], 製錶, 圖片庫) VALUES (N'YS-20240106-001', N'桃園市中壢區二段 7 地號', N'測試員a', N'圖片庫')")
                Dim f = Open()
                Dim main = MyProject.Forms.NORSALIX
                Assert.Same(main, f.MdiParent)
                Assert.Equal(FormWindowState.Maximized, f.WindowState)
                Assert.False(main.流程空間_p.Visible)
                Assert.Equal({"土地資訊", "區塊/建物資訊", "承租資訊", "太陽能資訊"}, f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                Assert.True(f.TabPage1.Contains(f.土地_dgv) And f.TabPage1.Contains(f.案件附件_dgv))
                Assert.True(f.TabPage2.Contains(f.區塊_dgv) And f.TabPage3.Contains(f.承租_dgv) And f.TabPage3.Contains(f.附件_dgv))
                Assert.True(f.TabPage4.Contains(f.太陽_dgv) And f.視窗2_pl.Contains(f.清單2_dgv))
                Assert.Equal({"台中市西屯區一段 12 地號", "桃園市中壢區二段 7 地號"},
                             f.清單1_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("地址/地號").Value.ToString))
                Assert.Equal(New Object() {"", "A:房客開發人員評估確度高,一個月內可簽約"}, {f.承租狀態_cb.Text, f.承租狀態_cb.Items(2)})
                f.Close()
                Ui.WaitUntil(Function() main.流程空間_p.Visible)
                Assert.Equal(2, Db.Scalar("SELECT COUNT(*) FROM 案件摘要總表"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PdfPreviewShowsEveryPage()
        Ui.Run(
            Sub()
                PDF路徑 = IO.Path.Combine(IO.Path.GetTempPath(), "case-summary-test.pdf")
                IO.File.WriteAllText(PDF路徑, TwoPagePdf())
                Dim pages As Size() = Nothing
                Ui.Answer(New Action(Of Form)(Sub(d)
                                                  pages = CType(d, PDF預覽).頁面_pl.Controls.Cast(Of PictureBox).Select(Function(p) p.Image.Size).ToArray()
                                                  d.Close()
                                              End Sub))
                MyProject.Forms.PDF預覽.ShowDialog()
                Assert.Equal({New Size(918, 1188), New Size(918, 1188)}, pages)
            End Sub)
    End Sub

    ''' <summary>A letter-size PDF of two pages, each with a line of text.</summary>
    Private Shared Function TwoPagePdf() As String
        Dim objs = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R 4 0 R] /Count 2 >>",
                    "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents 5 0 R /Resources << /Font << /F1 6 0 R >> >> >>",
                    "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents 5 0 R /Resources << /Font << /F1 6 0 R >> >> >>",
                    "<< /Length 41 >>" & vbLf & "stream" & vbLf & "BT /F1 24 Tf 72 700 Td (YS summary) Tj ET" & vbLf & "endstream",
                    "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
        Dim pdf As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        For i = 0 To objs.Length - 1
            offsets.Add(pdf.Length)
            pdf.Append(i + 1 & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref = pdf.Length
        pdf.Append("xref" & vbLf & "0 7" & vbLf & "0000000000 65535 f " & vbLf)
        For Each o In offsets
            pdf.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        pdf.Append("trailer" & vbLf & "<< /Size 7 /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return pdf.ToString()
    End Function
End Class
