Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each array holds 51 elements, indices 0 through 50.
    ''' </summary>
    Dim ZX2(50) As Double, ZY2(50) As Double, SX1(50) As Double, SY1(50) As Double, AX2(50) As Double, AY2(50) As Double, XX1(50) As Double, XY1(50) As Double
    Dim QX2(15) As Double, QY2(15) As Double, WX1(15) As Double, WY1(15) As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even when disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項

End Class
