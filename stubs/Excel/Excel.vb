' Stand-in for Excel's interop assembly (Microsoft.Office.Interop.Excel), used because Excel and its
' COM server cannot be had here. It holds only the members NORSALIX calls, early or late bound, and
' does the plain work of a spreadsheet: workbooks, sheets and cell values are kept; formatting is
' accepted and kept plain (not applied); a worksheet's ExportAsFixedFormat writes its used cells as
' tab-separated text (see Worksheet.Write) to exactly the file the program names. While the
' application is visible, what Excel would show, its active sheet, is kept the same way in a text
' file on the Desktop named after that sheet (see Application.Refresh).
' CreateObject("Excel.Application") finds Application through its ProgId attribute.
Imports System
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>The Excel application, with at most one workbook open.</summary>
    <ProgId("Excel.Application")>
    Public Class Application
        Friend Book As Workbook
        Friend Sel As Range
        Private IsVisible As Boolean
        ''' <summary>The Desktop file that shows the workbook, while there is one.</summary>
        Private Shown As String

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public Property Visible As Boolean
            Get
                Return IsVisible
            End Get
            Set(value As Boolean)
                IsVisible = value
                Refresh()
            End Set
        End Property

        Public Property DisplayAlerts As Boolean
        Public Property WindowState As XlWindowState
        Public Property PrintCommunication As Boolean
        Public ReadOnly Property Workbooks As Workbooks
        Public ReadOnly Property ActiveWindow As New Window

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return Book.Active
            End Get
        End Property

        ''' <summary>The range last selected with Select.</summary>
        Public ReadOnly Property Selection As Object
            Get
                Return Sel
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return Book.Sheets
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Book.Active.Cells
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Book.Active.Columns
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return Book.Active.Rows
            End Get
        End Property

        Public ReadOnly Property Range(Cell1 As Object) As Range
            Get
                Return Book.Active.Range(Cell1)
            End Get
        End Property

        Public Function InchesToPoints(Inches As Double) As Double
            Return Inches * 72
        End Function

        ''' <summary>Closes the workbook without saving.</summary>
        Public Sub Quit()
            Book = Nothing
            Sel = Nothing
            Refresh()
        End Sub

        ''' <summary>What Excel shows on screen, kept where a person can read it: while the application is
        ''' visible and has a workbook, the active sheet's used cells are in &lt;Desktop&gt;\&lt;sheet name&gt;.txt,
        ''' written as an export writes them. The file goes when the workbook closes.</summary>
        Friend Sub Refresh()
            Dim target As String = Nothing
            If IsVisible AndAlso Book IsNot Nothing Then target = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), Book.Active.Name & ".txt")
            If Shown IsNot Nothing AndAlso Shown <> target Then File.Delete(Shown)
            Shown = target
            If target IsNot Nothing Then Book.Active.Write(target)
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly App As Application

        Friend Sub New(app As Application)
            Me.App = app
        End Sub

        ''' <summary>A new workbook with one empty sheet "Sheet1"; it becomes the active one.</summary>
        Public Function Add() As Workbook
            App.Book = New Workbook(App)
            Return App.Book
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly App As Application
        Friend Active As Worksheet
        Friend Made As Integer

        Friend Sub New(app As Application)
            Me.App = app
            Sheets = New Sheets(Me)
            Sheets.Add()
        End Sub

        Public ReadOnly Property Sheets As Sheets

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Public Sub Activate()
            App.Book = Me
        End Sub

        ''' <summary>Closes the workbook; nothing is saved.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            If App.Book Is Me Then App.Book = Nothing
            App.Refresh()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)
        Private ReadOnly Book As Workbook

        Friend Sub New(book As Workbook)
            Me.Book = book
        End Sub

        ''' <summary>A sheet by its number, from 1.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return List(Convert.ToInt32(Index) - 1)
            End Get
        End Property

        ''' <summary>A new sheet before the active one (the program names no place); it becomes active.</summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing, Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
            Book.Made += 1
            Dim s As New Worksheet(Book, "Sheet" & Book.Made)
            List.Insert(If(Book.Active Is Nothing, 0, List.IndexOf(Book.Active)), s)
            Book.Active = s
            Return s
        End Function
    End Class

    Public Class Worksheet
        Friend Const MaxRow = 1048576, MaxCol = 16384, Wide As Long = 32768
        Friend ReadOnly Book As Workbook
        ''' <summary>The cells' values by row * Wide + column; empty cells are absent.</summary>
        Friend ReadOnly Data As New Dictionary(Of Long, Object)

        Friend Sub New(book As Workbook, name As String)
            Me.Book = book
            Me.Name = name
        End Sub

        Public Property Name As String
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Shapes As New Shapes

        ' Cells, Columns and Rows are the whole sheet; an item of them is a cell or an address.
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxRow, MaxCol)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Cells
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return Cells
            End Get
        End Property

        ''' <summary>An address: "B2:L11", "A:G", "2:3", "F4".</summary>
        Public ReadOnly Property Range(Cell1 As Object) As Range
            Get
                Return Parse(CStr(Cell1))
            End Get
        End Property

        Public Sub Activate()
            Book.Active = Me
            Book.App.Book = Book
        End Sub

        Public Sub [Select]()
            Activate()
        End Sub

        Public Sub Delete()
            Book.Sheets.List.Remove(Me)
            If Book.Active Is Me Then Book.Active = If(Book.Sheets.List.Count = 0, Nothing, Book.Sheets.List(0))
        End Sub

        Public Sub ExportAsFixedFormat(Type As XlFixedFormatType, Filename As Object, Quality As Object, IncludeDocProperties As Object)
            Write(CStr(Filename))
        End Sub

        ''' <summary>Writes the used cells, row 1 to the last used row, column 1 to the last used column,
        ''' one line per row, cells separated by tabs (UTF-8). In a cell, a backslash, tab and line break
        ''' are written \\, \t and \n.</summary>
        Friend Sub Write(path As String)
            Dim sb As New StringBuilder
            Dim maxR = 0, maxC = 0
            For Each k In Data.Keys
                maxR = Math.Max(maxR, CInt(k \ Wide))
                maxC = Math.Max(maxC, CInt(k Mod Wide))
            Next
            For r = 1 To maxR
                For c = 1 To maxC
                    If c > 1 Then sb.Append(ChrW(9))
                    Dim v As Object = Nothing
                    Data.TryGetValue(r * Wide + c, v)
                    sb.Append(If(Convert.ToString(v, CultureInfo.InvariantCulture), "").Replace("\", "\\").Replace(ChrW(9), "\t").Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n"))
                Next
                sb.AppendLine()
            Next
            File.WriteAllText(path, sb.ToString(), New UTF8Encoding(False))
        End Sub

        Friend Function Parse(address As String) As Range
            Dim p = address.Replace("$", "").Trim().ToUpperInvariant().Split(":"c)
            Dim a = Corner(p(0)), b = Corner(p(p.Length - 1))
            Return New Range(Me, Math.Min(If(a(0) = 0, 1, a(0)), If(b(0) = 0, 1, b(0))), Math.Min(If(a(1) = 0, 1, a(1)), If(b(1) = 0, 1, b(1))),
                             Math.Max(If(a(0) = 0, MaxRow, a(0)), If(b(0) = 0, MaxRow, b(0))), Math.Max(If(a(1) = 0, MaxCol, a(1)), If(b(1) = 0, MaxCol, b(1))))
        End Function

        ''' <summary>{row, column} of "B12", "B" or "12"; a missing part is 0.</summary>
        Private Shared Function Corner(s As String) As Integer()
            Dim col = 0, i = 0
            While i < s.Length AndAlso s(i) >= "A"c AndAlso s(i) <= "Z"c
                col = col * 26 + AscW(s(i)) - 64
                i += 1
            End While
            Return {If(i < s.Length, Integer.Parse(s.Substring(i), CultureInfo.InvariantCulture), 0), col}
        End Function

        ''' <summary>As Excel: Nothing or "" empties the cell; a leading apostrophe marks text and is not
        ''' kept. A visible application shows the change.</summary>
        Friend Sub Store(r As Integer, c As Integer, v As Object)
            If TypeOf v Is String AndAlso CStr(v).StartsWith("'", StringComparison.Ordinal) Then v = CStr(v).Substring(1)
            If v Is Nothing OrElse TypeOf v Is String AndAlso CStr(v) = "" Then
                Data.Remove(r * Wide + c)
            Else
                Data(r * Wide + c) = v
            End If
            Book.App.Refresh()
        End Sub
    End Class

    ''' <summary>An area of a sheet: rows R1..R2, columns C1..C2 (from 1).</summary>
    Public Class Range
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly R1, C1, R2, C2 As Integer

        Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.Sheet = sheet : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
        End Sub

        ''' <summary>Cells(row, column) relative to this range, or an address such as Columns("B:B").
        ''' Setting a cell sets its value.</summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                If ColumnIndex Is Nothing Then Return Sheet.Parse(CStr(RowIndex))
                Dim r = R1 + Convert.ToInt32(RowIndex) - 1, c = C1 + Convert.ToInt32(ColumnIndex) - 1
                Return New Range(Sheet, r, c, r, c)
            End Get
            Set(value As Object)
                Sheet.Store(R1 + Convert.ToInt32(RowIndex) - 1, C1 + Convert.ToInt32(ColumnIndex) - 1, value)
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, C1, Worksheet.MaxRow, C2)
            End Get
        End Property

        ' Position in points, from Excel's default column width (48) and row height (15).
        Public ReadOnly Property Left As Object
            Get
                Return (C1 - 1) * 48.0
            End Get
        End Property

        Public ReadOnly Property Top As Object
            Get
                Return (R1 - 1) * 15.0
            End Get
        End Property

        ' Formatting: accepted and kept on this Range object only.
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Borders As New Borders
        Public ReadOnly Property Interior As New Interior
        Public Property HorizontalAlignment As Object
        Public Property VerticalAlignment As Object
        Public Property WrapText As Object
        Public Property Orientation As Object
        Public Property AddIndent As Object
        Public Property IndentLevel As Object
        Public Property ShrinkToFit As Object
        Public Property ReadingOrder As Object
        Public Property MergeCells As Object
        Public Property ColumnWidth As Object
        Public Property RowHeight As Object
        Public Property Hidden As Object

        ''' <summary>Makes this range the Application's Selection.</summary>
        Public Sub [Select]()
            Sheet.Book.App.Sel = Me
        End Sub

        Public Sub Merge()
        End Sub

        Public Sub AutoFit()
        End Sub

        Public Sub AutoFilter()
        End Sub
    End Class

    Public Class Font
        Public Property Name As Object
        Public Property Size As Object
        Public Property Bold As Object
        Public Property Underline As Object
        Public Property Strikethrough As Object
        Public Property Superscript As Object
        Public Property Subscript As Object
        Public Property OutlineFont As Object
        Public Property Shadow As Object
        Public Property ThemeColor As Object
        Public Property TintAndShade As Object
        Public Property ThemeFont As Object
    End Class

    Public Class Border
        Public Property LineStyle As Object
        Public Property Weight As Object
        Public Property ColorIndex As Object
        Public Property TintAndShade As Object
    End Class

    Public Class Borders
        Private ReadOnly Edges As New Dictionary(Of XlBordersIndex, Border)

        Default Public ReadOnly Property Item(Index As XlBordersIndex) As Border
            Get
                If Not Edges.ContainsKey(Index) Then Edges(Index) = New Border
                Return Edges(Index)
            End Get
        End Property
    End Class

    Public Class Interior
        Public Property Pattern As Object
        Public Property PatternColorIndex As Object
        Public Property ThemeColor As Object
        Public Property TintAndShade As Object
        Public Property PatternTintAndShade As Object
    End Class

    Public Class Window
        Public Property DisplayGridlines As Boolean
        Public Property FreezePanes As Boolean
    End Class

    Public Class PageSetup
        Public Property PrintArea As Object
        Public Property PrintTitleRows As Object
        Public Property PrintTitleColumns As Object
        Public Property PaperSize As Object
        Public Property LeftHeader As Object
        Public Property CenterHeader As Object
        Public Property RightHeader As Object
        Public Property LeftFooter As Object
        Public Property CenterFooter As Object
        Public Property RightFooter As Object
        Public Property LeftMargin As Object
        Public Property RightMargin As Object
        Public Property TopMargin As Object
        Public Property BottomMargin As Object
        Public Property HeaderMargin As Object
        Public Property FooterMargin As Object
        Public Property PrintHeadings As Object
        Public Property PrintGridlines As Object
        Public Property CenterHorizontally As Object
        Public Property CenterVertically As Object
        Public Property Draft As Object
        Public Property FirstPageNumber As Object
        Public Property BlackAndWhite As Object
        Public Property Zoom As Object
        Public Property FitToPagesWide As Object
        Public Property FitToPagesTall As Object
        Public Property OddAndEvenPagesHeaderFooter As Object
        Public Property DifferentFirstPageHeaderFooter As Object
        Public Property ScaleWithDocHeaderFooter As Object
        Public Property AlignMarginsHeaderFooter As Object
        Public ReadOnly Property EvenPage As New Page
        Public ReadOnly Property FirstPage As New Page
    End Class

    Public Class Page
        Public ReadOnly Property LeftHeader As New HeaderFooter
        Public ReadOnly Property CenterHeader As New HeaderFooter
        Public ReadOnly Property RightHeader As New HeaderFooter
        Public ReadOnly Property LeftFooter As New HeaderFooter
        Public ReadOnly Property CenterFooter As New HeaderFooter
        Public ReadOnly Property RightFooter As New HeaderFooter
    End Class

    Public Class HeaderFooter
        Public Property Text As String
    End Class

    Public Class Shapes
        ''' <summary>Accepted; the picture is not kept (exports hold cells only).</summary>
        Public Function AddPicture(Filename As String, LinkToFile As Core.MsoTriState, SaveWithDocument As Core.MsoTriState,
                                   Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            Return New Shape
        End Function
    End Class

    Public Class Shape
    End Class

End Namespace
