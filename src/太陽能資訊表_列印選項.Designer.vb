<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 太陽能資訊表_列印選項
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.單印_bt = New System.Windows.Forms.Button()
        Me.全印_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*單印-只列印當前選擇的太陽能檔案"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(221, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(233, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "*全印-列印當前資料表內所有的太陽能檔案"
        '
        '單印_bt
        '
        Me.單印_bt.Font = New System.Drawing.Font("微軟正黑體", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.單印_bt.Location = New System.Drawing.Point(12, 28)
        Me.單印_bt.Name = "單印_bt"
        Me.單印_bt.Size = New System.Drawing.Size(197, 58)
        Me.單印_bt.TabIndex = 2
        Me.單印_bt.Text = "單印"
        Me.單印_bt.UseVisualStyleBackColor = True
        '
        '全印_bt
        '
        Me.全印_bt.Font = New System.Drawing.Font("微軟正黑體", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.全印_bt.ForeColor = System.Drawing.Color.Red
        Me.全印_bt.Location = New System.Drawing.Point(243, 28)
        Me.全印_bt.Name = "全印_bt"
        Me.全印_bt.Size = New System.Drawing.Size(197, 58)
        Me.全印_bt.TabIndex = 3
        Me.全印_bt.Text = "全印"
        Me.全印_bt.UseVisualStyleBackColor = True
        '
        '太陽能資訊表_列印選項
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 98)
        Me.Controls.Add(Me.全印_bt)
        Me.Controls.Add(Me.單印_bt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "太陽能資訊表_列印選項"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "太陽能資訊表_列印選項"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents 單印_bt As Button
    Friend WithEvents 全印_bt As Button
End Class
