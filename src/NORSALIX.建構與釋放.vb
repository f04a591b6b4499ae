' Windows Forms window whose constructor builds its controls via InitializeComponent, and whose
' Dispose frees the components container before base cleanup.
Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upper bound 50 gives each array 51 entries, indices 0 to 50.
    ''' </summary>
    Dim 原按鈕寬(50) As Double, 原按鈕高(50) As Double, 原按鈕X(50) As Double, 原按鈕Y(50) As Double, 原圖示寬(50) As Double, 原圖示高(50) As Double, 原圖示X(50) As Double, 原圖示Y(50) As Double
    Dim 原標籤寬(15) As Double, 原標籤高(15) As Double, 原標籤X(15) As Double, 原標籤Y(15) As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures base Form disposal still runs if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項

End Class
