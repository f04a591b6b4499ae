''' <summary>
''' 系統組織架構設定 的 SQL：職稱清單 HX職稱清單 (部, 處, 課, 組, 職稱, 級別) 與 部/處/課/組 清單
''' HX部門清單、HX處別清單、HX課別清單、HX組別清單。清單查詢與 _刪除/_存檔 自行開啟連線並執行；
''' 其餘只設定 SQL1 與參數，由畫面開啟連線、確認或查重後執行。
''' </summary>
Module SQL資料庫系統管理
    Friend Sub SQL_職稱清單()
        ConnOpen()
        ' Sorts by the four unit levels, then by 級別 before 職稱, so titles group under their unit in
        ' level order.
        SQL1 = "SELECT 部, 處, 課, 組, 職稱, 級別 FROM HX職稱清單 ORDER BY 部, 處, 課, 組, 級別, 職稱"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_部門清單()
        ConnOpen()
        SQL1 = "SELECT 部門 FROM HX部門清單 ORDER BY 部門"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_處別清單()
        ConnOpen()
        ' PA20 & "%" is a prefix match: PA20 "X" returns 處別 values starting with X. An empty PA20
        ' gives "%" and returns every non-null 處別.
        SQL1 = "SELECT 處別 FROM HX處別清單 WHERE 處別 LIKE @上層 ORDER BY 處別"
        參數("@上層", PA20 & "%")
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_課別清單()
        ConnOpen()
        ' Applies the same PA20 prefix filter as SQL_處別清單.
        SQL1 = "SELECT 課別 FROM HX課別清單 WHERE 課別 LIKE @上層 ORDER BY 課別"
        參數("@上層", PA20 & "%")
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_組別清單()
        ConnOpen()
        ' Applies the same PA20 prefix filter as SQL_處別清單.
        SQL1 = "SELECT 組別 FROM HX組別清單 WHERE 組別 LIKE @上層 ORDER BY 組別"
        參數("@上層", PA20 & "%")
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_職稱重複查詢()
        ' Uses = rather than LIKE, so % or _ in a typed name are compared literally.
        SQL1 = "SELECT 職稱 FROM HX職稱清單 WHERE 職稱 = @職稱"
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
    End Sub
    Friend Sub SQL_部門重複查詢()
        SQL1 = "SELECT 部門 FROM HX部門清單 WHERE 部門 = @PA1"
        參數("@PA1", PA1)
    End Sub
    Friend Sub SQL_處級重複查詢()
        SQL1 = "SELECT 處別 FROM HX處別清單 WHERE 處別 = @PA1"
        參數("@PA1", PA1)
    End Sub
    Friend Sub SQL_課別重複查詢()
        SQL1 = "SELECT 課別 FROM HX課別清單 WHERE 課別 = @PA1"
        參數("@PA1", PA1)
    End Sub
    Friend Sub SQL_組別重複查詢()
        SQL1 = "SELECT 組別 FROM HX組別清單 WHERE 組別 = @PA1"
        參數("@PA1", PA1)
    End Sub

    Friend Sub SQL_公司職稱清單_新增()
        SQL1 = "INSERT INTO HX職稱清單 (部, 處, 課, 組, 職稱, 級別) VALUES (@部, @處, @課, @組, @職稱, @級別)"
        參數("@部", 系統組織架構設定.部門_tb.Text)
        參數("@處", 系統組織架構設定.處別_tb.Text)
        參數("@課", 系統組織架構設定.課別_tb.Text)
        參數("@組", 系統組織架構設定.組別_tb.Text)
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
        參數("@級別", 系統組織架構設定.級別_cb.Text)
    End Sub
    Friend Sub SQL_系統權限預設表_新增()
        ' Builds one CC column per permission. With 權限數量 = 3 the text is "INSERT INTO 系統權限預設表 (職稱,
        ' CC01, CC02, CC03) VALUES (@職稱, 0, 0, 0)". The "00" format pads the number to two digits,
        ' and 權限數量 must be at least 1 for both lists to be well formed.
        SQL1 = "INSERT INTO 系統權限預設表 (職稱, " & String.Join(", ", Enumerable.Range(1, 權限數量).Select(Function(i) "CC" & i.ToString("00"))) &
               ") VALUES (@職稱, " & String.Join(", ", Enumerable.Repeat("0", 權限數量)) & ")"
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
    End Sub
    Friend Sub SQL_公司部門清單_新增()
        SQL1 = "INSERT INTO HX部門清單 (部門) VALUES (@PA1)"
        參數("@PA1", PA1)
    End Sub
    Friend Sub SQL_公司處級清單_新增()
        SQL1 = "INSERT INTO HX處別清單 (處別) VALUES (@PA1)"
        參數("@PA1", PA1)
    End Sub
    Friend Sub SQL_公司課別清單_新增()
        SQL1 = "INSERT INTO HX課別清單 (課別) VALUES (@PA1)"
        參數("@PA1", PA1)
    End Sub
    Friend Sub SQL_公司組別清單_新增()
        SQL1 = "INSERT INTO HX組別清單 (組別) VALUES (@PA1)"
        參數("@PA1", PA1)
    End Sub

    ' 職稱更名：新名稱 PA，原名稱 職稱_tb。
    Friend Sub SQL_公司職稱清單_修改()
        ' The four title renames share 職稱更名參數 and must each run with the same PA and 職稱_tb. That
        ' keeps the title matching across HX職稱清單, 系統權限預設表, 系統跨部門權限表 and 使用者權限管理表.
        SQL1 = "UPDATE HX職稱清單 SET 職稱 = @PA WHERE 職稱 = @職稱"
        職稱更名參數()
    End Sub
    Friend Sub SQL_系統權限預設表_修改()
        SQL1 = "UPDATE 系統權限預設表 SET 職稱 = @PA WHERE 職稱 = @職稱"
        職稱更名參數()
    End Sub
    Friend Sub SQL_系統跨部門權限表_修改()
        SQL1 = "UPDATE 系統跨部門權限表 SET 職稱 = @PA WHERE 職稱 = @職稱"
        職稱更名參數()
    End Sub
    Friend Sub SQL_使用者權限管理表_修改()
        SQL1 = "UPDATE 使用者權限管理表 SET 職稱 = @PA WHERE 職稱 = @職稱"
        職稱更名參數()
    End Sub
    ''' <summary>
    ''' Both values go in as named parameters. The WHERE uses =, so a row is renamed only on an
    ''' exact match.
    ''' </summary>
    Private Sub 職稱更名參數()
        參數("@PA", PA)
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
    End Sub
    Friend Sub SQL_公司職稱清單_修改級別()
        ' 級別 is stored in two tables, and this routine and SQL_使用者權限管理表_修改級別 both set it from the
        ' same 級別_cb by exact 職稱.
        SQL1 = "UPDATE HX職稱清單 SET 級別 = @級別 WHERE 職稱 = @職稱"
        參數("@級別", 系統組織架構設定.級別_cb.Text)
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
    End Sub
    Friend Sub SQL_使用者權限管理表_修改級別()
        SQL1 = "UPDATE 使用者權限管理表 SET 級別 = @級別 WHERE 職稱 = @職稱"
        參數("@級別", 系統組織架構設定.級別_cb.Text)
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
    End Sub

    ' 部/處/課/組 更名：新名稱 PA，原名稱 PA1，改在其清單、職稱清單與使用者權限管理表。
    Friend Sub SQL_公司部門清單_修改部門()
        SQL1 = "UPDATE HX部門清單 SET 部門 = @PA WHERE 部門 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_公司職稱清單_修改部門()
        SQL1 = "UPDATE HX職稱清單 SET 部 = @PA WHERE 部 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_使用者權限管理表_修改部門()
        SQL1 = "UPDATE 使用者權限管理表 SET 部門 = @PA WHERE 部門 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_公司處級清單_修改處級()
        SQL1 = "UPDATE HX處別清單 SET 處別 = @PA WHERE 處別 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_公司職稱清單_修改處級()
        SQL1 = "UPDATE HX職稱清單 SET 處 = @PA WHERE 處 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_使用者權限管理表_修改處級()
        SQL1 = "UPDATE 使用者權限管理表 SET 處別 = @PA WHERE 處別 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_公司課別清單_修改課別()
        SQL1 = "UPDATE HX課別清單 SET 課別 = @PA WHERE 課別 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_公司職稱清單_修改課別()
        SQL1 = "UPDATE HX職稱清單 SET 課 = @PA WHERE 課 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_使用者權限管理表_修改課別()
        SQL1 = "UPDATE 使用者權限管理表 SET 課別 = @PA WHERE 課別 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_公司組別清單_修改組別()
        SQL1 = "UPDATE HX組別清單 SET 組別 = @PA WHERE 組別 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_公司職稱清單_修改組別()
        SQL1 = "UPDATE HX職稱清單 SET 組 = @PA WHERE 組 = @PA1"
        更名參數()
    End Sub
    Friend Sub SQL_使用者權限管理表_修改組別()
        SQL1 = "UPDATE 使用者權限管理表 SET 組別 = @PA WHERE 組別 = @PA1"
        更名參數()
    End Sub
    ''' <summary>
    ''' Used by all twelve unit-rename routines above. A name that matches nothing updates zero rows
    ''' without raising an error.
    ''' </summary>
    Private Sub 更名參數()
        參數("@PA", PA)
        參數("@PA1", PA1)
    End Sub

    ' 部/處/課/組 刪除：畫面確認後才開啟連線並執行，故 @PA1 由畫面在 ConnOpen() 之後帶入。
    Friend Sub SQL_公司部門清單_刪除()
        ' Deleting a unit leaves the rows in HX職稱清單 and 使用者權限管理表 that name it unchanged.
        SQL1 = "DELETE FROM HX部門清單 WHERE 部門 = @PA1"
    End Sub
    Friend Sub SQL_公司處級清單_刪除()
        SQL1 = "DELETE FROM HX處別清單 WHERE 處別 = @PA1"
    End Sub
    Friend Sub SQL_公司課別清單_刪除()
        SQL1 = "DELETE FROM HX課別清單 WHERE 課別 = @PA1"
    End Sub
    Friend Sub SQL_公司組別清單_刪除()
        SQL1 = "DELETE FROM HX組別清單 WHERE 組別 = @PA1"
    End Sub

    ''' <summary>
    ''' Each of these three title deletes opens its own connection and runs at once, keyed by the
    ''' exact 職稱_tb. A title is gone from all three tables only after all three are called.
    ''' </summary>
    Friend Sub SQL_公司職稱清單_刪除()
        ConnOpen()
        SQL1 = "DELETE FROM HX職稱清單 WHERE 職稱 = @職稱"
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統權限預設表_刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 系統權限預設表 WHERE 職稱 = @職稱"
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_使用者權限管理表_刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 使用者權限管理表 WHERE 職稱 = @職稱"
        參數("@職稱", 系統組織架構設定.職稱_tb.Text)
        CmdSet_For_dr()
    End Sub
    ''' <summary>批量存檔的一列：PA1–PA4 部/處/課/組，PA5 職稱，PA6 級別。</summary>
    Friend Sub SQL_公司職稱清單_存檔()
        ConnOpen()
        ' 職稱 (PA5) is the key and is not changed, so a title that no longer exists updates
        ' nothing. The units and 級別 are overwritten with whatever PA1–PA4 and PA6 hold, empty
        ' strings included.
        SQL1 = "UPDATE HX職稱清單 SET 部 = @PA1, 處 = @PA2, 課 = @PA3, 組 = @PA4, 級別 = @PA6 WHERE 職稱 = @PA5"
        參數("@PA1", PA1)
        參數("@PA2", PA2)
        參數("@PA3", PA3)
        參數("@PA4", PA4)
        參數("@PA5", PA5)
        參數("@PA6", PA6)
        CmdSet_For_dr()
    End Sub
End Module
