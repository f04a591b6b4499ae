' Test stand-in for the updater SYS-UPDATE.exe: it only leaves SYS-UPDATE.ran beside itself, so a test
' sees that the login downloaded and started it. (The program starts it by a path with a backslash,
' which Mono passes on as it is.)
Module Program
    Sub Main()
        Dim self = Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c)
        IO.File.WriteAllText(IO.Path.ChangeExtension(self, ".ran"), "")
    End Sub
End Module
