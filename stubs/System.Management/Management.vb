' Stand-in for System.Management (WMI), which Mono only throws NotImplementedException for.
' It answers the two queries LoginForm1 runs, read from this machine's /sys:
'   Win32_NetworkAdapterConfiguration: IPEnabled, MACAddress (one object per network interface)
'   Win32_DiskDrive: size, serialnumber, Model (one object per disk, in name order)
Imports System.Collections
Imports System.IO

Namespace System.Management

    Public Class ManagementObject
        Private ReadOnly 屬性 As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ParamArray 名稱與值() As Object)
            For i As Integer = 0 To 名稱與值.Length - 1 Step 2
                屬性(CStr(名稱與值(i))) = 名稱與值(i + 1)
            Next
        End Sub

        ''' <summary>
        ''' A property name that was never set gives Nothing in this stub, unlike System.Management,
        ''' which throws a ManagementException ("Not found").
        ''' </summary>
        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Dim 值 As Object = Nothing
                屬性.TryGetValue(propertyName, 值)
                Return 值
            End Get
        End Property
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly 物件 As List(Of ManagementObject)

        Friend Sub New(物件 As List(Of ManagementObject))
            Me.物件 = 物件
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return 物件.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return 物件.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly 查詢 As String

        Public Sub New(queryString As String)
            查詢 = queryString
        End Sub

        ''' <summary>
        ''' Only the WMI class name is searched for in the query text; any property list or WHERE
        ''' clause is ignored, unlike System.Management, which runs the whole WQL query.
        ''' </summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim 結果 As New List(Of ManagementObject)
            If 查詢.IndexOf("Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) >= 0 Then
                For Each 介面 In 子目錄("/sys/class/net")
                    Dim 乙太網路 As Boolean = 讀取(介面, "type") = "1"
                    結果.Add(New ManagementObject("IPEnabled", 乙太網路 AndAlso 讀取(介面, "operstate") = "up",
                                                  "MACAddress", 讀取(介面, "address").ToUpperInvariant()))
                Next
            ElseIf 查詢.IndexOf("Win32_DiskDrive", StringComparison.OrdinalIgnoreCase) >= 0 Then
                For Each 磁碟 In 子目錄("/sys/block")
                    Dim 磁區數 As ULong
                    If Not Directory.Exists(Path.Combine(磁碟, "device")) OrElse Not ULong.TryParse(讀取(磁碟, "size"), 磁區數) OrElse 磁區數 = 0 Then Continue For
                    Dim 序號 As String = 讀取(磁碟, "device/serial")
                    If 序號 = "" Then 序號 = 讀取(磁碟, "serial")
                    結果.Add(New ManagementObject("size", 磁區數 * 512UL, "serialnumber", 序號, "Model", 讀取(磁碟, "device/model")))
                Next
            End If
            Return New ManagementObjectCollection(結果)
        End Function

        Private Shared Function 子目錄(資料夾 As String) As IEnumerable(Of String)
            If Not Directory.Exists(資料夾) Then Return New String() {}
            Return Directory.GetFileSystemEntries(資料夾).OrderBy(Function(p) p, StringComparer.Ordinal)
        End Function

        Private Shared Function 讀取(資料夾 As String, 檔名 As String) As String
            Try
                Return File.ReadAllText(Path.Combine(資料夾, 檔名)).Trim()
            Catch ex As IOException
                Return ""
            Catch ex As UnauthorizedAccessException
                Return ""
            End Try
        End Function
    End Class
End Namespace
