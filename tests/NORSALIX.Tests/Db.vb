Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>Direct access to the SQL Server stand-in that test.sh started, for test data and checks.</summary>
Public NotInheritable Class Db
    Public Shared ReadOnly Server As String = If(Environment.GetEnvironmentVariable("NORSALIX_SQL"), "127.0.0.1,1")

    Private Shared Function Connect(catalog As String) As SqlConnection
        ' Every call opens its own connection with the fixed test/test login; callers dispose it
        ' through Using, so no connection is shared between calls.
        Dim c As New SqlConnection("Data Source=" & Server & ";Initial Catalog=" & catalog & ";User ID=test;Password=test")
        c.Open()
        Return c
    End Function

    Private Shared Function Command(c As SqlConnection, sql As String, values() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, c)
        For i = 0 To values.Length - 1
            ' Parameters are named by position, so the first value binds to @p0 and the third to
            ' @p2; a Nothing value is sent as DBNull so SQL sees NULL.
            cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
        Next
        Return cmd
    End Function

    ''' <summary>Runs a statement; values bind to @p0, @p1, …</summary>
    Public Shared Function Exec(sql As String, ParamArray values() As Object) As Integer
        Return ExecIn("NORSALIX", sql, values)
    End Function

    Public Shared Function ExecIn(catalog As String, sql As String, ParamArray values() As Object) As Integer
        Using c = Connect(catalog)
            Return Command(c, sql, values).ExecuteNonQuery()
        End Using
    End Function

    Public Shared Function Query(sql As String, ParamArray values() As Object) As DataTable
        Return QueryIn("NORSALIX", sql, values)
    End Function

    Public Shared Function QueryIn(catalog As String, sql As String, ParamArray values() As Object) As DataTable
        Using c = Connect(catalog)
            Dim t As New DataTable()
            ' DataTable.Load reads the whole result before the Using block disposes the
            ' connection, so the returned table stays usable afterwards.
            t.Load(Command(c, sql, values).ExecuteReader())
            Return t
        End Using
    End Function

    Public Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using c = Connect("NORSALIX")
            ' Scalar has no catalog argument and always runs against NORSALIX.
            Return Command(c, sql, values).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Empties every table of a catalog's schema file and puts its seed rows back.</summary>
    Public Shared Sub Reset(Optional catalog As String = "NORSALIX", Optional schemaFile As String = "NORSALIX.sql")
        ' The schema is located five folders above the test binaries, under src/Database, so
        ' changing how deep the test output folder sits breaks this path.
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "src", "Database")
        Dim schema = File.ReadAllText(Path.Combine(folder, schemaFile))
        ' Tables are emptied in the order they appear in the schema file; \S+ takes the name up to
        ' the next whitespace, so the name must be followed by a space or line break.
        For Each m As Match In Regex.Matches(schema, "CREATE TABLE (\S+)")
            ExecIn(catalog, "DELETE FROM " & m.Groups(1).Value)
        Next
        ' Multiline makes ^ and $ match at each line, so only an INSERT that starts a line is
        ' replayed, and only its text up to that line's end.
        For Each m As Match In Regex.Matches(schema, "^INSERT INTO .*$", RegexOptions.Multiline)
            ExecIn(catalog, m.Value)
        Next
    End Sub
End Class
