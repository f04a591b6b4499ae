Imports System.Data.SqlClient
Imports System.IO

''' <summary>The program's shared SQL path (SQL_Module) against the SQL Server stand-in.</summary>
Public Class SqlModuleTests
    Private Shared Sub PointAtTheStandIn()
        登入人IP = Db.Server
        SQL_連線字串.SQL_連線字串_主機()
    End Sub

    <Fact>
    Public Sub WritesAndReadsRowsThroughReaderAndAdapter()
        Db.Reset()
        PointAtTheStandIn()
        For Each name In {"更新檔", "說明檔"}
            ConnOpen()
            SQL1 = "INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (@名稱, N'登入', @備註, N'1')"
            參數("@名稱", name)
            參數("@備註", "O'Neil")
            CmdSet_For_dr()
            Assert.Equal(1, dr.RecordsAffected)
            conn.Close()
        Next
        ConnOpen()
        SQL1 = "SELECT 資料夾名稱, 備註 FROM FTP資料夾管理 ORDER BY 資料夾名稱"
        CmdSet_For_DGV()
        Dim rows As New DataSet
        da.Fill(rows)
        conn.Close()
        Assert.Equal({"更新檔", "說明檔"}, rows.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).OrderBy(Function(n) n))
        Assert.Equal("O'Neil", rows.Tables(0).Rows(0)(1))

        ConnOpen()
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理"
        CmdSet_For_dr()
        Assert.True(dr.Read())
        Assert.Equal(版本, dr(0))
        ' A connection left open with its reader is closed by the next ConnOpen.
        ConnOpen()
        SQL1 = "SELECT COUNT(*) FROM FTP資料夾管理"
        CmdSet_For_dr()
        Assert.True(dr.Read())
        Assert.Equal(2, dr(0))
        conn.Close()
    End Sub

    <Fact>
    Public Sub StoresAFilesBytesInThePictureCatalog()
        Db.Reset("圖片庫", "圖片庫.sql")
        PointAtTheStandIn()
        Dim bytes(300000) As Byte
        Call New Random(7).NextBytes(bytes)
        PA49 = Path.GetTempFileName()
        File.WriteAllBytes(PA49, bytes)
        圖片庫 = "圖片庫"
        SQL_連線字串.SQL_連線字串_圖片資料庫()
        ConnOpen_圖庫SQL()
        SQL1 = "INSERT INTO 案件摘要附件 (流水號, 案件編號, 副檔名, 圖片) SELECT N'P1', N'YS-20241001-001', N'.png', @binary_file"
        CmdSet_For_dr_pic()
        conn.Close()
        Assert.Equal(bytes, CType(Db.QueryIn("圖片庫", "SELECT 圖片 FROM 案件摘要附件").Rows(0)(0), Byte()))
        File.Delete(PA49)
    End Sub

    <Fact>
    Public Sub ABadStatementComesBackAsASqlException()
        PointAtTheStandIn()
        ConnOpen()
        SQL1 = "SELEC 1"
        Assert.Throws(Of SqlException)(Sub() CmdSet_For_dr())
        SQL1 = "SELECT * FROM 沒有這個表"
        Assert.Throws(Of SqlException)(Sub() CmdSet_For_dr())
        conn.Close()
    End Sub
End Class
