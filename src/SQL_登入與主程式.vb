Imports System.Data.SqlClient
Imports Telerik.WinControls


Module SQL_登入與主程式
    Friend Sub SQL_系統版本號驗證()
        ConnOpen()
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理 "
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_FTP伺服器登入位置()
        ConnOpen()
        ' The N prefix makes the literal Unicode, so non-ASCII region names compare as written.
        ' With no wildcard added, LIKE matches PA as a whole unless PA itself holds % or _.
        SQL1 = "SELECT  FTP地址, FTP帳號, FTP密碼, FTP物理位置 FROM FTP資料庫管理 WHERE 地區 LIKE N'" & PA & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_FTP資料夾路徑分配()
        ConnOpen()
        SQL1 = "SELECT 資料夾名稱, 指定頁面, 備註, 指定 FROM FTP資料夾管理 ORDER BY 指定"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_FTP資料夾管理表_新增()
        ConnOpen()
        SQL1 = "INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (@資料夾名稱, @指定頁面, @備註, @指定)"
        參數("@資料夾名稱", FTP資料夾管理.資料夾名稱_tb.Text)
        參數("@指定頁面", FTP資料夾管理.指定頁面_tb.Text)
        參數("@備註", FTP資料夾管理.備註_tb.Text)
        參數("@指定", FTP資料夾管理.指定_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_FTP資料夾管理表_修改()
        ConnOpen()
        ' 資料夾名稱 is the match key and is not in SET, so a folder cannot be renamed here. If no row
        ' has that name, the update changes nothing.
        SQL1 = "UPDATE FTP資料夾管理 SET 指定頁面 = @指定頁面, 備註 = @備註, 指定 = @指定 WHERE 資料夾名稱 = @資料夾名稱"
        參數("@資料夾名稱", FTP資料夾管理.資料夾名稱_tb.Text)
        參數("@指定頁面", FTP資料夾管理.指定頁面_tb.Text)
        參數("@備註", FTP資料夾管理.備註_tb.Text)
        參數("@指定", FTP資料夾管理.指定_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_FTP資料夾管理表_刪除()
        ConnOpen()
        SQL1 = "DELETE FROM FTP資料夾管理 WHERE 資料夾名稱 = @資料夾名稱"
        參數("@資料夾名稱", FTP資料夾管理.資料夾名稱_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_刷卡登入()
        ConnOpen()
        ' Replace doubles each single quote so it stays inside the literal: a typed A'1 is sent as
        ' 'A''1'.
        SQL1 = "SELECT 帳號, 密碼 FROM 使用者權限管理表 WHERE (ID卡號 = '" & Replace(LoginForm1.帳號_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_電腦綁定()
        ConnOpen()
        ' A row comes back only when all three of PA2, PA3 and PA4 match, each quoted as a Unicode
        ' literal.
        SQL1 = "SELECT MAC碼 FROM 系統綁定電腦資訊 WHERE 硬碟ID LIKE N'" & PA2 & "' AND 硬碟序列 LIKE N'" & PA3 & "' AND 磁盘型態 LIKE N'" & PA4 & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_電腦綁定新增()
        ConnOpen()
        SQL1 = "INSERT INTO 系統綁定電腦資訊 (MAC碼, 硬碟ID, 硬碟序列, 磁盘型態) VALUES (@MAC碼, @硬碟ID, @硬碟序列, @磁盘型態)"
        參數("@MAC碼", 系統綁定電腦資訊.MAC碼_tb.Text)
        參數("@硬碟ID", 系統綁定電腦資訊.硬碟ID_tb.Text)
        參數("@硬碟序列", 系統綁定電腦資訊.硬碟序列_tb.Text)
        參數("@磁盘型態", 系統綁定電腦資訊.磁盘型態_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_使用者級別宣告()
        ConnOpen()
        SQL1 = "SELECT 級別 FROM 使用者權限管理表 WHERE (帳號 = '" & Replace(LoginForm1.帳號_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統預設值()
        ConnOpen()
        SQL1 = "SELECT 密碼重設天數, 行政採購二級, 建築採購二級, 比例1, 比例2, 比例3, 圖片伺服器上限, 公司名稱, 地址, 電話, 傳真, 簡稱  FROM 系統預設值"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_使用者權限宣告()
        ConnOpen()
        ' 登入權限 is inserted as the column list without quoting, so it must hold valid column names
        ' of 使用者權限管理表. Only the account value is escaped.
        SQL1 = "SELECT " & 登入權限 & " FROM 使用者權限管理表 WHERE (帳號 = '" & Replace(LoginForm1.帳號_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_使用者資料()
        ConnOpen()
        SQL1 = "SELECT 姓名, 帳號, 密碼, 密碼日期 FROM 使用者權限管理表 WHERE (姓名 = @姓名)"
        參數("@姓名", gUserName)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_使用者資料修改()
        ConnOpen()
        ' DTP is placed inside quotes as text, so its string form must be a date the server can
        ' convert. The line break in the literal only adds whitespace to the SQL.
        SQL1 = "UPDATE 使用者權限管理表 SET 帳號 = '" & Replace(個人帳號管理.帳號_rtb.Text, "'", "''") & "', 密碼 = '" & Replace(個人帳號管理.密碼_rtb.Text, "'", "''") & "', 密碼日期 = '" & DTP & "' 
                WHERE (姓名 = '" & Replace(個人帳號管理.姓名_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_FTP伺服器IP()
        ConnOpenFTP()
        SQL1 = "SELECT  位址  FROM  PHP連線  WHERE  (名稱 LIKE N'YS') AND (類別 LIKE N'VB')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統閒置時間設定讀取()
        ConnOpen()
        SQL1 = "SELECT timeExit, timeExit2 FROM 系統閒置時間設定"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者卡號讀取()
        ConnOpen()
        ' DESC applies only to ID卡號: rows run by 級別 ascending and, within a level, by card number
        ' descending.
        SQL1 = "SELECT 姓名, 級別, ID卡號, 部門 FROM 使用者權限管理表 ORDER BY 級別, ID卡號 DESC"
        CmdSet_For_DGV()
    End Sub


    ' 系統使用者管理
    Private Function 權限欄位(Optional 設定 As Boolean = False) As String
        ' With 權限數量 = 3 this returns CC01, CC02, CC03, and with 設定 True it returns CC01 = @CC01,
        ' CC02 = @CC02, CC03 = @CC03. A negative 權限數量 makes Enumerable.Range throw.
        Return String.Join(", ", Enumerable.Range(1, 權限數量).Select(Function(i) "CC" & i.ToString("00") & If(設定, " = @CC" & i.ToString("00"), "")))
    End Function
    Friend Sub SQL_系統使用者管理_下拉清單_部門()
        ConnOpen()
        SQL1 = "SELECT 部門 FROM HX部門清單 ORDER BY 部門"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者管理_下拉清單_處別()
        ConnOpen()
        ' Appending % makes this a prefix match, so PA20 = A lists every 處 starting with A, and
        ' GROUP BY keeps each value once.
        SQL1 = "SELECT 處 FROM HX職稱清單 WHERE 處 LIKE @代碼 GROUP BY 處 ORDER BY 處"
        參數("@代碼", PA20 & "%")
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者管理_下拉清單_課別()
        ConnOpen()
        SQL1 = "SELECT 課 AS 課別 FROM HX職稱清單 WHERE 課 LIKE @代碼 GROUP BY 課 ORDER BY 課"
        參數("@代碼", PA20 & "%")
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者管理_下拉清單_組別()
        ConnOpen()
        SQL1 = "SELECT 組 AS 組別 FROM HX職稱清單 WHERE 組 LIKE @代碼 GROUP BY 組 ORDER BY 組"
        參數("@代碼", PA20 & "%")
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者管理_下拉清單_職稱()
        ConnOpen()
        ' An empty parameter turns its filter off. With PA47 empty and PA48 set, every 部 is
        ' allowed but only titles in that 處 are listed.
        SQL1 = "SELECT 職稱, 級別 FROM HX職稱清單 WHERE (@部 = N'' OR 部 = @部) AND (@處 = N'' OR 處 = @處) ORDER BY 級別, 職稱"
        參數("@部", PA47)
        參數("@處", PA48)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者管理_組織帶入()
        ConnOpen()
        SQL1 = "SELECT 部, 處, 課, 組 FROM HX職稱清單 WHERE 職稱 = @職稱"
        參數("@職稱", PA)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者管理_使用者清單()
        ConnOpen()
        SQL2 = ""
        ' The two filters add independently. With both set, SQL2 becomes AND CC63 = 0 AND 級別 >
        ' N'05', and because 級別 is compared as text, '06' passes while '05' does not.
        If 在職 Then SQL2 = " AND CC63 = 0"
        If 工人 Then SQL2 = SQL2 & " AND 級別 > N'05'"
        SQL1 = "SELECT 姓名, 帳號, 密碼, 部門, 處別, 課別, 組別, 職稱, NAS密碼, 級別, NAS帳號, ID卡號, " & 權限欄位() & " FROM 使用者權限管理表
                WHERE (姓名 LIKE @關鍵字 OR 帳號 LIKE @關鍵字 OR 部門 LIKE @關鍵字 OR 處別 LIKE @關鍵字 OR 課別 LIKE @關鍵字 OR 組別 LIKE @關鍵字 OR 職稱 LIKE @關鍵字)" & SQL2 & "
                ORDER BY 級別, 帳號"
        參數("@關鍵字", "%" & PA & "%")
        ' PA is wrapped in % for a substring search across the seven columns. An empty PA matches
        ' any row where at least one of them is not null.
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統權限預設表_單一讀取()
        ConnOpen()
        SQL1 = "SELECT " & 權限欄位() & " FROM 系統權限預設表 WHERE 職稱 = @職稱"
        參數("@職稱", PA40)
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統使用者密碼顯示()
        ConnOpen()
        ' Both name and account must match, so a name shared by two users still returns a single
        ' user's password.
        SQL1 = "SELECT 密碼 FROM 使用者權限管理表 WHERE 姓名 = @姓名 AND 帳號 = @帳號"
        參數("@姓名", PA39)
        參數("@帳號", PA38)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者ID卡號()
        ConnOpen()
        ' Returns a row only when some user already holds the card number in PA41.
        SQL1 = "SELECT ID卡號 FROM 使用者權限管理表 WHERE ID卡號 = @ID卡號"
        參數("@ID卡號", PA41)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者新增()
        ConnOpen()
        ' Only name, account, password and date are written by this statement.
        SQL1 = "INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, 密碼日期) VALUES (@姓名, @帳號, @密碼, @密碼日期)"
        參數("@姓名", 系統使用者管理.姓名_tb.Text)
        參數("@帳號", 系統使用者管理.帳號_tb.Text)
        參數("@密碼", 系統使用者管理.密碼_tb.Text)
        參數("@密碼日期", DTP)
        CmdSet_For_dr()
    End Sub
    ''' <summary>PA9 是修改密碼的設定 (空白時密碼不變)，只用於這一次修改。</summary>
    Friend Sub SQL_系統使用者修改()
        ConnOpen()
        ' PA9 is spliced in after the permission assignments and before WHERE. Its text is copied
        ' into SQL1 here, so the reset that follows does not affect this statement.
        SQL1 = "UPDATE 使用者權限管理表 SET 姓名 = @姓名, 部門 = @部門, 處別 = @處別, 課別 = @課別, 組別 = @組別, 職稱 = @職稱, 級別 = @級別,
                NAS帳號 = @NAS帳號, NAS密碼 = @NAS密碼, " & 權限欄位(True) & PA9 & " WHERE 帳號 = @帳號"
        PA9 = ""
        With 系統使用者管理
            參數("@姓名", .姓名_tb.Text)
            參數("@帳號", .帳號_tb.Text)
            參數("@部門", .部門_cb.Text)
            參數("@處別", .處別_cb.Text)
            參數("@課別", .課別_cb.Text)
            參數("@組別", .組別_cb.Text)
            參數("@職稱", .職稱_cb.Text)
            參數("@級別", .級別_cb.Text)
            參數("@NAS帳號", .NAS帳號_tb.Text)
            參數("@NAS密碼", .NAS密碼_tb.Text)
            ' Each box is found by name anywhere in the form's control tree. The control name is
            ' unpadded while the parameter is padded: i = 7 reads CheckBox7 into @CC07. If no
            ' control has that name, Find returns an empty array and (0) throws.
            For i = 1 To 權限數量
                參數("@CC" & i.ToString("00"), CType(.Controls.Find("CheckBox" & i, True)(0), CheckBox).Checked)
            Next
        End With
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者刪除()
        ConnOpen()
        ' Every row whose account equals PA37 is removed.
        SQL1 = "DELETE FROM 使用者權限管理表 WHERE 帳號 = @帳號"
        參數("@帳號", PA37)
        CmdSet_For_dr()
    End Sub
End Module
