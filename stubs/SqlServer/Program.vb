' Stand-in for SQL Server (not a product; used by the tests and the start command):
'   dotnet SqlServer.dll --port <P> --data <dir> --schema <folder of *.sql>
' listens on 127.0.0.1:<P> (0 = any free port), prints "listening 127.0.0.1:<port>" when ready, and serves
' each TDS connection on its own thread; the data lives in SQLite files, one per catalog, in <dir>.
Option Strict On
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Dim opt As New Dictionary(Of String, String)
        For i = 0 To args.Length - 2 Step 2
            opt(args(i).TrimStart("-"c).ToLowerInvariant()) = args(i + 1)
        Next
        Dim port = 0
        If args.Length Mod 2 <> 0 OrElse Not opt.ContainsKey("data") OrElse Not opt.ContainsKey("schema") OrElse
           (opt.ContainsKey("port") AndAlso Not Integer.TryParse(opt("port"), port)) Then
            Console.Error.WriteLine("usage: SqlServer --port <P> --data <dir> --schema <folder of *.sql>")
            Return 2
        End If
        IO.Directory.CreateDirectory(opt("data"))
        Catalog.DataDir = IO.Path.GetFullPath(opt("data"))
        Catalog.SchemaDir = IO.Path.GetFullPath(opt("schema"))
        Try
            Catalog.Open("NORSALIX")
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening 127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Do
            Dim s As New Session(listener.AcceptTcpClient())
            Dim th As New Thread(AddressOf s.Run) With {.IsBackground = True}
            th.Start()
        Loop
    End Function
End Module
