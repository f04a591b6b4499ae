Imports talteMex
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports DotNetBarcode
Imports System.Management
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Drawing.Imaging
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Themes


Partial Public Class NORSALIX
    Inherits System.Windows.Forms.Form

End Class
