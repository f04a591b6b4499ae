' Stand-in for SQL Server (not a product; used by the tests and the start command):
' translates the T-SQL that NORSALIX sends into SQLite. A lexer cuts the text into tokens (string
' literals and [bracketed] names stay whole and are never rewritten), then passes work on the tokens:
' literal coercion by column type, + as concatenation, TOP -> LIMIT, nested joins, functions.
Option Strict On
Imports System.Globalization
Imports System.Text

Friend Enum TK
    Word    ' identifier or keyword
    Name    ' [bracketed] or "quoted" identifier; Text is the bare name
    Str     ' string literal; Text is its content
    Num
    Var     ' @name
    Op
    Raw     ' SQLite text made by a pass
End Enum

Friend NotInheritable Class Tok
    Public ReadOnly Kind As TK
    Public ReadOnly Text As String
    Public Sub New(kind As TK, text As String)
        Me.Kind = kind : Me.Text = text
    End Sub
    Public Function Is_(ParamArray words As String()) As Boolean
        If Kind <> TK.Word Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function IsOp(s As String) As Boolean
        Return Kind = TK.Op AndAlso Text = s
    End Function
    Public ReadOnly Property U As String
        Get
            Return Text.ToUpperInvariant()
        End Get
    End Property
    Public Function Sql() As String
        Select Case Kind
            Case TK.Name : Return """" & Text.Replace("""", """""") & """"
            Case TK.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case Else : Return Text
        End Select
    End Function
End Class

' An error that goes back to the client as a SQL Server error number and message.
Friend Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

' Declared column types of a catalog (as stored in SQLite), for the translator.
Friend Interface ISchema
    Function ColType(table As String, col As String) As String
    Function Columns(table As String) As List(Of String)
    Function HasTable(name As String) As Boolean
End Interface

Friend Enum StmtKind
    Query
    Noop
End Enum

Friend Class Stmt
    Public Kind As StmtKind = StmtKind.Query
    Public Sql As String
    Public Cmd As Integer                ' TDS CurCmd of the DONE token
    Public IsDdl As Boolean
    Public Hints As List(Of String)      ' per select item: a type name, or Nothing to use SQLite's
    Public Names As List(Of String)      ' per select item: "" for an unnamed expression, Nothing to keep
    Public Params As New List(Of String)
End Class

Friend Module TSql
    Private ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "IN", "ON", "JOIN", "INNER", "LEFT", "RIGHT", "FULL",
        "OUTER", "CROSS", "GROUP", "ORDER", "BY", "HAVING", "AS", "CASE", "WHEN", "THEN", "ELSE", "END", "IS",
        "NULL", "LIKE", "BETWEEN", "UNION", "ALL", "DISTINCT", "TOP", "INTO", "VALUES", "SET", "UPDATE",
        "DELETE", "INSERT", "EXISTS", "ASC", "DESC", "LIMIT", "ESCAPE", "EXCEPT", "INTERSECT"}
    ' Keywords that may stand before "(" without being a function.
    Private ReadOnly NotFunc As New HashSet(Of String)(Keywords.Except({"RIGHT"}), StringComparer.OrdinalIgnoreCase)
    Private ReadOnly CmpOps As String() = {"=", "<>", "!=", "<", ">", "<=", ">="}

    ' ---------------------------------------------------------------- lexer and statement split

    Friend Function Lex(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            Dim c1 = If(i + 1 < n, s(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso c1 = "-"c Then
                While i < n AndAlso s(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso c1 = "*"c Then
                Dim e = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso c1 = "'"c) Then
                If c <> "'"c Then i += 1
                r.Add(New Tok(TK.Str, Quoted(s, i, "'"c)))
            ElseIf c = "["c OrElse c = """"c Then
                r.Add(New Tok(TK.Name, Quoted(s, i, If(c = "["c, "]"c, """"c))))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(c1)) Then
                Dim j = i
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) Then
                    j += 1
                    If j < n AndAlso (s(j) = "+"c OrElse s(j) = "-"c) Then j += 1
                    While j < n AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                r.Add(New Tok(TK.Num, s.Substring(i, j - i)))
                i = j
            ElseIf c = "@"c OrElse IsWordChar(c) Then
                Dim j = i + 1
                While j < n AndAlso IsWordChar(s(j)) : j += 1 : End While
                r.Add(New Tok(If(c = "@"c, TK.Var, TK.Word), s.Substring(i, j - i)))
                i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If Array.IndexOf({"<=", ">=", "<>", "!=", "!<", "!>", "||"}, two) >= 0 Then
                    r.Add(New Tok(TK.Op, two)) : i += 2
                Else
                    r.Add(New Tok(TK.Op, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    Private Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c OrElse c = "#"c OrElse
               (AscW(c) > 127 AndAlso Not Char.IsWhiteSpace(c) AndAlso Not Char.IsPunctuation(c))
    End Function

    ' Reads a literal or quoted name that starts at s(i) = opening quote; a doubled close quote escapes it.
    Private Function Quoted(s As String, ByRef i As Integer, close As Char) As String
        Dim sb As New StringBuilder
        i += 1
        Do
            If i >= s.Length Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
            If s(i) = close Then
                If i + 1 < s.Length AndAlso s(i + 1) = close Then
                    sb.Append(close) : i += 2
                Else
                    i += 1 : Return sb.ToString()
                End If
            Else
                sb.Append(s(i)) : i += 1
            End If
        Loop
    End Function

    ' Cuts a batch into statements: at ";" and where a new statement keyword starts.
    Friend Function Split(text As String) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok)), cur As New List(Of Tok)
        Dim depth = 0, bodySeen = False
        For Each t In Lex(text)
            If depth = 0 AndAlso t.IsOp(";") Then
                If cur.Count > 0 Then res.Add(cur)
                cur = New List(Of Tok) : bodySeen = False
                Continue For
            End If
            If depth = 0 AndAlso cur.Count > 0 AndAlso t.Kind = TK.Word Then
                Dim first = cur(0).U, prev = cur(cur.Count - 1), starts = False
                Select Case t.U
                    Case "INSERT", "UPDATE", "DELETE", "CREATE", "GO"
                        starts = True
                    Case "SELECT"
                        starts = Not prev.Is_("UNION", "ALL", "EXCEPT", "INTERSECT", "AS") AndAlso Not (first = "INSERT" AndAlso Not bodySeen)
                End Select
                If starts Then
                    res.Add(cur)
                    cur = New List(Of Tok) : bodySeen = False
                End If
            End If
            If t.IsOp("(") Then depth += 1
            If t.IsOp(")") Then depth -= 1
            If depth = 0 AndAlso t.Is_("VALUES", "SELECT") AndAlso cur.Count > 0 Then bodySeen = True
            cur.Add(t)
        Next
        If cur.Count > 0 Then res.Add(cur)
        Return res
    End Function

    ' ---------------------------------------------------------------- translation of one statement

    Friend Function Translate(t0 As List(Of Tok), sc As ISchema) As Stmt
        Dim t As New List(Of Tok)(t0)
        Dim st As New Stmt
        Dim first = t(0).U
        Select Case first
            ' GO is taken as an empty statement here, while SQL Server itself rejects GO as a
            ' syntax error, since only client tools treat it as a batch separator.
            Case "GO"
                st.Kind = StmtKind.Noop
                Return st
            Case "CREATE" : Return CreateDdl(t)
            Case "SELECT", "INSERT", "UPDATE", "DELETE"
            Case Else
                ' Only SELECT, INSERT, UPDATE, DELETE, CREATE and GO are taken; DECLARE, SET, IF,
                ' EXEC and the other statements that SQL Server runs get error 102 here.
                Throw New SqlError(102, "Incorrect syntax near '" & t(0).Text & "'.")
        End Select
        If first = "INSERT" AndAlso t.Count > 1 AndAlso Not t(1).Is_("INTO") Then t.Insert(1, W("INTO"))
        If first = "DELETE" AndAlso t.Count > 1 AndAlso Not t(1).Is_("FROM") Then t.Insert(1, W("FROM"))
        st.Cmd = If(first = "SELECT", &HC1, If(first = "INSERT", &HC3, If(first = "DELETE", &HC4, If(first = "UPDATE", &HC5, 0))))
        Dim cx As New Ctx(t, sc)
        CoerceLiterals(t, cx)
        If first = "INSERT" Then CoerceInsert(t, cx)
        Concat(t, cx)
        TopToLimit(t)
        If first = "SELECT" Then Hints(t, cx, st)
        NestJoins(t)
        Dim o = Rw(t, 0, t.Count - 1)
        For Each x In o
            If x.Kind = TK.Var AndAlso Not st.Params.Contains(x.Text) Then st.Params.Add(x.Text)
        Next
        st.Sql = Emit(o)
        Return st
    End Function

    Friend Function Emit(o As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        Dim prev As Tok = Nothing
        For Each x In o
            If prev IsNot Nothing AndAlso Not x.IsOp(".") AndAlso Not prev.IsOp(".") Then sb.Append(" "c)
            sb.Append(x.Sql())
            prev = x
        Next
        Return sb.ToString()
    End Function

    Private Function W(s As String) As Tok
        Return New Tok(TK.Word, s)
    End Function
    Private Function RawT(s As String) As Tok
        Return New Tok(TK.Raw, s)
    End Function
    Private Function IsName(x As Tok) As Boolean
        Return x.Kind = TK.Word OrElse x.Kind = TK.Name
    End Function
    Private Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    Private Function Match(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For k = i To t.Count - 1
            If t(k).IsOp("(") Then d += 1
            If t(k).IsOp(")") Then
                d -= 1
                If d = 0 Then Return k
            End If
        Next
        Throw New SqlError(102, "Incorrect syntax: missing ')'.")
    End Function

    Private Function MatchBack(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For k = i To 0 Step -1
            If t(k).IsOp(")") Then d += 1
            If t(k).IsOp("(") Then
                d -= 1
                If d = 0 Then Return k
            End If
        Next
        Throw New SqlError(102, "Incorrect syntax near ')'.")
    End Function

    ' Index ranges of the comma-separated items in t(s..e), at paren depth 0.
    Private Function SplitArgs(t As List(Of Tok), s As Integer, e As Integer) As List(Of (Integer, Integer))
        Dim r As New List(Of (Integer, Integer))
        If s > e Then Return r
        Dim d = 0, a = s
        For k = s To e
            If t(k).IsOp("(") Then d += 1
            If t(k).IsOp(")") Then d -= 1
            If d = 0 AndAlso t(k).IsOp(",") Then r.Add((a, k - 1)) : a = k + 1
        Next
        r.Add((a, e))
        Return r
    End Function

    Private Function IsFunc(t As List(Of Tok), i As Integer) As Boolean
        Return t(i).Kind = TK.Word AndAlso i + 1 < t.Count AndAlso t(i + 1).IsOp("(") AndAlso Not NotFunc.Contains(t(i).Text)
    End Function

    ' Tables of the statement and their aliases, to find a column's declared type.
    Private Class Ctx
        Public ReadOnly Sc As ISchema
        Public ReadOnly Tables As New List(Of String)
        Public ReadOnly Aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Sub New(t As List(Of Tok), sc As ISchema)
            Me.Sc = sc
            For i = 0 To t.Count - 2
                If t(i).Is_("FROM", "JOIN", "UPDATE", "INTO") AndAlso IsName(t(i + 1)) AndAlso sc.HasTable(t(i + 1).Text) Then
                    Dim tbl = t(i + 1).Text
                    Tables.Add(tbl)
                    Aliases(tbl) = tbl
                    Dim j = i + 2
                    If j < t.Count AndAlso t(j).Is_("AS") Then j += 1
                    If j < t.Count AndAlso IsName(t(j)) AndAlso Not (t(j).Kind = TK.Word AndAlso Keywords.Contains(t(j).Text)) Then Aliases(t(j).Text) = tbl
                End If
            Next
        End Sub
        Public Function Decl(qual As String, col As String) As String
            Dim tb As String = Nothing
            If qual IsNot Nothing AndAlso Aliases.TryGetValue(qual, tb) Then Return Sc.ColType(tb, col)
            If qual IsNot Nothing AndAlso Sc.HasTable(qual) Then Return Sc.ColType(qual, col)
            For Each tb In Tables
                Dim d = Sc.ColType(tb, col)
                If d IsNot Nothing Then Return d
            Next
            Return Sc.ColType(Nothing, col)
        End Function
    End Class

    ' Category of a declared type: text, num, bit, date, time, bin or Nothing.
    Friend Function Cat(decl As String) As String
        If decl Is Nothing Then Return Nothing
        Dim d = decl.ToLowerInvariant()
        If d.Contains("char") OrElse d.Contains("text") OrElse d = "xml" OrElse d = "uniqueidentifier" OrElse d = "sysname" Then Return "text"
        If d.StartsWith("date") OrElse d.StartsWith("smalldatetime") Then Return "date"
        If d.StartsWith("time") Then Return "time"
        If d = "bit" OrElse d = "boolean" Then Return "bit"
        If d.Contains("int") OrElse d.StartsWith("dec") OrElse d.StartsWith("num") OrElse d.Contains("money") OrElse
           d.StartsWith("float") OrElse d.StartsWith("real") OrElse d.StartsWith("double") Then Return "num"
        If d.Contains("binary") OrElse d = "image" OrElse d = "blob" Then Return "bin"
        Return Nothing
    End Function

    ' Scale of a decimal type name ("decimal_10_2" -> 2), 4 for money, -1 for float.
    Friend Function ScaleOf(decl As String) As Integer
        Dim d = decl.ToLowerInvariant()
        If d.Contains("money") Then Return 4
        If Not (d.StartsWith("dec") OrElse d.StartsWith("num")) Then Return -1
        Dim p = d.Split("_"c)
        Return If(p.Length = 3, Integer.Parse(p(2), CultureInfo.InvariantCulture), 0)
    End Function

    ' Canonical type name from type tokens: nvarchar(50), nvarchar_max, decimal_10_2.
    Private Function TypeDecl(t As List(Of Tok), s As Integer, e As Integer) As String
        If s > e Then Throw New SqlError(102, "Incorrect syntax: type expected.")
        Dim n = t(s).Text.ToLowerInvariant()
        If s + 1 <= e AndAlso t(s + 1).IsOp("(") Then
            Dim a = SplitArgs(t, s + 2, Match(t, s + 1) - 1)
            Dim a0 = t(a(0).Item1).Text.ToLowerInvariant()
            If a0 = "max" Then Return n & "_max"
            If n.StartsWith("dec") OrElse n.StartsWith("num") Then Return n & "_" & a0 & "_" & If(a.Count > 1, t(a(1).Item1).Text, "0")
            Return n & "(" & a0 & ")"
        End If
        Return n
    End Function

    ' ---------------------------------------------------------------- operands and their types

    ' Start of the operand that ends at e.
    Private Function OperandStart(t As List(Of Tok), e As Integer) As Integer
        If t(e).IsOp(")") Then
            Dim m = MatchBack(t, e)
            Return If(m > 0 AndAlso IsFunc(t, m - 1), m - 1, m)
        End If
        Dim s = e
        While s >= 2 AndAlso t(s - 1).IsOp(".") AndAlso IsName(t(s - 2)) : s -= 2 : End While
        Return s
    End Function

    ' End of the operand that starts at s.
    Private Function OperandEnd(t As List(Of Tok), s As Integer) As Integer
        If t(s).IsOp("(") Then Return Match(t, s)
        If IsFunc(t, s) Then Return Match(t, s + 1)
        If t(s).IsOp("-") AndAlso s + 1 < t.Count Then Return OperandEnd(t, s + 1)
        Dim e = s
        While e + 2 < t.Count AndAlso t(e + 1).IsOp(".") AndAlso IsName(t(e + 2)) : e += 2 : End While
        Return e
    End Function

    Private Function IsChain(t As List(Of Tok), s As Integer, e As Integer) As Boolean
        If (e - s) Mod 2 <> 0 Then Return False
        For k = s To e
            If If((k - s) Mod 2 = 0, Not IsName(t(k)), Not t(k).IsOp(".")) Then Return False
        Next
        Return Not (t(e).Kind = TK.Word AndAlso Keywords.Contains(t(e).Text))
    End Function

    Private Function OperandCat(t As List(Of Tok), s As Integer, e As Integer, cx As Ctx) As String
        Return If(s < 0 OrElse e >= t.Count, Nothing, Cat(TypeOfExpr(t, s, e, cx, True)))
    End Function

    ' The type name of t(a..b): what a literal or a function gives; a column's declared type when cols.
    Private Function TypeOfExpr(t As List(Of Tok), a As Integer, b As Integer, cx As Ctx, cols As Boolean) As String
        If a > b Then Return Nothing
        If IsChain(t, a, b) Then Return If(cols, cx.Decl(If(b > a, t(b - 2).Text, Nothing), t(b).Text), Nothing)
        ' A plain string literal is typed nvarchar here, where SQL Server gives it varchar unless
        ' it has the N prefix; a number with a decimal point is typed float, where SQL Server
        ' gives it a decimal type.
        If a = b Then Return If(t(a).Kind = TK.Str, "nvarchar", If(t(a).Kind = TK.Num, If(t(a).Text.Contains("."c), "float", "int"), Nothing))
        If t(a).IsOp("(") AndAlso Match(t, a) = b Then Return TypeOfExpr(t, a + 1, b - 1, cx, cols)
        ' SQL Server takes the result type of a CASE from the highest-precedence type over all its
        ' branches, not from the first THEN alone.
        If t(a).Is_("CASE") Then   ' the type of the first THEN branch
            Dim d = 0
            For k = a + 1 To b
                If t(k).IsOp("(") OrElse t(k).Is_("CASE") Then d += 1
                If t(k).IsOp(")") OrElse t(k).Is_("END") Then d -= 1
                If d = 0 AndAlso t(k).Is_("THEN") Then
                    Dim e = k + 1
                    While e <= b AndAlso Not (d = 0 AndAlso t(e).Is_("WHEN", "ELSE", "END"))
                        If t(e).IsOp("(") OrElse t(e).Is_("CASE") Then d += 1
                        If t(e).IsOp(")") OrElse t(e).Is_("END") Then d -= 1
                        e += 1
                    End While
                    Return TypeOfExpr(t, k + 1, e - 1, cx, cols)
                End If
            Next
            Return Nothing
        End If
        For k = a To b
            If t(k).IsOp("||") Then Return "nvarchar"
        Next
        If Not (IsFunc(t, a) AndAlso Match(t, a + 1) = b) Then Return Nothing
        Dim args = SplitArgs(t, a + 2, b - 1)
        Select Case t(a).U
            Case "COUNT", "YEAR", "MONTH", "DAY", "DATEPART" : Return "int"
            ' SQL Server's DATEADD returns the type of its date argument, and datetime only for a
            ' string literal, not always datetime.
            Case "DATEADD" : Return "datetime"
            ' RIGHT gives nvarchar here for any argument, while SQL Server returns varchar for a
            ' non-Unicode argument.
            Case "RIGHT" : Return "nvarchar"
            Case "CAST" : Return TypeDecl(t, FindAs(t, a + 2, b - 1) + 1, b - 1)
            Case "CONVERT" : Return TypeDecl(t, args(0).Item1, args(0).Item2)
            Case "SUM", "ISNULL"
                Dim r = If(args.Count = 0, Nothing, TypeOfExpr(t, args(0).Item1, args(0).Item2, cx, True))
                ' SUM over a money column gives decimal_38_4 here, while SQL Server's SUM keeps
                ' the money type.
                If r IsNot Nothing AndAlso t(a).Is_("SUM") AndAlso ScaleOf(r) >= 0 Then r = "decimal_38_" & ScaleOf(r)
                Return r
        End Select
        Return Nothing
    End Function

    Private Function FindAs(t As List(Of Tok), s As Integer, e As Integer) As Integer
        Dim d = 0, r = -1
        For k = s To e
            If t(k).IsOp("(") Then d += 1
            If t(k).IsOp(")") Then d -= 1
            If d = 0 AndAlso t(k).Is_("AS") Then r = k
        Next
        If r < 0 Then Throw New SqlError(102, "Incorrect syntax: CAST without AS.")
        Return r
    End Function

    ' ---------------------------------------------------------------- passes

    ' A string literal compared with or put into a column is made what SQL Server would convert it to.
    Private Function Coerce(x As Tok, cat As String) As Tok
        If x.Kind <> TK.Str OrElse cat Is Nothing Then Return x
        Dim s = x.Text.Trim()
        Select Case cat
            Case "date"
                If s = "" Then Return New Tok(TK.Str, "1900-01-01 00:00:00.000")
                Dim d = Values.ParseDate(s)
                If d.HasValue Then Return New Tok(TK.Str, Values.Iso(d.Value))
            Case "time"
                Dim ts = Values.ParseTime(s)
                If ts IsNot Nothing Then Return New Tok(TK.Str, ts)
            Case "bit"
                If s = "1" OrElse s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return New Tok(TK.Num, "1")
                If s = "0" OrElse s.Equals("false", StringComparison.OrdinalIgnoreCase) OrElse s = "" Then Return New Tok(TK.Num, "0")
            Case "num"
                Dim v As Decimal
                ' An empty string becomes 0 for every numeric category here; SQL Server also gives
                ' 0 for integer, float and money targets, but raises a conversion error for
                ' decimal and numeric.
                If s = "" Then Return New Tok(TK.Num, "0")
                If Decimal.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then Return New Tok(TK.Num, v.ToString(CultureInfo.InvariantCulture))
        End Select
        ' A string that does not parse for a date, time, bit or number column stays text and is
        ' compared by SQLite as it is, where SQL Server raises a conversion error.
        Return x
    End Function

    Private Sub CoerceLiterals(t As List(Of Tok), cx As Ctx)
        For i = 1 To t.Count - 2
            Dim o = t(i)
            Dim le = If(t(i - 1).Is_("NOT") AndAlso i >= 2, i - 2, i - 1)   ' left operand ends here
            If o.Kind = TK.Op AndAlso Array.IndexOf(CmpOps, o.Text) >= 0 Then
                If t(i + 1).Kind = TK.Str Then
                    t(i + 1) = Coerce(t(i + 1), OperandCat(t, OperandStart(t, i - 1), i - 1, cx))
                ElseIf t(i - 1).Kind = TK.Str Then
                    t(i - 1) = Coerce(t(i - 1), OperandCat(t, i + 1, OperandEnd(t, i + 1), cx))
                End If
            ElseIf o.Is_("BETWEEN") Then
                Dim c = OperandCat(t, OperandStart(t, le), le, cx)
                t(i + 1) = Coerce(t(i + 1), c)
                If i + 3 < t.Count AndAlso t(i + 2).Is_("AND") Then t(i + 3) = Coerce(t(i + 3), c)
            ElseIf o.Is_("IN") AndAlso t(i + 1).IsOp("(") Then
                Dim c = OperandCat(t, OperandStart(t, le), le, cx)
                For k = i + 2 To Match(t, i + 1) - 1
                    t(k) = Coerce(t(k), c)
                Next
            End If
        Next
    End Sub

    ' INSERT INTO tbl [(cols)] VALUES (...), ... | SELECT ...: literals take the types of their columns.
    Private Sub CoerceInsert(t As List(Of Tok), cx As Ctx)
        If t.Count < 4 OrElse Not IsName(t(2)) Then Return
        Dim tbl = t(2).Text, i = 3
        Dim cols As List(Of String)
        If t(i).IsOp("(") Then
            Dim m = Match(t, i)
            cols = SplitArgs(t, i + 1, m - 1).Select(Function(r) t(r.Item2).Text).ToList()
            i = m + 1
        Else
            cols = cx.Sc.Columns(tbl)
        End If
        If cols Is Nothing OrElse i >= t.Count Then Return
        If t(i).Is_("VALUES") Then
            i += 1
            While i < t.Count AndAlso t(i).IsOp("(")
                Dim m = Match(t, i)
                CoerceItems(t, SplitArgs(t, i + 1, m - 1), tbl, cols, cx)
                i = m + 1
                If i < t.Count AndAlso t(i).IsOp(",") Then i += 1 Else Exit While
            End While
        ElseIf t(i).Is_("SELECT") Then
            Dim e = i + 1, d = 0
            While e < t.Count
                If t(e).IsOp("(") Then d += 1
                If t(e).IsOp(")") Then d -= 1
                If d = 0 AndAlso t(e).Is_("FROM", "WHERE", "UNION", "ORDER", "GROUP") Then Exit While
                e += 1
            End While
            CoerceItems(t, SplitArgs(t, i + 1, e - 1), tbl, cols, cx)
        End If
    End Sub

    Private Sub CoerceItems(t As List(Of Tok), items As List(Of (Integer, Integer)), tbl As String, cols As List(Of String), cx As Ctx)
        For k = 0 To Math.Min(items.Count, cols.Count) - 1
            Dim r = items(k)
            If r.Item1 = r.Item2 Then t(r.Item1) = Coerce(t(r.Item1), Cat(cx.Sc.ColType(tbl, cols(k))))
        Next
    End Sub

    ' SQL Server's + joins strings: it becomes || where an operand is text and the other not a number.
    Private Sub Concat(t As List(Of Tok), cx As Ctx)
        For i = 1 To t.Count - 2
            If Not t(i).IsOp("+") Then Continue For
            Dim p = t(i - 1)
            If Not (p.Kind = TK.Str OrElse p.Kind = TK.Num OrElse p.Kind = TK.Var OrElse p.Kind = TK.Name OrElse p.IsOp(")") OrElse
                    (p.Kind = TK.Word AndAlso Not Keywords.Contains(p.Text))) Then Continue For
            Dim lc = OperandCat(t, OperandStart(t, i - 1), i - 1, cx)
            Dim rc = OperandCat(t, i + 1, OperandEnd(t, i + 1), cx)
            If (lc = "text" AndAlso rc <> "num") OrElse (rc = "text" AndAlso lc <> "num") Then t(i) = New Tok(TK.Op, "||")
        Next
    End Sub

    ' SELECT [DISTINCT] TOP (n) ... -> SELECT ... LIMIT (n), at the end of that SELECT.
    Private Sub TopToLimit(t As List(Of Tok))
        For i = 0 To t.Count - 1
            If i >= t.Count OrElse Not t(i).Is_("SELECT") Then Continue For
            Dim j = i + 1
            If j < t.Count AndAlso t(j).Is_("DISTINCT", "ALL") Then j += 1
            ' Only a TOP that follows SELECT is rewritten: TOP in INSERT, UPDATE or DELETE, and
            ' the PERCENT and WITH TIES options, are not translated, though SQL Server supports
            ' all of them.
            If j + 1 >= t.Count OrElse Not t(j).Is_("TOP") Then Continue For
            Dim k = If(t(j + 1).IsOp("("), Match(t, j + 1) + 1, j + 2)
            Dim expr = t.GetRange(j + 1, k - j - 1)
            t.RemoveRange(j, k - j)
            Dim d = 0, p = j
            While p < t.Count
                If t(p).IsOp("(") Then d += 1
                If t(p).IsOp(")") Then d -= 1
                If d < 0 OrElse (d = 0 AndAlso t(p).Is_("UNION", "EXCEPT", "INTERSECT")) Then Exit While
                p += 1
            End While
            t.Insert(p, W("LIMIT"))
            t.InsertRange(p + 1, expr)
        Next
    End Sub

    ' A JOIN B JOIN C ON x ON y (SQL Server nests it) -> A JOIN (B JOIN C ON x) ON y.
    Private Sub NestJoins(t As List(Of Tok))
        Dim ins As New List(Of (Integer, String))
        Dim open As New Dictionary(Of Integer, List(Of Integer))
        Dim d = 0
        For i = 0 To t.Count - 1
            Dim x = t(i)
            If x.IsOp("(") Then
                d += 1
            ElseIf x.IsOp(")") Then
                open.Remove(d) : d -= 1
            ElseIf x.Is_("SELECT") Then
                open.Remove(d)
            ElseIf x.Is_("JOIN") AndAlso Not t(i - 1).Is_("CROSS") Then
                If Not open.ContainsKey(d) Then open(d) = New List(Of Integer)
                open(d).Add(i + 1)
            ElseIf x.Is_("ON") AndAlso open.ContainsKey(d) AndAlso open(d).Count > 0 Then
                Dim s = open(d)(open(d).Count - 1)
                open(d).RemoveAt(open(d).Count - 1)
                Dim dd = 0, nested = False
                For k = s To i - 1
                    If t(k).IsOp("(") Then dd += 1
                    If t(k).IsOp(")") Then dd -= 1
                    If dd = 0 AndAlso t(k).Is_("JOIN") Then nested = True
                Next
                If nested Then ins.Add((s, "(")) : ins.Add((i, ")"))
            End If
        Next
        For Each p In ins.OrderByDescending(Function(z) z.Item1)
            t.Insert(p.Item1, New Tok(TK.Op, p.Item2))
        Next
    End Sub

    ' Result types and names of the select list (for expressions SQLite has no declared type for).
    Private Sub Hints(t As List(Of Tok), cx As Ctx, st As Stmt)
        Dim s = 1
        If s < t.Count AndAlso t(s).Is_("DISTINCT", "ALL") Then s += 1
        Dim e = s, d = 0
        While e < t.Count
            If t(e).IsOp("(") Then d += 1
            If t(e).IsOp(")") Then d -= 1
            If d = 0 AndAlso t(e).Is_("FROM", "INTO", "WHERE", "UNION", "ORDER", "GROUP", "LIMIT", "EXCEPT", "INTERSECT") Then Exit While
            e += 1
        End While
        Dim hints As New List(Of String), names As New List(Of String)
        For Each r In SplitArgs(t, s, e - 1)
            Dim a = r.Item1, b = r.Item2
            If a > b OrElse t(b).IsOp("*") Then Return
            Dim named = False
            If b - a >= 2 AndAlso t(b - 1).Is_("AS") Then
                b -= 2 : named = True
            ElseIf b > a AndAlso IsName(t(b)) AndAlso Not (t(b).Kind = TK.Word AndAlso Keywords.Contains(t(b).Text)) AndAlso
                   (t(b - 1).IsOp(")") OrElse t(b - 1).Kind <> TK.Op) Then
                b -= 1 : named = True
            End If
            hints.Add(TypeOfExpr(t, a, b, cx, False))
            names.Add(If(named OrElse IsChain(t, a, b), Nothing, ""))
        Next
        st.Hints = hints
        st.Names = names
    End Sub

    ' ---------------------------------------------------------------- functions

    ' Copies t(s..e) rewriting SQL Server functions and variables for SQLite.
    Private Function Rw(t As List(Of Tok), s As Integer, e As Integer) As List(Of Tok)
        Dim o As New List(Of Tok)
        Dim i = s
        While i <= e
            Dim x = t(i)
            If x.Kind = TK.Var Then
                o.Add(New Tok(TK.Var, x.Text.ToLowerInvariant()))
            ElseIf i < e AndAlso IsFunc(t, i) Then
                Dim m = Match(t, i + 1)
                Dim f = Fn(x.U, t, i, m)
                If f IsNot Nothing Then
                    o.AddRange(f)
                    i = m
                Else
                    o.Add(x)
                End If
            Else
                o.Add(x)
            End If
            i += 1
        End While
        Return o
    End Function

    Private Function L(ParamArray x As Tok()) As List(Of Tok)
        Return New List(Of Tok)(x)
    End Function

    Private Function Callf(name As String, ParamArray args As List(Of Tok)()) As List(Of Tok)
        Dim o = L(RawT(name), New Tok(TK.Op, "("))
        For k = 0 To args.Length - 1
            If k > 0 Then o.Add(New Tok(TK.Op, ","))
            o.AddRange(args(k))
        Next
        o.Add(New Tok(TK.Op, ")"))
        Return o
    End Function

    Private Function Fn(name As String, t As List(Of Tok), i As Integer, m As Integer) As List(Of Tok)
        Dim args = SplitArgs(t, i + 2, m - 1)
        Dim A = Function(k As Integer) As List(Of Tok)
                    If k >= args.Count Then Throw New SqlError(174, "The " & name.ToLowerInvariant() & " function requires more arguments.")
                    Return Rw(t, args(k).Item1, args(k).Item2)
                End Function
        Select Case name
            Case "CONVERT"
                Return CastTo(TypeDecl(t, args(0).Item1, args(0).Item2), A(1), If(args.Count > 2, A(2), Nothing))
            Case "CAST"
                Dim k = FindAs(t, i + 2, m - 1)
                Return CastTo(TypeDecl(t, k + 1, m - 1), Rw(t, i + 2, k - 1), Nothing)
            Case "DATEADD", "DATEPART"
                Dim parts As New List(Of List(Of Tok)) From {L(New Tok(TK.Str, t(args(0).Item1).Text.ToLowerInvariant()))}
                For k = 1 To args.Count - 1 : parts.Add(A(k)) : Next
                Return Callf("ms_" & name.ToLowerInvariant(), parts.ToArray())
            Case "YEAR", "MONTH", "DAY"
                Return Callf("ms_datepart", L(New Tok(TK.Str, name.ToLowerInvariant())), A(0))
            Case "RIGHT" : Return Callf("ms_right", A(0), A(1))
            Case "ISNULL" : Return Callf("ifnull", A(0), A(1))
        End Select
        ' Only the functions named above are rewritten; any other function call is copied
        ' unchanged under its T-SQL name.
        Return Nothing
    End Function

    Private Function CastTo(decl As String, expr As List(Of Tok), style As List(Of Tok)) As List(Of Tok)
        Dim d = decl.ToLowerInvariant()
        Select Case Cat(d)
            ' A CONVERT style reaches only text targets; for date and number targets it is
            ' dropped, though SQL Server uses the style when it parses a date string.
            Case "text" : Return Callf("ms_text", expr, If(style, L(RawT("NULL"))), L(RawT(d.Substring(d.IndexOf("("c) + 1).TrimEnd(")"c))))
            Case "time" : Return Callf("ms_time", expr)
            Case "num"
                If d.Contains("int") Then Return Callf("ms_int", expr)
                Return Callf("round", Callf("ms_num", expr), L(RawT(ScaleOf(d).ToString(CultureInfo.InvariantCulture))))
        End Select
        ' Date, bit and binary targets are only wrapped in parentheses, with no conversion and no
        ' range check, where SQL Server converts the value or raises an error.
        Return Callf("", expr)
    End Function

    ' ---------------------------------------------------------------- schema statements

    ' CREATE TABLE name (column, ...), the schema files' only DDL.
    Private Function CreateDdl(t As List(Of Tok)) As Stmt
        ' Only CREATE TABLE is taken; every other CREATE form, such as an index, view or
        ' procedure, raises error 102 here, though SQL Server accepts them.
        If t.Count < 4 OrElse Not t(1).Is_("TABLE") OrElse Not t(3).IsOp("(") Then Throw New SqlError(102, "The stand-in takes only CREATE TABLE.")
        Dim defs = SplitArgs(t, 4, Match(t, 3) - 1).Select(Function(r) ColumnDef(t, r.Item1, r.Item2))
        Return New Stmt With {.IsDdl = True, .Sql = "CREATE TABLE " & Q(t(2).Text) & " (" & String.Join(", ", defs) & ")"}
    End Function

    ' name type [(n)] [NOT NULL] [DEFAULT x]; text columns compare case-insensitively.
    Private Function ColumnDef(t As List(Of Tok), s As Integer, e As Integer) As String
        If s + 1 > e Then Throw New SqlError(173, "The definition for column '" & t(s).Text & "' must include a data type.")
        Dim tEnd = If(s + 2 <= e AndAlso t(s + 2).IsOp("("), Match(t, s + 2), s + 1)
        Dim decl = TypeDecl(t, s + 1, tEnd)
        Dim sb As New StringBuilder(Q(t(s).Text) & " " & decl)
        ' Of the column options only NOT NULL and DEFAULT are kept; IDENTITY, PRIMARY KEY, UNIQUE,
        ' CHECK and other constraints are dropped without an error, so none of them is enforced as
        ' SQL Server would.
        For k = tEnd + 1 To e - 1
            If t(k).Is_("NOT") AndAlso t(k + 1).Is_("NULL") Then sb.Append(" NOT NULL")
            If t(k).Is_("DEFAULT") Then sb.Append(" DEFAULT (" & t(k + 1).Text & ")")
        Next
        ' SQLite's NOCASE folds only ASCII letters, unlike SQL Server's case-insensitive
        ' collations, and SQLite counts trailing spaces in a comparison, which SQL Server ignores
        ' for =.
        If Cat(decl) = "text" Then sb.Append(" COLLATE NOCASE")
        Return sb.ToString()
    End Function
End Module
