' Stand-in for the enums of Excel's interop assembly (and Office's MsoTriState), because Excel/COM
' cannot be had here. Only the values the program names, with real Excel's documented numbers.
Namespace Microsoft.Office.Interop.Excel
    Public Enum Constants
        xlBoth = 1
        xlCenter = -4108
        xlLeft = -4131
        xlRight = -4152
        xlTop = -4160
        xlContext = -5002
        xlNone = -4142
        xlAutomatic = -4105
    End Enum
    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
    End Enum
    Public Enum XlFixedFormatType
        xlTypePDF = 0
    End Enum
    Public Enum XlFixedFormatQuality
        xlQualityStandard = 0
    End Enum
    Public Enum XlUnderlineStyle
        xlUnderlineStyleNone = -4142
    End Enum
    Public Enum XlThemeColor
        xlThemeColorLight1 = 2
        xlThemeColorAccent1 = 5
    End Enum
    Public Enum XlThemeFont
        xlThemeFontNone = 0
    End Enum
    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum
    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum
    Public Enum XlBorderWeight
        xlThin = 2
        xlMedium = -4138
    End Enum
    Public Enum XlPaperSize
        xlPaperA4 = 9
    End Enum
End Namespace

Namespace Microsoft.Office.Core
    ''' <summary>
    ''' Office's MsoTriState also has msoTrue (-1), msoTriStateMixed and msoTriStateToggle; this
    ''' stub keeps only msoFalse and msoCTrue.
    ''' </summary>
    Public Enum MsoTriState
        msoFalse = 0
        msoCTrue = 1
    End Enum
End Namespace
