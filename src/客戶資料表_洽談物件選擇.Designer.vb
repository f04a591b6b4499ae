<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 客戶資料表_洽談物件選擇
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.地址地號_cb = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.製錶_tb = New System.Windows.Forms.TextBox()
        Me.舊洽談選擇_tb = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "地址/地號"
        '
        '地址地號_cb
        '
        Me.地址地號_cb.FormattingEnabled = True
        Me.地址地號_cb.Location = New System.Drawing.Point(9, 25)
        Me.地址地號_cb.Name = "地址地號_cb"
        Me.地址地號_cb.Size = New System.Drawing.Size(552, 24)
        Me.地址地號_cb.TabIndex = 1886
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.check
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.Location = New System.Drawing.Point(9, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(273, 49)
        Me.Button1.TabIndex = 1893
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Close
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button2.Location = New System.Drawing.Point(288, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(273, 49)
        Me.Button2.TabIndex = 1895
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.舊洽談選擇_tb)
        Me.Panel1.Controls.Add(Me.製錶_tb)
        Me.Panel1.Location = New System.Drawing.Point(447, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(59, 43)
        Me.Panel1.TabIndex = 1896
        Me.Panel1.Visible = False
        '
        '製錶_tb
        '
        Me.製錶_tb.Location = New System.Drawing.Point(12, 6)
        Me.製錶_tb.Name = "製錶_tb"
        Me.製錶_tb.Size = New System.Drawing.Size(28, 23)
        Me.製錶_tb.TabIndex = 0
        '
        '舊洽談選擇_tb
        '
        Me.舊洽談選擇_tb.Location = New System.Drawing.Point(28, 17)
        Me.舊洽談選擇_tb.Name = "舊洽談選擇_tb"
        Me.舊洽談選擇_tb.Size = New System.Drawing.Size(28, 23)
        Me.舊洽談選擇_tb.TabIndex = 1
        '
        '客戶資料表_洽談物件選擇
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.地址地號_cb)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "客戶資料表_洽談物件選擇"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "客戶資料表_洽談物件選擇"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents 地址地號_cb As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents 製錶_tb As TextBox
    Friend WithEvents 舊洽談選擇_tb As TextBox
End Class
