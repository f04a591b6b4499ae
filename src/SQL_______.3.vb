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
        SQL1 = "SELECT 帳號, 密碼 FROM 使用者權限管理表 WHERE (ID卡號 = '" & Replace(LoginForm1.帳號_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_電腦綁定()
        ConnOpen()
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
        SQL1 = "SELECT " & 登入權限 & " FROM 使用者權限管理表 WHERE (帳號 = '" & Replace(LoginForm1.帳號_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_使用者資料()
        ConnOpen()
        SQL1 = "SELECT 姓名, 帳號, 密碼, 密碼日期 FROM 使用者權限管理表 WHERE (姓名 = '" & gUserName & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_使用者資料修改()
        ConnOpen()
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
        SQL1 = "SELECT 姓名, 級別, ID卡號, 部門 FROM 使用者權限管理表 ORDER BY 級別, ID卡號 DESC"
        CmdSet_For_DGV()
    End Sub


End Module
