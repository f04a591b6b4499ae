' Stand-in for the DotNetBarcode library, which cannot be had here. NORSALIX only constructs it
' (公函: New DotNetBarcode, Imports DotNetBarcode.Constants) and draws no code with it, so it holds the
' class, in the global namespace as the real one, and its nested Constants, nothing more.
Public Class DotNetBarcode
    Public Class Constants
    End Class
End Class
