' Stand-in for SQL Server (not a product; used by the tests and the start command):
' one SQLite file per catalog (NORSALIX, and picture catalogs whose names are data), made from the
' project's T-SQL schema files; runs translated statements and gives results SQL Server column types.
Option Strict On
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Friend Enum SqlKind
    NVarChar
    Int
    BigInt
    Bit
    Float
    Dec
    DateTime
    Binary
End Enum

Friend Class Column
    Public Name As String
    Public Kind As SqlKind
    Public Scale As Byte       ' of a decimal (sent with precision 38, so no stored value overflows it)
    Public Max As Boolean      ' nvarchar(max) sent as PLP
End Class

Friend Class Result
    Public Columns As List(Of Column)  ' Nothing when the statement returns no rows
    Public Rows As New List(Of Object())
    Public Count As Long
End Class

Friend Class Catalog
    Implements ISchema
    Private Shared ReadOnly All As New Dictionary(Of String, Catalog)(StringComparer.OrdinalIgnoreCase)
    Public Shared DataDir, SchemaDir As String

    Public ReadOnly Db As SqliteConnection   ' a session locks it for a whole batch

    ' Replaced whole by Refresh, so sessions translating meanwhile see the old or the new, never half.
    Private Tables As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Private ByCol As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ' The catalog of that name, made from its schema file on first use.
    Public Shared Function Open(name As String) As Catalog
        SyncLock All
            Dim c As Catalog = Nothing
            ' A name not seen before is built here from its own schema file or the picture-catalog
            ' template, so connecting creates the database. SQL Server instead refuses a database
            ' that was never created, with error 4060.
            If Not All.TryGetValue(name, c) Then
                c = New Catalog(name)
                All(name) = c
            End If
            Return c
        End SyncLock
    End Function

    Private Sub New(name As String)
        Dim bad = Path.GetInvalidFileNameChars()
        Dim safe = New String(name.Select(Function(ch) If(bad.Contains(ch) OrElse ch = "."c, "_"c, ch)).ToArray()).ToLowerInvariant()
        Dim file = Path.Combine(DataDir, safe & ".db")
        Dim isNew = Not IO.File.Exists(file)
        Dim schema = If(isNew, SchemaFile(name), Nothing)
        Db = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .Pooling = False}.ToString())
        Db.Open()
        AddFunctions(Db)
        Try
            If isNew Then
                For Each toks In TSql.Split(IO.File.ReadAllText(schema))
                    Dim st = TSql.Translate(toks, Me)
                    If st.Kind = StmtKind.Query Then Run(st, Nothing)
                Next
            End If
            Refresh()
        Catch ex As Exception
            Db.Close()
            If isNew Then IO.File.Delete(file)
            Throw New SqlError(4060, "Cannot open database """ & name & """: " & ex.Message)
        End Try
    End Sub

    ' NORSALIX.sql for NORSALIX, a file named after the catalog if there is one, else the picture-catalog template.
    Private Shared Function SchemaFile(name As String) As String
        Dim files = Directory.GetFiles(SchemaDir, "*.sql").OrderBy(Function(f) f, StringComparer.Ordinal).ToList()
        Dim named = Function(f As String, n As String) Path.GetFileNameWithoutExtension(f).Equals(n, StringComparison.OrdinalIgnoreCase)
        Dim own = files.FirstOrDefault(Function(f) named(f, name))
        If own IsNot Nothing Then Return own
        Dim tpl = files.FirstOrDefault(Function(f) Not named(f, "NORSALIX"))
        If tpl Is Nothing OrElse name.Equals("NORSALIX", StringComparison.OrdinalIgnoreCase) Then

            Throw New SqlError(4060, "Cannot open database """ & name & """: no schema file for it in " & SchemaDir)
        End If
        Return tpl
    End Function

    Private Sub Refresh()
        Dim tbls As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Dim names As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using cmd = Db.CreateCommand()
            cmd.CommandText = "SELECT m.name, p.name, p.type FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name <> 'sqlite_sequence' ORDER BY m.name, p.cid"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim tb = r.GetString(0), col = r.GetString(1), decl = r.GetString(2)
                    If Not tbls.ContainsKey(tb) Then tbls(tb) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    tbls(tb)(col) = decl
                    Dim prev As String = Nothing
                    If Not names.TryGetValue(col, prev) Then
                        names(col) = decl
                    ElseIf TSql.Cat(prev) <> TSql.Cat(decl) Then
                        names(col) = Nothing   ' the name has different types in different tables
                    End If
                End While
            End Using
        End Using
        Tables = tbls
        ByCol = names
    End Sub

    Public Function ColType(table As String, col As String) As String Implements ISchema.ColType
        Dim d As String = Nothing, cols As Dictionary(Of String, String) = Nothing
        If table Is Nothing Then ByCol.TryGetValue(col, d) Else If Tables.TryGetValue(table, cols) Then cols.TryGetValue(col, d)
        Return d
    End Function

    Public Function Columns(table As String) As List(Of String) Implements ISchema.Columns
        Dim cols As Dictionary(Of String, String) = Nothing
        Return If(Tables.TryGetValue(table, cols), cols.Keys.ToList(), Nothing)

    End Function

    Public Function HasTable(name As String) As Boolean Implements ISchema.HasTable
        Return Tables.ContainsKey(name)
    End Function

    ' Runs one translated statement; rows are read whole so their types can be chosen.
    Public Function Run(st As Stmt, params As Dictionary(Of String, Object)) As Result
        Dim res As New Result
        SyncLock Db
            Using cmd = Db.CreateCommand()
                cmd.CommandText = st.Sql
                For Each p In st.Params
                    Dim v As Object = Nothing
                    If params Is Nothing OrElse Not params.TryGetValue(p, v) Then Throw New SqlError(137, "Must declare the scalar variable """ & p & """.")
                    cmd.Parameters.AddWithValue(p, ToDb(v))
                Next
                If st.IsDdl Then
                    cmd.ExecuteNonQuery()
                    Refresh()
                    Return res
                End If
                Using r = cmd.ExecuteReader()
                    If r.FieldCount = 0 Then
                        res.Count = Math.Max(r.RecordsAffected, 0)
                        Return res
                    End If
                    Dim decl(r.FieldCount - 1) As String
                    For i = 0 To decl.Length - 1
                        Try
                            decl(i) = r.GetDataTypeName(i)
                        Catch
                            decl(i) = "BLOB"
                        End Try
                    Next
                    While r.Read()
                        Dim row(r.FieldCount - 1) As Object
                        For i = 0 To row.Length - 1
                            row(i) = If(r.IsDBNull(i), Nothing, r.GetValue(i))
                        Next
                        res.Rows.Add(row)
                    End While
                    res.Columns = New List(Of Column)
                    For i = 0 To decl.Length - 1
                        Dim c As New Column With {.Name = r.GetName(i)}
                        If st.Names IsNot Nothing AndAlso i < st.Names.Count AndAlso st.Names(i) IsNot Nothing Then c.Name = st.Names(i)
                        Dim hint = If(st.Hints IsNot Nothing AndAlso i < st.Hints.Count, st.Hints(i), Nothing)
                        If Not MapDecl(If(hint, decl(i)), c) Then FromValues(c, res.Rows, i)
                        Dim col = i
                        If c.Kind = SqlKind.Int AndAlso res.Rows.Any(Function(w) TypeOf w(col) Is Long AndAlso (CLng(w(col)) > Integer.MaxValue OrElse CLng(w(col)) < Integer.MinValue)) Then c.Kind = SqlKind.BigInt
                        If c.Kind = SqlKind.NVarChar AndAlso res.Rows.Any(Function(w) w(col) IsNot Nothing AndAlso Txt(w(col)).Length > 4000) Then c.Max = True
                        res.Columns.Add(c)
                    Next
                    res.Count = res.Rows.Count
                End Using
            End Using
        End SyncLock
        Return res
    End Function

    ' Declared type -> SQL Server type; False when SQLite only knows the storage class of the values.
    Private Shared Function MapDecl(decl As String, c As Column) As Boolean
        If decl Is Nothing OrElse Array.IndexOf({"INTEGER", "REAL", "TEXT", "BLOB"}, decl) >= 0 Then Return False
        Dim d = decl.ToLowerInvariant()
        Select Case TSql.Cat(d)
            Case "text", "time"
                c.Kind = SqlKind.NVarChar
                c.Max = d.EndsWith("_max") OrElse d.Contains("text")
            Case "date" : c.Kind = SqlKind.DateTime
            Case "bit" : c.Kind = SqlKind.Bit
            Case "bin" : c.Kind = SqlKind.Binary
            Case "num"
                If d.Contains("bigint") Then
                    c.Kind = SqlKind.BigInt
                ElseIf d.Contains("int") Then
                    c.Kind = SqlKind.Int
                ElseIf TSql.ScaleOf(d) < 0 Then
                    c.Kind = SqlKind.Float
                Else
                    c.Kind = SqlKind.Dec
                    c.Scale = CByte(TSql.ScaleOf(d))

                End If
            Case Else : Return False
        End Select
        Return True
    End Function

    Private Shared Sub FromValues(c As Column, rows As List(Of Object()), i As Integer)
        Dim vals = rows.Select(Function(w) w(i)).Where(Function(v) v IsNot Nothing).ToList()
        c.Kind = If(vals.Any(Function(v) TypeOf v Is Byte()), SqlKind.Binary,
                 If(vals.Any(Function(v) TypeOf v Is String), SqlKind.NVarChar,
                 If(vals.Any(Function(v) TypeOf v Is Double), SqlKind.Float,
                 If(vals.Count > 0, SqlKind.Int, SqlKind.NVarChar))))
    End Sub

    ' ---------------------------------------------------------------- SQL Server functions for SQLite

    Private Shared Sub AddFunctions(db As SqliteConnection)
        db.CreateFunction(Of Object, Object, Object)("like", AddressOf LikeFn, True)
        db.CreateFunction(Of Object, Object, Object, Object)("ms_text", AddressOf MsText, True)
        db.CreateFunction(Of Object, Object)("ms_int", Function(v) Conv(v, AddressOf ToInt, "int"), True)
        db.CreateFunction(Of Object, Object)("ms_num", Function(v) Conv(v, AddressOf ToNum, "float"), True)
        db.CreateFunction(Of Object, Object)("ms_time", AddressOf MsTime, True)
        db.CreateFunction(Of Object, Object, Object, Object)("ms_dateadd", AddressOf MsDateAdd, True)
        db.CreateFunction(Of Object, Object, Object)("ms_datepart", AddressOf MsDatePart, True)
        db.CreateFunction(Of Object, Object, Object)("ms_right", AddressOf MsRight, True)
    End Sub

    Private Shared ReadOnly LikeCache As New Concurrent.ConcurrentDictionary(Of String, Regex)

    ' SQL Server LIKE: case-insensitive, % _ [abc] [^abc] [a-z].
    Private Shared Function LikeFn(p As Object, v As Object) As Object
        If IsNull(p) OrElse IsNull(v) Then Return Nothing
        Dim pat = Txt(p)
        If LikeCache.Count > 5000 Then LikeCache.Clear()
        ' Every pattern matches case-insensitively here. SQL Server's LIKE follows the collation,
        ' so under a case-sensitive collation 'A' does not match 'a'.
        Dim rx = LikeCache.GetOrAdd(pat, Function(k) New Regex(LikeRx(pat), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant))
        Return If(rx.IsMatch(Txt(v)), 1L, 0L)
    End Function

    Private Shared Function LikeRx(p As String) As String
        Dim sb As New StringBuilder("^")
        Dim i = 0
        While i < p.Length
            Dim c = p(i)
            If c = "%"c Then
                sb.Append(".*")
            ElseIf c = "_"c Then
                sb.Append("."c)
            ElseIf c = "["c AndAlso p.IndexOf("]"c, i + 1) > i + 1 Then
                Dim j = p.IndexOf("]"c, i + 1)
                Dim body = p.Substring(i + 1, j - i - 1)
                Dim neg = body.StartsWith("^"c)
                If neg Then body = body.Substring(1)
                sb.Append("[" & If(neg, "^", "") & body.Replace("\", "\\").Replace("[", "\[") & "]")
                i = j
            Else
                sb.Append(Regex.Escape(c.ToString()))
            End If
            i += 1
        End While
        Return sb.Append("$").ToString()
    End Function

    ' CONVERT to a character type: dates by style (111, 120, 24), cut to the length.
    Private Shared Function MsText(v As Object, style As Object, n As Object) As Object
        If IsNull(v) Then Return Nothing
        Dim d = If(IsNull(style) OrElse Not TypeOf v Is String, Nothing, ParseDate(v))
        Dim s = If(d.HasValue, FormatStyle(d.Value, CInt(ToInt(style))), Txt(v))
        If Not IsNull(n) Then
            Dim k = CInt(ToInt(n))
            If k > 0 AndAlso s.Length > k Then s = s.Substring(0, k)
        End If
        Return s
    End Function

    Private Shared ReadOnly Styles As New Dictionary(Of Integer, String) From {
        {111, "yyyy/MM/dd"}, {120, "yyyy-MM-dd HH:mm:ss"}, {24, "HH:mm:ss"}}

    Private Shared Function FormatStyle(d As DateTime, style As Integer) As String
        Dim f As String = Nothing
        ' A style not in Styles, such as 112, gives yyyy-MM-dd HH:mm:ss.fff here. SQL Server
        ' formats each style its own way, and 112 gives yyyymmdd.
        Return d.ToString(If(Styles.TryGetValue(style, f), f, "yyyy-MM-dd HH:mm:ss.fff"), CultureInfo.InvariantCulture)
    End Function

    Private Shared Function MsTime(v As Object) As Object
        If IsNull(v) Then Return Nothing
        Dim d = ParseDate(v)
        If d.HasValue Then Return TimeText(d.Value.TimeOfDay)
        Dim t = ParseTime(Txt(v))
        If t Is Nothing Then Throw New InvalidOperationException("Conversion failed when converting date and/or time from character string.")
        Return t
    End Function

    ' The date parts the program names: DATEADD(DAY, …), DATEPART(HOUR, …), YEAR/MONTH/DAY.
    Private Shared Function MsDateAdd(p As Object, n As Object, v As Object) As Object
        Dim d = ParseDate(v)
        If Not d.HasValue OrElse IsNull(n) Then Return Nothing
        ' Only the day part is accepted. SQL Server's DATEADD also takes year, month, hour,
        ' minute, second and the other dateparts, and these raise this error here.
        If Txt(p) <> "day" Then Throw New InvalidOperationException("'" & Txt(p) & "' is not a recognized dateadd option.")
        Return Iso(d.Value.AddDays(CInt(ToInt(n))))
    End Function

    Private Shared Function MsDatePart(p As Object, v As Object) As Object
        Dim d = ParseDate(v)
        If Not d.HasValue Then Return Nothing
        ' Only year, month, day and hour are known here. SQL Server's DATEPART also answers
        ' minute, second, weekday, quarter and more, and these throw below.
        Select Case Txt(p)
            Case "year" : Return CLng(d.Value.Year)
            Case "month" : Return CLng(d.Value.Month)
            Case "day" : Return CLng(d.Value.Day)
            Case "hour" : Return CLng(d.Value.Hour)
        End Select
        Throw New InvalidOperationException("'" & Txt(p) & "' is not a recognized datepart option.")
    End Function

    Private Shared Function MsRight(v As Object, n As Object) As Object
        If IsNull(v) OrElse IsNull(n) Then Return Nothing
        Dim s = Txt(v), k = CInt(ToInt(n))
        ' A negative length gives an empty string here, where SQL Server's RIGHT raises an invalid
        ' length error. RIGHT('abc', 5) gives 'abc' in both.
        Return If(k <= 0, "", If(k >= s.Length, s, s.Substring(s.Length - k)))
    End Function
End Class

' Value conversions shared by the SQL functions and the TDS writer.
Friend Module Values
    Private ReadOnly Ymd As New Regex("^\s*(\d{4})[-/.](\d{1,2})[-/.](\d{1,2})(?:[ T]+(.*?))?\s*$")
    Private ReadOnly Mdy As New Regex("^\s*(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(.*?))?\s*$")
    Private ReadOnly Ymd8 As New Regex("^\s*(\d{4})(\d{2})(\d{2})\s*$")
    Private ReadOnly Hms As New Regex("^(?:(AM|PM|上午|下午)\s*)?(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.:](\d{1,7}))?)?\s*(AM|PM|上午|下午)?$", RegexOptions.IgnoreCase)

    Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Function Txt(v As Object) As String
        If IsNull(v) Then Return Nothing
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        If TypeOf v Is DateTime Then Return Iso(CDate(v))
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    Function Iso(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    ' yyyy-MM-dd, yyyy/M/d, M/d/yyyy, yyyyMMdd, with an optional time (AM/PM, 上午/下午).
    Function ParseDate(v As Object) As DateTime?
        If IsNull(v) Then Return Nothing
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v))  ' SQL Server: days since 1900
        If Not TypeOf v Is String Then Return Nothing
        Dim s = CStr(v), y, mo, d As Integer, rest As String = ""
        Dim m = Ymd.Match(s)
        If m.Success Then
            y = Integer.Parse(m.Groups(1).Value) : mo = Integer.Parse(m.Groups(2).Value) : d = Integer.Parse(m.Groups(3).Value) : rest = m.Groups(4).Value
        Else
            ' M/d/yyyy is always read month first, so 3/4/2024 is March 4. In SQL Server the
            ' session's language or DATEFORMAT decides that order.
            m = Mdy.Match(s)
            If m.Success Then
                mo = Integer.Parse(m.Groups(1).Value) : d = Integer.Parse(m.Groups(2).Value) : y = Integer.Parse(m.Groups(3).Value) : rest = m.Groups(4).Value
            Else
                m = Ymd8.Match(s)
                If Not m.Success Then Return Nothing
                y = Integer.Parse(m.Groups(1).Value) : mo = Integer.Parse(m.Groups(2).Value) : d = Integer.Parse(m.Groups(3).Value)
            End If
        End If
        If y < 1 OrElse mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > DateTime.DaysInMonth(y, mo) Then Return Nothing
        Dim result = New DateTime(y, mo, d)
        If rest = "" Then Return result
        Dim t = TimeOf(rest)
        If Not t.HasValue Then Return Nothing
        Return result + t.Value
    End Function

    Private Function TimeOf(s As String) As TimeSpan?
        Dim m = Hms.Match(s.Trim())
        If Not m.Success Then Return Nothing
        Dim h = Integer.Parse(m.Groups(2).Value), mi = Integer.Parse(m.Groups(3).Value)
        Dim sec = If(m.Groups(4).Success, Integer.Parse(m.Groups(4).Value), 0)
        Dim ms = If(m.Groups(5).Success, Integer.Parse(m.Groups(5).Value.PadRight(3, "0"c).Substring(0, 3)), 0)
        Dim ap = (m.Groups(1).Value & m.Groups(6).Value).ToUpperInvariant()
        If (ap = "PM" OrElse ap = "下午") AndAlso h < 12 Then h += 12
        If (ap = "AM" OrElse ap = "上午") AndAlso h = 12 Then h = 0
        If h > 23 OrElse mi > 59 OrElse sec > 59 Then Return Nothing
        Return New TimeSpan(0, h, mi, sec, ms)
    End Function

    ' A time of day as TimeText, or Nothing.
    Function ParseTime(s As String) As String
        Dim t = TimeOf(s)
        Return If(t.HasValue, TimeText(t.Value), Nothing)
    End Function

    ' "HH:mm:ss", with ".fff" only when there are milliseconds, so times compare as text.
    Function TimeText(t As TimeSpan) As String
        Return New DateTime(t.Ticks).ToString(If(t.Milliseconds = 0, "HH:mm:ss", "HH:mm:ss.fff"), CultureInfo.InvariantCulture)
    End Function

    ' A conversion for CAST/CONVERT: NULL stays NULL, a failure is SQL Server's conversion error.
    Function Conv(v As Object, f As Func(Of Object, Object), type As String) As Object
        If IsNull(v) Then Return Nothing
        Dim r = f(v)
        If r Is Nothing Then Throw New InvalidOperationException("Conversion failed when converting the value '" & Txt(v) & "' to data type " & type & ".")
        Return r
    End Function

    Function ToInt(v As Object) As Object
        If TypeOf v Is Long Then Return v
        If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        Dim s = Txt(v)
        If s Is Nothing Then Return Nothing
        s = s.Trim()
        Dim l As Long, d As Decimal
        If s = "" Then Return 0L
        If Long.TryParse(s, NumberStyles.Integer, CultureInfo.InvariantCulture, l) Then Return l
        ' A decimal string is cut to its integer part here, so '2.7' gives 2. SQL Server's
        ' CAST('2.7' AS int) fails with a conversion error instead.
        If Decimal.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return CLng(Decimal.Truncate(d))
        Return Nothing
    End Function

    Function ToNum(v As Object) As Object
        If TypeOf v Is Long Then Return CDbl(CLng(v))
        If TypeOf v Is Double Then Return v
        If TypeOf v Is Boolean Then Return If(CBool(v), 1.0, 0.0)
        Dim s = Txt(v)
        If s Is Nothing Then Return Nothing
        s = s.Trim()
        Dim d As Double
        If s = "" Then Return 0.0
        If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
        Return Nothing
    End Function

    Function ToBool(v As Object) As Boolean?
        If TypeOf v Is Boolean Then Return CBool(v)
        If TypeOf v Is Long Then Return CLng(v) <> 0
        If TypeOf v Is Double Then Return CDbl(v) <> 0
        Dim s = If(Txt(v), "").Trim()
        If s = "1" OrElse s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return True
        If s = "0" OrElse s = "" OrElse s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return False
        Return Nothing
    End Function

    ' A decimal rounded to the scale and multiplied by 10^scale (the TDS integer), or Nothing.
    Function ToDec(v As Object, scale As Integer) As Decimal?
        Dim d As Decimal
        Try
            If TypeOf v Is String Then
                If Not Decimal.TryParse(CStr(v).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return Nothing
            Else
                Dim n = ToNum(v)
                If n Is Nothing Then Return Nothing
                d = CDec(CDbl(n))
            End If
            d = Decimal.Round(d, scale, MidpointRounding.AwayFromZero)
            For k = 1 To scale : d *= 10D : Next
            Return d
        Catch ex As OverflowException
            Return Nothing
        End Try
    End Function

    ' A parameter value as SQLite stores it: bits as 0/1.
    Function ToDb(v As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        Return v
    End Function
End Module
