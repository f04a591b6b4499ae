''' <summary>
''' Builds and runs the SQL behind the customer screens: customer records, their interview and
''' meeting records, meeting-content lines, attachments, lease listings, drop-down sources and owner
''' reassignment. Every routine keeps the same order. It opens a connection with ConnOpen, or with
''' ConnOpen_圖庫SQL for the attachment tables, then puts the statement in the shared SQL1 and adds
''' parameters through 參數. It finishes by calling CmdSet_For_dr, CmdSet_For_DGV or
''' CmdSet_For_dr_pic. Input comes from arguments, from controls on the 客戶資料表 and 訪談日報表 forms, and
''' from shared values such as PA, PA1–PA4, PA40, PA41, DTP1, 圖片庫 and gUserName.
''' </summary>
Module SQL_客戶系統管理
    Friend Sub SQL_客戶資料表集團下拉()
        ConnOpen()

        ' DISTINCT with ORDER BY gives each 集團 value once, in sorted order.
        SQL1 = "SELECT DISTINCT 集團 FROM 客戶資料表 ORDER BY 集團"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料表製表下拉()
        ConnOpen()

        ' NOT LIKE with no wildcard leaves out only users whose 級別 is exactly '00'. Rows with a
        ' NULL 級別 drop out too, since the comparison is unknown.
        SQL1 = "SELECT DISTINCT 姓名 FROM 使用者權限管理表 WHERE 級別 NOT LIKE N'00'"
        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' The caller passes 訪談編號 and 集團 as LIKE patterns with no wildcards added, so "%" matches any
    ''' non-null value and a plain name matches only that value. Category PA41 and keyword PA40 are
    ''' wrapped in %. An empty PA40 becomes "%%", which keeps every row where at least one of the
    ''' five keyword columns is not NULL.
    ''' </summary>
    Friend Sub SQL_客戶資料表讀取(訪談編號 As String, 集團 As String)
        ConnOpen()

        SQL1 = "SELECT 流水號, 客戶名稱, 類別, 電話, 傳真, 地址, 姓名, [單位/職稱], 聯繫方式, 負責區域, 文件伺服器, 來源, 簽約, 客需, 訪談編號, 經營模式, 集團, 
                       姓名1, [單位/職稱1], 聯繫方式1, 負責區域1, 姓名2, [單位/職稱2], 聯繫方式2, 負責區域2 
                FROM  客戶資料表 
                WHERE 類別 LIKE @類別 AND 訪談編號 LIKE @訪談編號 AND (集團 LIKE @集團) " & " AND (客戶名稱 LIKE @關鍵字 OR 電話 LIKE @關鍵字 OR 
                      傳真 LIKE @關鍵字 OR 地址 LIKE @關鍵字 OR 姓名 LIKE @關鍵字 )
                ORDER BY 客戶名稱"
        參數("@類別", "%" & PA41 & "%")
        參數("@訪談編號", 訪談編號)
        參數("@集團", 集團)
        參數("@關鍵字", "%" & PA40 & "%")
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' Matches any 流水號 that contains DTP1 and sorts descending. The first row read therefore holds
    ''' the largest matching 流水號 in the column's sort order, and no match yields no rows.
    ''' </summary>
    Friend Sub SQL_客戶資料表流水()
        ConnOpen()

        SQL1 = "SELECT  流水號  FROM  客戶資料表 " _
       & " WHERE  (流水號 LIKE '%" & DTP1 & "%') " _
       & " ORDER BY  流水號 DESC"
        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Runs the same statement as SQL_客戶資料表流水.
    ''' </summary>
    Friend Sub SQL_客戶資料表流水驗證()
        ConnOpen()

        SQL1 = "SELECT  流水號  FROM  客戶資料表 " _
       & " WHERE  (流水號 LIKE '%" & DTP1 & "%') " _
       & " ORDER BY  流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶名稱驗證()
        ConnOpen()

        ' No wildcards are added, so this matches names equal to 客戶名稱_tb unless the typed text
        ' itself contains % or _.
        SQL1 = "SELECT  客戶名稱  FROM  客戶資料表 " _
           & " WHERE  (客戶名稱 LIKE @客戶名稱)"
        參數("@客戶名稱", 客戶資料表.客戶名稱_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料表新增(經營模式 As String, 集團 As String)
        ConnOpen()
        ' Text boxes numbered 1–3 fill the column sets with no suffix, with 1 and with 2. For
        ' example, 姓名1_tb goes to 姓名, 姓名2_tb to 姓名1 and 姓名3_tb to 姓名2, and likewise for 職務, 聯繫方式
        ' and 負責區域. 訪談編號 takes gUserName, the value that SQL_客戶清單 shows as 製表人.
        SQL1 = "INSERT INTO  客戶資料表 (流水號, 客戶名稱, 類別, 電話, 傳真, 地址, 姓名, [單位/職稱], 聯繫方式, 負責區域, 文件伺服器, 來源, 簽約, 客需, 訪談編號, 經營模式, 集團, 
                                         姓名1, [單位/職稱1], 聯繫方式1, 負責區域1, 姓名2, [單位/職稱2], 聯繫方式2, 負責區域2)
                VALUES  (@流水號, @客戶名稱,@類別,@電話,
                         @傳真,@地址,@姓名,@職稱,
                         @聯繫方式,@負責區域,@文件伺服器,@來源,
                         @簽約,@客需,@訪談編號,@經營模式,@集團,
                         @姓名1,@職稱1, @聯繫方式1,@負責區域1,
                         @姓名2,@職稱2, @聯繫方式2,@負責區域2)"
        參數("@流水號", 客戶資料表.流水號_tb.Text)
        參數("@客戶名稱", 客戶資料表.客戶名稱_tb.Text)
        參數("@類別", 客戶資料表.分類2_cb.Text)
        參數("@電話", 客戶資料表.電話_tb.Text)
        參數("@傳真", 客戶資料表.傳真_tb.Text)
        參數("@地址", 客戶資料表.地址_tb.Text)
        參數("@姓名", 客戶資料表.姓名1_tb.Text)
        參數("@職稱", 客戶資料表.職務1_tb.Text)
        參數("@聯繫方式", 客戶資料表.聯繫方式1_tb.Text)
        參數("@負責區域", 客戶資料表.負責區域1_tb.Text)
        參數("@文件伺服器", 圖片庫)
        參數("@來源", 客戶資料表.來源_tb.Text)
        參數("@簽約", 客戶資料表.簽約_tb.Text)
        參數("@客需", 客戶資料表.客需_tb.Text)
        參數("@訪談編號", gUserName)
        參數("@經營模式", 經營模式)
        參數("@集團", 集團)
        參數("@姓名1", 客戶資料表.姓名2_tb.Text)
        參數("@職稱1", 客戶資料表.職務2_tb.Text)
        參數("@聯繫方式1", 客戶資料表.聯繫方式2_tb.Text)
        參數("@負責區域1", 客戶資料表.負責區域2_tb.Text)
        參數("@姓名2", 客戶資料表.姓名3_tb.Text)
        參數("@職稱2", 客戶資料表.職務3_tb.Text)
        參數("@聯繫方式2", 客戶資料表.聯繫方式3_tb.Text)
        參數("@負責區域2", 客戶資料表.負責區域3_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料表修改(經營模式 As String, 集團 As String)
        ConnOpen()

        ' The update matches 流水號 exactly and leaves 流水號, 文件伺服器 and 訪談編號 unchanged, so the owner
        ' set at insert time changes only through SQL_客戶清單_更新. It uses the same 1–3 to
        ' no-suffix/1/2 column mapping as the insert.
        SQL1 = "UPDATE  客戶資料表  SET  客戶名稱 = @客戶名稱, 類別 = @類別, 電話 = @電話, 
                                         傳真 = @傳真, 地址 = @地址, 姓名 = @姓名, 
                                         [單位/職稱] = @職稱, 聯繫方式 = @聯繫方式, 
                                         負責區域 = @負責區域, 來源 = @來源, 簽約 = @簽約, 
                                         客需 = @客需 , 經營模式 = @經營模式, 集團 = @集團, 姓名1 = @姓名1, 
                                         [單位/職稱1] = @職稱1, 聯繫方式1 = @聯繫方式1, 
                                         負責區域1 = @負責區域1, 姓名2 = @姓名2, 
                                         [單位/職稱2] = @職稱2, 聯繫方式2 = @聯繫方式2, 
                                         負責區域2 = @負責區域2
                         WHERE 流水號 = @流水號"
        參數("@客戶名稱", 客戶資料表.客戶名稱_tb.Text)
        參數("@類別", 客戶資料表.分類2_cb.Text)
        參數("@電話", 客戶資料表.電話_tb.Text)
        參數("@傳真", 客戶資料表.傳真_tb.Text)
        參數("@地址", 客戶資料表.地址_tb.Text)
        參數("@姓名", 客戶資料表.姓名1_tb.Text)
        參數("@職稱", 客戶資料表.職務1_tb.Text)
        參數("@聯繫方式", 客戶資料表.聯繫方式1_tb.Text)
        參數("@負責區域", 客戶資料表.負責區域1_tb.Text)
        參數("@來源", 客戶資料表.來源_tb.Text)
        參數("@簽約", 客戶資料表.簽約_tb.Text)
        參數("@客需", 客戶資料表.客需_tb.Text)
        參數("@經營模式", 經營模式)
        參數("@集團", 集團)
        參數("@姓名1", 客戶資料表.姓名2_tb.Text)
        參數("@職稱1", 客戶資料表.職務2_tb.Text)
        參數("@聯繫方式1", 客戶資料表.聯繫方式2_tb.Text)
        參數("@負責區域1", 客戶資料表.負責區域2_tb.Text)
        參數("@姓名2", 客戶資料表.姓名3_tb.Text)
        參數("@職稱2", 客戶資料表.職務3_tb.Text)
        參數("@聯繫方式2", 客戶資料表.聯繫方式3_tb.Text)
        參數("@負責區域2", 客戶資料表.負責區域3_tb.Text)
        參數("@流水號", 客戶資料表.流水號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料表刪除()
        ConnOpen()

        ' Removes only the customer row. Interview, attachment and lease rows that carry this 流水號
        ' are not touched here.
        SQL1 = "DELETE  客戶資料表  WHERE  (流水號 = @流水號)"
        參數("@流水號", 客戶資料表.流水號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶訪談表流水()
        ConnOpen()

        ' Runs the same descending substring lookup as SQL_客戶資料表流水, but against 客戶訪談資料.
        SQL1 = "SELECT  流水號  FROM  客戶訪談資料 " _
      & " WHERE  (流水號 LIKE '%" & DTP1 & "%') " _
      & " ORDER BY  流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶訪談表新增()
        ConnOpen()

        ' Creates the interview row with PA as its 流水號, the current customer's 流水號 as 客戶編號 and the
        ' picked date. Every text column starts as an empty string, and 訪談人, 洽談物件 and 洽談時間 are not
        ' listed. SQL_訪談表修改 and SQL_會議記錄修改 later fill the row in by this 流水號.
        SQL1 = "INSERT INTO 客戶訪談資料 (流水號, 客戶編號, 日期, 訪談內容, 內容追蹤, 會議名稱, 會議地點, 會議時間, 出席人員, 會議內容, 地點) 
                VALUES (N'" & PA & "',N'" & 客戶資料表.流水號_tb.Text & "',N'" & Format(客戶資料表.訪談日期_dtp.Value, "yyyy/MM/dd") & "',N'',N'',
                        N'',N'',N'',N'',N'',N'')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_訪談表修改(訪談人 As String, 洽談物件 As String, 洽談時間 As String)
        ConnOpen()

        ' Writes PA2–PA4 and the three arguments onto the row whose 流水號 matches PA1. With no
        ' wildcards in PA1, LIKE behaves as equality for plain serials.
        SQL1 = "UPDATE  客戶訪談資料  SET  訪談內容 = @訪談內容, 內容追蹤 = @內容追蹤, 地點 = @地點, 訪談人 = @訪談人, 
                                        洽談物件 = @洽談物件  ,洽談時間 = @洽談時間  
                        WHERE 流水號 LIKE @流水號"
        參數("@訪談內容", PA2)
        參數("@內容追蹤", PA3)
        參數("@地點", PA4)
        參數("@訪談人", 訪談人)
        參數("@洽談物件", 洽談物件)
        參數("@洽談時間", 洽談時間)
        參數("@流水號", PA1)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_訪談表刪除()
        ConnOpen()

        ' Deletes the interview picked in 訪談編號_tb. Its 客戶資料表_會議內容 lines and 客戶會議附件 rows are not
        ' removed here.
        SQL1 = "DELETE  客戶訪談資料  WHERE 流水號 LIKE N'" & 客戶資料表.訪談編號_tb.Text & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_會議記錄修改()
        ConnOpen()

        ' 會議時間 comes from the same 訪談日期_dtp used as the interview date, so when both are saved
        ' from this form they hold the same day.
        SQL1 = "UPDATE  客戶訪談資料  SET  會議名稱 = @會議名稱, 會議地點 = @會議地點, 
                                           會議時間 = @會議時間, 出席人員 = @出席人員, 
                                           會議內容 = @會議內容  WHERE 流水號 LIKE @流水號"
        參數("@會議名稱", 客戶資料表.會議名稱_tb.Text)
        參數("@會議地點", 客戶資料表.會議地點_tb.Text)
        參數("@會議時間", Format(客戶資料表.訪談日期_dtp.Value, "yyyy/MM/dd"))
        參數("@出席人員", 客戶資料表.出席人員_tb.Text)
        參數("@會議內容", 客戶資料表.會議內容_tb.Text)
        參數("@流水號", 客戶資料表.訪談編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶訪談表讀取()
        ConnOpen()
        ' Aliases 地點 to 洽談方式 and 訪談人 to YS員工, and returns 會議內容 twice, the second time as 會議. The
        ' newest 流水號 comes first.
        SQL1 = "SELECT  流水號, 日期, 洽談時間, 地點 AS 洽談方式, 內容追蹤, 會議名稱, 會議地點, 會議時間, 出席人員, 會議內容,訪談人 AS YS員工,洽談物件, 訪談內容, 會議內容 AS 會議  FROM  客戶訪談資料 
                WHERE 客戶編號 LIKE N'" & 客戶資料表.流水號_tb.Text & "' ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_客戶承租表讀取()
        ConnOpen()

        ' The INNER JOINs keep a lease only when its 承租客, 建坪編號 and 單據編號 all find matching rows, so
        ' a lease missing any of them is not listed. 租期開始 is shown as 租期.
        SQL1 = "SELECT    案件摘要_承租.承租狀態, 案件摘要總表.[地址/地號], 案件摘要_建坪.建坪編號, 
                          案件摘要_承租.[坪數/區塊面積], 案件摘要_承租.租期開始 AS 租期, 案件摘要_承租.租期結束, 案件摘要_承租.免租期, 
                          案件摘要_承租.租金
                FROM      案件摘要_承租 INNER JOIN
                          客戶資料表 ON 案件摘要_承租.承租客 = 客戶資料表.流水號 INNER JOIN
                          案件摘要_建坪 ON 案件摘要_承租.建坪編號 = 案件摘要_建坪.流水號 INNER JOIN
                          案件摘要總表 ON 案件摘要_承租.單據編號 = 案件摘要總表.單據編號 
                WHERE     客戶資料表.流水號 LIKE N'" & 客戶資料表.流水號_tb.Text & "'
                ORDER BY  案件摘要_承租.承租狀態"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_客戶類別()
        ConnOpen()

        ' GROUP BY on the single column gives each 類別 once, the same result as DISTINCT.
        SQL1 = "SELECT  類別  FROM  客戶資料表  GROUP BY  類別  ORDER BY  類別"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料附件()
        ' Attachment tables are reached through ConnOpen_圖庫SQL rather than ConnOpen.
        ConnOpen_圖庫SQL()

        ' 流水號 is returned twice, the copy named 檔案 feeding a second grid column.
        SQL1 = "SELECT  流水號, 流水號 AS 檔案  FROM  客戶資料表附件 WHERE 客戶編號 LIKE N'" & 客戶資料表.流水號_tb.Text & "' ORDER BY 流水號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_客戶會議附件()
        ConnOpen_圖庫SQL()

        SQL1 = "SELECT  流水號, 流水號 AS 檔案  FROM  客戶會議附件 WHERE 訪談編號 LIKE N'" & 客戶資料表.訪談編號_tb.Text & "' ORDER BY 流水號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_客戶會議附件讀取()
        ConnOpen_圖庫SQL()

        ' Reads the 圖片 of the attachment whose 流水號 is PA2. SQL_客戶會議附件讀取_改 does the same with an
        ' argument instead of the shared PA2.
        SQL1 = "SELECT  圖片  FROM  客戶會議附件 " _
       & " WHERE  (流水號 LIKE N'" & PA2 & "') " _
       & " ORDER BY  流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶會議附件讀取_改(流水號 As String)
        ConnOpen_圖庫SQL()

        SQL1 = "SELECT  圖片  FROM  客戶會議附件 " _
       & " WHERE  (流水號 LIKE N'" & 流水號 & "') " _
       & " ORDER BY  流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶會議附件流水驗證()
        ConnOpen_圖庫SQL()

        SQL1 = "SELECT  流水號  FROM  客戶會議附件 " _
       & " WHERE  (流水號 LIKE '%" & DTP1 & "%') " _
       & " ORDER BY  流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會議附件圖片入系統()
        ConnOpen_圖庫SQL()

        ' The INSERT…SELECT takes its bytes from @binary_file, which this method does not add.
        ' That parameter has to come from CmdSet_For_dr_pic or the caller before the statement
        ' runs.
        SQL1 = "INSERT INTO 客戶會議附件 (流水號, 訪談編號, 圖片) SELECT N'" & PA1 & "', N'" & 客戶資料表.訪談編號_tb.Text & "', @binary_file"
        CmdSet_For_dr_pic()
    End Sub
    Friend Sub SQL_客戶會議附件刪除()
        ConnOpen_圖庫SQL()
        ' The key comes from 附件編碼1_lb, while the customer-attachment delete reads 附件編碼_lb.
        SQL1 = "DELETE 客戶會議附件  WHERE  (流水號 LIKE  N'" & 客戶資料表.附件編碼1_lb.Text & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶會議內容清單(訪談編號 As String)
        ConnOpen()

        ' 流水號 is returned twice, once as No.
        SQL1 = "SELECT    流水號 AS No,流水號,會議內容
                FROM      客戶資料表_會議內容
                WHERE     訪談編號 LIKE N'" & 訪談編號 & "'
                ORDER BY  流水號 "
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_會議內容修改(會議內容 As String, 流水號 As String)

        ConnOpen()
        SQL1 = "UPDATE   客戶資料表_會議內容 SET 會議內容=@會議內容   WHERE     流水號 LIKE @流水號   "
        參數("@會議內容", 會議內容)
        參數("@流水號", 流水號)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會議內容刪除(流水號 As String)

        ConnOpen()
        SQL1 = "DELETE   客戶資料表_會議內容    WHERE     流水號 LIKE N'" & 流水號 & "'   "
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會議內容流水號()
        ConnOpen()
        ' TOP(1) with a descending sort returns the largest 流水號 in the whole table, not per 訪談編號.
        ' An empty table returns no row.
        SQL1 = "SELECT    TOP(1) 流水號  FROM 客戶資料表_會議內容 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會議內容新增(流水號 As String, 訪談編號 As String, 會議內容 As String)
        ConnOpen()
        ' T-SQL accepts INSERT without INTO. The 流水號 is whatever the caller passes.
        SQL1 = "INSERT  客戶資料表_會議內容 (流水號,訪談編號,會議內容 )  VALUES (@流水號,@訪談編號,@會議內容   ) "
        參數("@流水號", 流水號)
        參數("@訪談編號", 訪談編號)
        參數("@會議內容", 會議內容)
        CmdSet_For_dr()
    End Sub
    '圖片
    Friend Sub SQL_客戶資料附件流水驗證()
        ConnOpen_圖庫SQL()

        SQL1 = "SELECT  流水號  FROM  客戶資料表附件 " _
       & " WHERE  (流水號 LIKE '%" & DTP1 & "%') " _
       & " ORDER BY  流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料附件圖片入系統()
        ConnOpen_圖庫SQL()
        ' Follows the same pattern as SQL_會議附件圖片入系統 but links the row by the customer's 流水號 as
        ' 客戶編號. @binary_file again has to be supplied outside this method.
        SQL1 = "INSERT INTO 客戶資料表附件 (流水號, 客戶編號, 圖片) SELECT N'" & PA1 & "', N'" & 客戶資料表.流水號_tb.Text & "', @binary_file"
        CmdSet_For_dr_pic()

    End Sub
    Friend Sub SQL_客戶資料附件讀取()
        ConnOpen_圖庫SQL()

        SQL1 = "SELECT  圖片  FROM  客戶資料表附件 " _
       & " WHERE  (流水號 LIKE N'" & PA2 & "') " _
       & " ORDER BY  流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料附件刪除()
        ConnOpen_圖庫SQL()
        ' The key comes from 附件編碼_lb and is matched by LIKE as given.
        SQL1 = "DELETE 客戶資料表附件  WHERE  (流水號 LIKE  N'" & 客戶資料表.附件編碼_lb.Text & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_訪談日報表(集團 As String, 洽談物件 As String, YS員工 As String)
        ConnOpen()

        ' 集團, 洽談物件 and YS員工 are spliced in as raw SQL after the date range, in that order, so each
        ' must be empty or a full condition starting with AND. The yyyy/MM/dd strings are fixed
        ' width and zero-padded, so a text 日期 compares in date order, and both end dates are
        ' inclusive.
        SQL1 = "SELECT    客戶訪談資料.流水號 AS 項次, 客戶訪談資料.流水號, 客戶訪談資料.客戶編號, 客戶訪談資料.日期, 客戶訪談資料.洽談時間, 客戶資料表.客戶名稱, 客戶資料表.姓名, 
                          客戶資料表.電話, 客戶資料表.聯繫方式, 客戶訪談資料.地點 AS 洽談方式, 客戶訪談資料.訪談人 AS YS員工, 客戶訪談資料.洽談物件, 客戶訪談資料.訪談內容, 客戶訪談資料.內容追蹤
                FROM      客戶訪談資料 INNER JOIN
                          客戶資料表 ON 客戶訪談資料.客戶編號 = 客戶資料表.流水號
                WHERE    (客戶訪談資料.日期 BETWEEN N'" & Format(訪談日報表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                                    N'" & Format(訪談日報表.結束日期_dtp.Value, "yyyy/MM/dd") & "') " & 集團 & 洽談物件 & YS員工 & "
                          AND   (客戶資料表.客戶名稱 LIKE @關鍵字 OR 客戶資料表.電話 LIKE @關鍵字 OR 
                          客戶資料表.傳真 LIKE @關鍵字 OR 客戶資料表.地址 LIKE @關鍵字 OR 
                          客戶資料表.姓名 LIKE @關鍵字)
                ORDER BY  客戶訪談資料.日期 DESC"
        參數("@關鍵字", "%" & 訪談日報表.關鍵字_tb.Text & "%")
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_業務員類別()
        ConnOpen()

        SQL1 = "SELECT DISTINCT 姓名
                        FROM              使用者權限管理表
                        WHERE         級別 NOT LIKE N'00'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_地址地號類別(製錶 As String)
        ConnOpen()

        ' NOT LIKE N'' drops empty addresses, and rows with a NULL [地址/地號] drop out as well. @製錶
        ' is used as given, so "%" lists the addresses of every author.
        SQL1 = "SELECT DISTINCT [地址/地號]
                        FROM              案件摘要總表
                        WHERE          (製錶 LIKE @製錶) AND [地址/地號] NOT LIKE N''"
        參數("@製錶", 製錶)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_集團類別()
        ConnOpen()

        SQL1 = "SELECT DISTINCT 集團
                        FROM              客戶資料表
                        WHERE         集團 NOT LIKE N''"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_洽談物件類別(訪談人 As String)
        ConnOpen()

        ' Gives the distinct non-empty 洽談物件 values recorded for the 訪談人 pattern.
        SQL1 = "SELECT DISTINCT 洽談物件
                        FROM              客戶訪談資料
                        WHERE         洽談物件 NOT LIKE N'' AND  洽談物件 IS NOT NULL AND 訪談人 LIKE @訪談人"
        參數("@訪談人", 訪談人)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶清單()
        ConnOpen()
        ' 訪談編號 is shown as 製表人; it is the column that SQL_客戶資料表新增 fills with gUserName.
        SQL1 = "SELECT    流水號 ,客戶名稱,訪談編號 AS 製表人
                        FROM 客戶資料表
                        ORDER BY 訪談編號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_客戶清單_更新(新員工 As String, 流水號 As String, 客戶名稱 As String)
        ConnOpen()
        ' A row changes only when both 流水號 and 客戶名稱 match the values given. A name that was edited
        ' after the grid loaded leaves the row unchanged.
        SQL1 = "UPDATE 客戶資料表 SET 訪談編號=@新員工  WHERE 流水號 LIKE @流水號 AND 客戶名稱 LIKE @客戶名稱"
        參數("@新員工", 新員工)
        參數("@流水號", 流水號)
        參數("@客戶名稱", 客戶名稱)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_員工清單()
        ConnOpen()
        SQL1 = "SELECT    姓名
                        FROM 使用者權限管理表
                        WHERE 級別 NOT LIKE N'00'"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_摘要表清單()
        ConnOpen()
        SQL1 = "SELECT   單據編號 , [地址/地號],地主,製錶  AS 製表人
                        FROM  案件摘要總表
                        ORDER BY  製錶"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_摘要表清單_更新(新員工 As String, 單據編號 As String, 地主 As String, 地址地號 As String)
        ConnOpen()
        ' Reassigns 製錶 on 案件摘要總表 in the same way, and only when 單據編號, 地主 and [地址/地號] all match.
        SQL1 = "UPDATE 案件摘要總表 SET 製錶=@新員工  WHERE 單據編號 LIKE @單據編號 AND 地主 LIKE @地主  AND [地址/地號] LIKE @地址地號 "
        參數("@新員工", 新員工)
        參數("@單據編號", 單據編號)
        參數("@地主", 地主)
        參數("@地址地號", 地址地號)
        CmdSet_For_dr()
    End Sub

End Module
