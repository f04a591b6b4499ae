<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PDF預覽
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.頁面_pl = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        Me.頁面_pl.AutoScroll = True
        Me.頁面_pl.BackColor = System.Drawing.Color.Gray
        Me.頁面_pl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.頁面_pl.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.頁面_pl.Name = "頁面_pl"
        Me.頁面_pl.WrapContents = False
        Me.ClientSize = New System.Drawing.Size(960, 750)
        Me.Controls.Add(Me.頁面_pl)
        Me.Name = "PDF預覽"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDF預覽"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents 頁面_pl As FlowLayoutPanel
End Class
