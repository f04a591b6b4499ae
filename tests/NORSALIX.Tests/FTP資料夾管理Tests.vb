Imports NORSALIX.My

''' <summary>FTP資料夾管理, opened from the main window's 系統執行檔版本管理 button (permission CC(4)).</summary>
Public Class FTP資料夾管理Tests
    ''' <summary>Two folders, logs in, opens the screen from the main window.</summary>
    Private Shared Function Open() As FTP資料夾管理
        Db.Reset()
        ' B02 is inserted before A01, so the grid order checked later cannot come from insertion
        ' order.
        Db.Exec("INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'B02', N'報修單', N'維修照片', N'2')")
        Db.Exec("INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'A01', N'案件摘要表', N'案件文件', N'1')")
        ' The trailing 4 is the permission number the 系統執行檔版本管理 button needs.
        Dim main = Session.LogIn("ftp", "1", 4)
        ' Messages left over from logging in are cleared, so the checks see only what the screen
        ' shows.
        Ui.Messages.Clear()
        main.系統執行檔版本管理_bt.PerformClick()
        ' The screen is read through the My.Forms default instance, so the button must have opened
        ' that instance and not a new one.
        Return MyProject.Forms.FTP資料夾管理
    End Function

    Private Shared Function Grid(f As FTP資料夾管理) As String()
        ' Each grid row becomes its cell values joined with "|" in column order, matching the
        ' strings the assertions use.
        Return f.資料夾清單_dgv.Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value.ToString()))).ToArray()
    End Function

    Private Shared Function Table() As String()
        ' The table side is sorted by 資料夾名稱, while the grid is sorted by 指定, so Table and Grid can
        ' list the same rows in different orders.
        Return Db.Query("SELECT 資料夾名稱, 指定頁面, 備註, 指定 FROM FTP資料夾管理 ORDER BY 資料夾名稱").Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>Clicks a grid row the way a person does: the grid's CellClick, which the form handles.</summary>
    Private Shared Sub Pick(f As FTP資料夾管理, row As Integer)
        ' The row argument is the grid's displayed index; with the two seeded folders, row 0 is
        ' A01 (指定 1) and row 1 is B02 (指定 2).
        Ui.Raise(f.資料夾清單_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    <Fact>
    Public Sub OpensAsChildListingFoldersBy指定AndPointsTheBrowserAtTheUpdateAddress()
        Ui.Run(
            Sub()
                Dim f = Open()
                Assert.True(f.Visible)
                Assert.Same(MyProject.Forms.NORSALIX, f.MdiParent)
                Assert.Equal({"A01|案件摘要表|案件文件|1", "B02|報修單|維修照片|2"}, Grid(f))
                ' Opening the screen must have set Target1 to the 更新位址 setting.
                Assert.Equal(MySettings.Default.更新位址, Target1)
                Assert.Empty(Ui.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub PickingARowFillsTheFourBoxes()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, 1)
                ' Row 1 is B02 because the grid lists by 指定, and each of the four boxes takes one
                ' of that row's cells.
                Assert.Equal({"B02", "報修單", "維修照片", "2"}, {f.資料夾名稱_tb.Text, f.指定頁面_tb.Text, f.備註_tb.Text, f.指定_tb.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub AddSavesTheBoxesAndReloadsTheListOnce()
        Ui.Run(
            Sub()
                Dim f = Open()
                f.資料夾名稱_tb.Text = "C03"
                f.指定頁面_tb.Text = "公函"
                ' The apostrophe checks that a quote typed in a box is saved unchanged.
                f.備註_tb.Text = "O'Neil 的公函"
                ' 指定 0 sorts before 1 and 2, so the new folder must come first in the grid, while
                ' Table, sorted by name, lists it last.
                f.指定_tb.Text = "0"
                f.新增_bt.PerformClick()
                Assert.Equal({"A01|案件摘要表|案件文件|1", "B02|報修單|維修照片|2", "C03|公函|O'Neil 的公函|0"}, Table())
                ' Exactly three grid rows show the list was rebuilt once and not appended to.
                Assert.Equal({"C03|公函|O'Neil 的公函|0", "A01|案件摘要表|案件文件|1", "B02|報修單|維修照片|2"}, Grid(f))
            End Sub)
    End Sub

    <Fact>
    Public Sub EditChangesThePickedFolderOnly()
        Ui.Run(
            Sub()
                Dim f = Open()
                ' Row 0 is still A01 here.
                Pick(f, 0)
                f.備註_tb.Text = "案件與合約"
                f.指定_tb.Text = "3"
                f.修改_bt.PerformClick()
                Assert.Equal({"A01|案件摘要表|案件與合約|3", "B02|報修單|維修照片|2"}, Table())
                ' A01's 指定 becomes 3, so after the reload it moves below B02 (指定 2) in the grid.
                Assert.Equal({"B02|報修單|維修照片|2", "A01|案件摘要表|案件與合約|3"}, Grid(f))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePickedFolderOnlyAfterYes()
        Ui.Run(
            Sub()
                Dim f = Open()
                Pick(f, 0)
                ' The answer No must leave both rows in place.
                Ui.Answer(MsgBoxResult.No)
                f.刪除_bt.PerformClick()
                Assert.Equal(2, Table().Length)
                Ui.Answer(MsgBoxResult.Yes)
                f.刪除_bt.PerformClick()
                ' Both clicks ask the same question, so the confirmation is shown each time,
                ' before the answer is acted on.
                Assert.Equal({"確定要刪除該筆資料??", "確定要刪除該筆資料??"}, Ui.Messages)
                ' The picked row was still A01 when Yes was given, so only B02 remains.
                Assert.Equal({"B02|報修單|維修照片|2"}, Table())
                Assert.Equal({"B02|報修單|維修照片|2"}, Grid(f))
            End Sub)
    End Sub
End Class
