''' <summary>
''' Holds the SQL for the personnel screens: the organization tree, ID cards, leave, overtime,
''' public holidays, punch records and monthly attendance. Each routine follows the SQL_Module
''' sequence: ConnOpen (or ConnOpen_圖庫SQL for the picture tables), set SQL1, queue values with 參數,
''' then CmdSet_For_dr or CmdSet_For_DGV. Inputs come either from shared module fields the caller
''' fills first, or straight from controls on forms such as 休假申請, 加班申請 and 加班審核, so those forms must
''' hold the intended values at call time. Results stay in the shared dr or da, and the caller must
''' use them before the next routine reopens the connection and closes dr.
''' </summary>
Module SQL_人事系統管理
    ''' <summary>
    ''' Leaves the 級別 row for the name in PA47 open in dr; LIKE with no wildcard acts as an equality
    ''' test unless the name itself contains % or _.
    ''' </summary>
    Friend Sub SQL_系統組織結_級別讀取()
        ConnOpen()
        SQL1 = "SELECT 級別 FROM 使用者權限管理表 WHERE (姓名 LIKE N'" & PA47 & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_單位主管1()
        SQL_系統組織結_級別讀取()
        ' With no matching row PA46 keeps whatever it held before, and that text is spliced into
        ' the CAST(級別 AS int) < comparison below. For example, PA46 = 05 admits levels 01 to 04,
        ' while 00 is removed by its own NOT LIKE test.
        If dr.Read Then
            PA46 = dr("級別")
        End If
        ' This ConnOpen closes the level reader, which is why the level has to be copied into PA46
        ' first.
        ConnOpen()
        ' Returns the people linked to the user's 職稱 in 系統跨部門權限表 with 授權 = 1, excluding the user,
        ' whose numeric level is below PA46, sorted by level.
        SQL1 = "SELECT  QQ.姓名 AS 主管, QQ.級別, QQ.職稱
                FROM    使用者權限管理表 INNER JOIN  系統跨部門權限表 ON 使用者權限管理表.職稱 = 系統跨部門權限表.職稱 INNER JOIN
                       (SELECT  姓名, 級別, 職稱  FROM  使用者權限管理表 AS 使用者權限管理表_1  WHERE  (CAST(級別 AS int) < " & PA46 & ") AND (級別 NOT LIKE '00')) AS QQ ON 
                        系統跨部門權限表.姓名 = QQ.姓名
                WHERE  (使用者權限管理表.姓名 LIKE N'" & PA47 & "') AND (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'" & PA47 & "') AND 使用者權限管理表.CC63 = 0
                ORDER BY QQ.級別"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' Names ending in NA or starting with 9 are dropped; the 處, 課 and 組 queries below apply the
    ''' same two filters.
    ''' </summary>
    Friend Sub SQL_系統組織結構圖_部門()
        ConnOpen()
        SQL1 = "SELECT 部門 FROM HX部門清單 WHERE (部門 NOT LIKE N'%NA') AND (部門 NOT LIKE N'9%') ORDER BY 部門"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_部門_人員()
        ConnOpen()
        ' Only people whose 處別, 課別 and 組別 are exactly 00.NA, 000.NA and 0000.NA are returned, so
        ' anyone assigned to a 處 is left to the 處別 query.
        SQL1 = "SELECT  姓名 FROM  使用者權限管理表 WHERE (部門 LIKE N'" & PA & "') AND (處別 LIKE N'00.NA') AND (課別 LIKE N'000.NA') AND (組別 LIKE N'0000.NA') AND CC63 = 0"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_處別()
        ConnOpen()
        ' GROUP BY returns each 處 once, even when many rows of HX職稱清單 share it.
        SQL1 = "SELECT 處 FROM HX職稱清單 WHERE (部 LIKE N'" & PA & "') AND (處 NOT LIKE N'%NA') AND (處 NOT LIKE N'9%') GROUP BY   處 ORDER BY   處"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_處別1()
        ConnOpen()
        ' Same as 處別 but with no 部 filter, so every department's 處 values come back.
        SQL1 = "SELECT 處 FROM HX職稱清單 WHERE (處 NOT LIKE N'%NA') AND (處 NOT LIKE N'9%')  GROUP BY 處 ORDER BY   處"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_處別_人員()
        ConnOpen()
        ' Matches on 處別 alone, so 部門 is not checked; people who have a 課別 or 組別 set are left to
        ' the lower levels.
        SQL1 = "SELECT  姓名 FROM  使用者權限管理表 WHERE (處別 LIKE N'" & PA & "') AND (課別 LIKE N'000.NA') AND (組別 LIKE N'0000.NA') AND CC63 = 0"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_課別()
        ConnOpen()
        ' Needs the department in PA and the 處 in PA1, both set by the caller beforehand.
        SQL1 = "SELECT 課 FROM HX職稱清單 WHERE (部 LIKE N'" & PA & "') AND (處 LIKE N'" & PA1 & "') AND (課 NOT LIKE N'%NA') AND (課 NOT LIKE N'9%') GROUP BY   課 ORDER BY   課"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_課別1()
        ConnOpen()
        ' All 課 values across every department and 處.
        SQL1 = "SELECT 課 FROM HX職稱清單 WHERE (課 NOT LIKE N'%NA') AND (課 NOT LIKE N'9%') GROUP BY   課 ORDER BY   課"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_課別_人員()
        ConnOpen()
        ' Keeps only people with no 組別, mirroring the 部門 and 處別 person queries.
        SQL1 = "SELECT  姓名 FROM  使用者權限管理表 WHERE (課別 LIKE N'" & PA & "') AND (組別 LIKE N'0000.NA') AND CC63 = 0"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_組別()
        ConnOpen()
        ' The 部, 處 and 課 come from PA, PA1 and PA2, so all three must be set before the call.
        SQL1 = "SELECT 組 FROM HX職稱清單 
                WHERE (部 LIKE N'" & PA & "') AND (處 LIKE N'" & PA1 & "') AND (課 LIKE N'" & PA2 & "')  AND (組 NOT LIKE N'%NA') AND (組 NOT LIKE N'9%') GROUP BY   組 ORDER BY   組"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_組別1()
        ConnOpen()
        ' All 組 values with no parent filter.
        SQL1 = "SELECT 組 FROM HX職稱清單 WHERE (組 NOT LIKE N'%NA') AND (組 NOT LIKE N'9%') GROUP BY 組 ORDER BY 組"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_組別_人員()
        ConnOpen()
        ' The lowest level, so there is no further placeholder filter.
        SQL1 = "SELECT  姓名 FROM  使用者權限管理表 WHERE (組別 LIKE N'" & PA & "') AND CC63 = 0"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_人員()
        ConnOpen()
        ' Four OR-joined blocks repeat the same exclusions and differ only in which HX職稱清單 column
        ' (部, 處, 課 or 組) is compared with PA, so a single value in PA finds people at any level.
        ' AND binds tighter than OR, so each block stands alone. GROUP BY 姓名 keeps each name once
        ' before the join, and the outer query keeps only CC63 = 0 rows, sorted by 級別.
        SQL1 = "SELECT      使用者權限管理表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別, 使用者權限管理表.部門, 
                            使用者權限管理表.處別, 使用者權限管理表.課別, 使用者權限管理表.組別, 
                            使用者權限管理表.帳號
                FROM              使用者權限管理表 INNER JOIN
                                (SELECT            系統跨部門權限表.姓名
                                  FROM             系統跨部門權限表 INNER JOIN
                                                   HX職稱清單 ON 系統跨部門權限表.職稱 = HX職稱清單.職稱
                                  WHERE           (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'NA') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'張志明') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'WANG DA MING') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%test%') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%測試%') AND 
                                                  (HX職稱清單.部 LIKE N'" & PA & "') OR
                                                  (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'NA') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'張志明') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'WANG DA MING') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%test%') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%測試%') AND 
                                                  (HX職稱清單.處 LIKE N'" & PA & "') OR
                                                  (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'NA') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'張志明') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'WANG DA MING') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%test%') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%測試%') AND 
                                                  (HX職稱清單.課 LIKE N'" & PA & "') OR
                                                  (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'NA') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'張志明') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'WANG DA MING') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%test%') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%測試%') AND 
                                                  (HX職稱清單.組 LIKE N'" & PA & "')
                GROUP BY   系統跨部門權限表.姓名) AS QQQ ON 使用者權限管理表.姓名 = QQQ.姓名
                WHERE      使用者權限管理表.CC63 = 0
                ORDER BY   使用者權限管理表.級別"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_人員ID卡系統配置設定_清單()
        ConnOpen()
        ' Val of the login level decides the scope. For example, 01 gives 1 and sees every CC63 =
        ' 0 row, while 02 gives 2 and also requires CC24 = 0.
        If (Val(登入人級別) <= 1) Then
            SQL1 = "SELECT 姓名, 帳號, 部門, 課別, 組別, 職稱, ID卡號 FROM 使用者權限管理表 WHERE CC63 = 0 ORDER BY 職稱"
        Else
            SQL1 = "SELECT 姓名, 帳號, 部門, 課別, 組別, 職稱, ID卡號 FROM 使用者權限管理表 WHERE CC24 = 0 AND CC63 = 0 ORDER BY 職稱"
        End If
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_人員ID卡系統配置設定_配卡()
        ConnOpen()
        ' UPDATE statements also go through CmdSet_For_dr: ExecuteReader runs the statement, and
        ' dr ends up with no rows. Only rows matching both 帳號 and 姓名 change.
        SQL1 = "UPDATE 使用者權限管理表 SET ID卡號 = N'" & PA42 & "' " & " WHERE (帳號 = N'" & PA43 & "') AND (姓名 = N'" & PA44 & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_人員ID卡系統配置設定_驗證()
        ConnOpen()
        ' Any row read from dr means the number in PA42 is already stored.
        SQL1 = "SELECT ID卡號 FROM 使用者權限管理表 WHERE (ID卡號 LIKE N'" & PA42 & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統帳號確認()
        ConnOpen()
        ' Any row read from dr means the account in PA32 exists.
        SQL1 = "SELECT 帳號 FROM 使用者權限管理表 WHERE (帳號 LIKE N'" & PA32 & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_考勤明細表_人員()
        ConnOpen()
        ' SQL2 is spliced in right after the 級別 filter, so it must be empty or begin with its own
        ' AND or OR clause. Rows are ordered by CC63 first, then by account.
        SQL1 = "SELECT  密碼 AS [No.], 帳號, 姓名, CC63 AS 離職, 月薪, 時薪, 主管加級, 職務加級, 勞保費, 健保費, 到職日, CC18 
                FROM    使用者權限管理表  WHERE 級別 NOT LIKE N'00' " & SQL2 & " ORDER BY CC63, 帳號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_國定假日設定_月份考勤()
        ConnOpen()
        ' The employee number is a parameter, but the year and month are spliced in as PA1/PA2
        ' followed by %. The LEFT JOIN keeps every calendar day of the month, with empty leave
        ' columns on days without a request.
        SQL1 = "SELECT      萬年曆.日期, 萬年曆.星期, AA.請假類別, AA.事由, AA.是否生效, AA.核准人, AA.核准日期, AA.圖片資料庫, AA.圖片編號, AA.申請時數, AA.申請時間
                FROM             萬年曆 LEFT OUTER JOIN
                                (SELECT           員工編號, 日期, 請假類別, 事由, 是否生效, 核准人, 核准日期, 圖片資料庫, 圖片編號, 申請時數, 申請時間
                                 FROM             人事請假單
                                 WHERE           (員工編號 LIKE @員工編號) AND (日期 LIKE N'" & PA1 & "/" & PA2 & "%')) AS AA ON 萬年曆.日期 = AA.日期
                WHERE          (萬年曆.日期 LIKE N'" & PA1 & "/" & PA2 & "%')
                ORDER BY   萬年曆.日期"
        參數("@員工編號", PA)
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_考勤明細表_讀取編號()
        ConnOpen()
        ' gUserName is bound as a parameter but compared with LIKE, so any wildcard it contains
        ' still matches.
        SQL1 = "SELECT 帳號 FROM 使用者權限管理表 WHERE (姓名 LIKE @姓名)"
        參數("@姓名", gUserName)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_離職復職()
        ConnOpen()
        ' Sets CC63 to the value in PA for every row whose 姓名 equals the name on 到離職管理.
        SQL1 = "UPDATE 使用者權限管理表 SET CC63 = @CC63 WHERE (姓名 = @姓名)"
        參數("@CC63", PA)
        參數("@姓名", 到離職管理.申請人_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_申請新增1()
        ConnOpen()
        ' 是否生效 is fixed to 申請中; the other four values are read from 到離職管理's controls at call time.
        SQL1 = "INSERT INTO 人事請假單  (員工編號, 日期, 請假類別,事由,是否生效)
                VALUES (@員工編號,@日期,
                 @請假類別 , @事由,'申請中')"
        參數("@員工編號", 到離職管理.員工編號_tb.Text)
        參數("@日期", 到離職管理.特假日期_tb.Text)
        參數("@請假類別", 到離職管理.請假類別_cb.Text)
        參數("@事由", 到離職管理.事由_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_申請刪除1()
        ConnOpen()
        ' Deletes by date and employee only, so every leave row of that person on that day goes,
        ' whatever its type.
        SQL1 = "DELETE FROM  人事請假單  WHERE 日期 = @日期 AND 員工編號 = @員工編號"
        參數("@日期", 到離職管理.特假日期_tb.Text)
        參數("@員工編號", 到離職管理.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_休假統計()
        ConnOpen()
        ' The CASE folds leave types into five named buckets plus 其他. GROUP BY repeats the whole
        ' CASE because SQL Server cannot group by a select alias. 天數 counts rows and 總時數 sums 申請時數
        ' as DECIMAL(10, 1). Only approved rows count, and Left(PA1, 4) keeps just the year part,
        ' so the whole year is counted whichever month PA1 carries.
        SQL1 = "SELECT          CASE WHEN 請假類別 = '特休' THEN '特休' WHEN 請假類別 = '事假' THEN '事假' WHEN 請假類別 = '病假' THEN '病假'
                                     WHEN 請假類別 = '婚假' THEN '婚假' WHEN 請假類別 = '喪假' THEN '喪假' ELSE '其他' END AS 假別, COUNT(*) AS 天數, 
                                          SUM(CAST(申請時數 AS DECIMAL(10, 1))) AS 總時數
                FROM       人事請假單
                WHERE     (請假類別 NOT LIKE '國定假日') AND (請假類別 NOT LIKE '未到') AND (請假類別 NOT LIKE '離職') AND 
                          (是否生效 LIKE '已核准') AND (員工編號 LIKE @員工編號) AND (日期 LIKE '" & Left(PA1, 4) & "%')
                GROUP BY   CASE WHEN 請假類別 = '特休' THEN '特休' WHEN 請假類別 = '事假' THEN '事假' WHEN 請假類別 = '病假' THEN '病假'
                                WHEN 請假類別 = '婚假' THEN '婚假' WHEN 請假類別 = '喪假' THEN '喪假' ELSE '其他' END"
        參數("@員工編號", PA)
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_請假圖()
        ' Reads from the picture database, not the main one; the serial number comes from PA2.
        ConnOpen_圖庫SQL()
        SQL1 = "SELECT 圖片 FROM 請假圖片庫 WHERE 流水號 LIKE @流水號"
        參數("@流水號", PA2)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_請假申請讀取()
        ConnOpen()
        ' Any row read from dr means a leave entry for that employee and date already exists.
        SQL1 = "SELECT 員工編號 FROM 人事請假單 WHERE 日期 = @日期 AND 員工編號 = @員工編號"
        參數("@日期", 休假申請.特假日期_tb.Text)
        參數("@員工編號", 休假申請.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_請假申請修改()
        ConnOpen()
        ' Rewrites every editable field of the one request keyed by date and employee; 是否生效 and
        ' the approval fields are left untouched.
        SQL1 = "UPDATE  人事請假單  SET   請假類別= @請假類別,事由= @事由, 
                        圖片資料庫 = @圖片資料庫, 圖片編號 = @圖片編號, 
                        申請時數 = @申請時數
                Where   日期 = @日期 AND 員工編號 = @員工編號"
        參數("@請假類別", 休假申請.請假類別_cb.Text)
        參數("@事由", 休假申請.事由_tb.Text)
        參數("@圖片資料庫", 休假申請.資料指定圖庫_tb.Text)
        參數("@圖片編號", 休假申請.圖片流水號_tb.Text)
        參數("@申請時數", 休假申請.請休假時數_cb.Text)
        參數("@日期", 休假申請.特假日期_tb.Text)
        參數("@員工編號", 休假申請.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_請假申請新增()
        ConnOpen()
        ' 申請時間 is today's date formatted as yyyy/MM/dd and spliced in; 是否生效 starts as 申請中, and
        ' everything else is bound from 休假申請.
        SQL1 = "INSERT INTO 人事請假單  ( 員工編號, 日期, 請假類別,事由,是否生效, 圖片資料庫, 圖片編號, 申請時數, 申請時間)
                VALUES (@員工編號,@日期,
                        @請假類別 , @事由,'申請中', 
                        @圖片資料庫, @圖片編號, 
                        @申請時數, N'" & Format(Today, "yyyy/MM/dd") & "')"
        參數("@員工編號", 休假申請.員工編號_tb.Text)
        參數("@日期", 休假申請.特假日期_tb.Text)
        參數("@請假類別", 休假申請.請假類別_cb.Text)
        參數("@事由", 休假申請.事由_tb.Text)
        參數("@圖片資料庫", 休假申請.資料指定圖庫_tb.Text)
        參數("@圖片編號", 休假申請.圖片流水號_tb.Text)
        參數("@申請時數", 休假申請.請休假時數_cb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_申請刪除()
        ConnOpen()
        ' Same delete as SQL_申請刪除1, but it reads the key from 休假申請.
        SQL1 = "DELETE FROM  人事請假單  WHERE 日期 = @日期 AND 員工編號 = @員工編號"
        參數("@日期", 休假申請.特假日期_tb.Text)
        參數("@員工編號", 休假申請.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_查詢最後一筆圖片編號1()
        ConnOpen_圖庫SQL()
        ' TOP(1) with DESC yields the highest 流水號; on an empty table dr simply has no row.
        SQL1 = "SELECT TOP(1) 流水號 FROM 請假圖片庫 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_修改請假圖()
        ConnOpen_圖庫SQL()
        ' CmdSet_For_dr_pic adds @binary_file from the file at PA49, so PA49 must name the image
        ' before the call.
        SQL1 = "UPDATE 請假圖片庫 SET 圖片 = @binary_file WHERE 流水號 = @流水號"
        參數("@流水號", 休假申請.圖片流水號_tb.Text)
        CmdSet_For_dr_pic()
    End Sub
    Friend Sub SQL_新增請假圖()
        ConnOpen_圖庫SQL()
        ' INSERT … SELECT takes the same two parameters as the update above.
        SQL1 = "INSERT INTO 請假圖片庫 (流水號, 圖片) SELECT @流水號, @binary_file"
        參數("@流水號", 休假申請.圖片流水號_tb.Text)
        CmdSet_For_dr_pic()
    End Sub
    Friend Sub SQL_休假申請()
        ConnOpen()
        ' Lists every request not yet 已核准. The inner joins drop any request whose date is not in
        ' 萬年曆 or whose employee number matches no account.
        SQL1 = "SELECT 使用者權限管理表.姓名, 人事請假單.員工編號 AS 編號, 人事請假單.日期, 萬年曆.星期, 人事請假單.請假類別, 
                       人事請假單.事由, 人事請假單.是否生效, 人事請假單.核准人, 人事請假單.核准日期, 圖片資料庫, 圖片編號, 人事請假單.申請時數, 人事請假單.申請時間
                FROM   人事請假單 INNER JOIN
                       萬年曆 ON 人事請假單.日期 = 萬年曆.日期 INNER JOIN
                       使用者權限管理表 ON 人事請假單.員工編號 = 使用者權限管理表.帳號
                WHERE (人事請假單.是否生效 NOT LIKE N'已核准')
                ORDER BY 使用者權限管理表.姓名, 人事請假單.日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_核准修改()
        ConnOpen()
        ' The approver is the logged-in gUserName, the date is DTP and the new status is PA.
        SQL1 = "UPDATE  人事請假單  SET   核准人= @核准人,核准日期= @核准日期,是否生效= @是否生效
                Where 日期 = @日期 AND 員工編號 = @員工編號"
        參數("@核准人", gUserName)
        參數("@核准日期", DTP)
        參數("@是否生效", PA)
        參數("@日期", 休假核准.請假日期_tb.Text)
        參數("@員工編號", 休假核准.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_休假清單()
        ConnOpen()
        ' Both filters use LIKE: @年月 is PA1 and PA2 joined by a slash with a trailing %, so one
        ' month matches. Rows are sorted by name and then newest date first.
        SQL1 = "SELECT 使用者權限管理表.姓名, 人事請假單.員工編號 AS 編號, 人事請假單.日期, 萬年曆.星期, 人事請假單.請假類別, 
                       人事請假單.事由, 人事請假單.是否生效, 人事請假單.核准人, 人事請假單.核准日期, 人事請假單.圖片資料庫, 
                       人事請假單.圖片編號, 人事請假單.申請時數
                FROM   人事請假單 INNER JOIN
                       萬年曆 ON 人事請假單.日期 = 萬年曆.日期 INNER JOIN
                       使用者權限管理表 ON 人事請假單.員工編號 = 使用者權限管理表.帳號
                WHERE (人事請假單.請假類別 NOT LIKE N'國定假日') AND (人事請假單.請假類別 NOT LIKE N'未到') AND 
                      (人事請假單.請假類別 NOT LIKE N'離職')  AND (人事請假單.員工編號 LIKE @員工編號) AND (人事請假單.日期 LIKE @年月)
                ORDER BY 使用者權限管理表.姓名, 人事請假單.日期 DESC"
        參數("@員工編號", PA)
        參數("@年月", PA1 & "/" & PA2 & "%")
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_休假申請明細_刪除()
        ConnOpen()
        ' Unlike the other leave deletes, the type must match too, so other leave types on the
        ' same day survive.
        SQL1 = "DELETE 人事請假單 
                WHERE (員工編號 = @員工編號 AND 
                       日期 = @日期 AND 請假類別 = @請假類別)"
        參數("@員工編號", 休假歷史紀錄.員工編號_tb.Text)
        參數("@日期", 休假歷史紀錄.請假日期_tb.Text)
        參數("@請假類別", 休假歷史紀錄.請假類別_cb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_國定假日設定_人員()
        ConnOpen()
        ' The LEFT JOIN to punch records repeats each person once per punch, and GROUP BY
        ' collapses those back to one row per account. SQL2 is spliced after the level filter, as
        ' in the attendance person list.
        SQL1 = "SELECT     使用者權限管理表.帳號 AS [No.], 使用者權限管理表.帳號 AS 編號, 使用者權限管理表.姓名
                FROM       使用者權限管理表 LEFT OUTER JOIN
                           ras_AttRecord ON 使用者權限管理表.帳號 = ras_AttRecord.DIN
                WHERE     (使用者權限管理表.級別 NOT LIKE N'00') " & SQL2 & "
                GROUP BY   使用者權限管理表.帳號, 使用者權限管理表.姓名
                ORDER BY   編號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_國定假日設定_查詢()
        ConnOpen()
        ' Existence check only: any row in dr means that employee already has an entry matching
        ' the date pattern in PA1.
        SQL1 = "SELECT 員工編號 FROM 人事請假單 WHERE (員工編號 LIKE N'" & PA & "') AND (日期 LIKE N'" & PA1 & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_國定假日申請()
        ConnOpen()
        ' Inserts one holiday row for the employee in PA; the reason comes from 國定假日設定.TextBox5.
        SQL1 = "INSERT INTO 人事請假單 (員工編號, 日期, 請假類別, 事由, 是否生效) 
                SELECT @員工編號,@日期,@請假類別,@事由,'申請中'"
        參數("@員工編號", PA)
        參數("@日期", 國定假日設定.請假日期_tb.Text)
        參數("@請假類別", 國定假日設定.請假類別_cb.Text)
        參數("@事由", 國定假日設定.TextBox5.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_國定假日核准()
        ConnOpen()
        ' A % is appended to the date, so it works as a prefix match. The approver is the fixed
        ' text 系統設定, and the status becomes 已核准.
        SQL1 = "UPDATE 人事請假單 SET 核准人 = N'系統設定', 核准日期 = @核准日期, 是否生效 = N'已核准' 
                WHERE (員工編號 LIKE @員工編號) AND (日期 LIKE @日期)"
        參數("@核准日期", DTP)
        參數("@員工編號", PA)
        參數("@日期", 國定假日設定.請假日期_tb.Text & "%")
        CmdSet_For_dr()
    End Sub
#Region "加班相關"
    Friend Sub SQL_修改加班圖()
        ConnOpen_圖庫SQL()
        ' Same shape as the leave picture update, but against 加班圖片庫 and keyed by 加班申請's serial
        ' number.
        SQL1 = "UPDATE 加班圖片庫 SET 圖片 = @binary_file WHERE 流水號 = @流水號"
        參數("@流水號", 加班申請.圖片流水號_tb.Text)
        CmdSet_For_dr_pic()
    End Sub
    Friend Sub SQL_新增加班圖()
        ConnOpen_圖庫SQL()
        ' Like 請假圖片庫, the image bytes come from PA49 through CmdSet_For_dr_pic.
        SQL1 = "INSERT INTO 加班圖片庫 (流水號, 圖片) SELECT @流水號, @binary_file"
        參數("@流水號", 加班申請.圖片流水號_tb.Text)
        CmdSet_For_dr_pic()
    End Sub
    Friend Sub SQL_加班圖()
        ConnOpen_圖庫SQL()
        ' The serial number comes from PA2.
        SQL1 = "SELECT 圖片 FROM 加班圖片庫 WHERE 流水號 LIKE @流水號"
        參數("@流水號", PA2)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_加班申請()
        ConnOpen()
        ' Same calendar-based month layout as the leave month query, but against 加班申請單, with the
        ' employee, year and month all spliced in.
        SQL1 = "SELECT      萬年曆.日期, 萬年曆.星期, AA.加班狀態, AA.事由紀錄, AA.是否生效, AA.核准人1, AA.核准日期1, AA.核准人2, AA.核准日期2, AA.圖片資料庫,  AA.圖片編號
                FROM             萬年曆 LEFT OUTER JOIN
                                (SELECT           員工編號, 日期, 加班狀態, 事由紀錄, 是否生效, 核准人1, 核准日期1, 核准人2, 核准日期2, 圖片資料庫, 圖片編號
                                 FROM             加班申請單
                                 WHERE           (員工編號 LIKE N'" & PA & "') AND (日期 LIKE N'" & PA1 & "/" & PA2 & "%')) AS AA ON 萬年曆.日期 = AA.日期
                WHERE          (萬年曆.日期 LIKE N'" & PA1 & "/" & PA2 & "%')
                ORDER BY   萬年曆.日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_加班申請刪除()
        ConnOpen()
        ' Deletes every overtime row of that employee on that date.
        SQL1 = "DELETE FROM  加班申請單  WHERE 日期 = @日期 AND 員工編號 = @員工編號"
        參數("@日期", 加班申請.特假日期_tb.Text)
        參數("@員工編號", 加班申請.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_加班申請新增()
        ConnOpen()
        ' 核准人1 and 核准人2 start as empty strings rather than NULL. This matters for the NOT LIKE
        ' tests in 加班申請明細, because a NULL would fail them and hide the row.
        SQL1 = "INSERT INTO 加班申請單  (員工編號, 日期, 加班狀態, 事由紀錄, 是否生效, 核准人1, 核准人2, 圖片資料庫, 圖片編號)
                VALUES (@員工編號,@日期,
                        @加班狀態 , @事由紀錄,'申請中', N'', N'', @圖片資料庫, 
                        @圖片編號)"
        參數("@員工編號", 加班申請.員工編號_tb.Text)
        參數("@日期", 加班申請.特假日期_tb.Text)
        參數("@加班狀態", 加班申請.請假類別_cb.Text)
        參數("@事由紀錄", 加班申請.事由_tb.Text)
        參數("@圖片資料庫", 加班申請.資料指定圖庫_tb.Text)
        參數("@圖片編號", 加班申請.圖片流水號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_加班申請修改()
        ConnOpen()
        ' 是否生效 and the approval columns are left as they are.
        SQL1 = "UPDATE 加班申請單 SET 加班狀態 = @加班狀態, 事由紀錄 = @事由紀錄, 圖片資料庫 = @圖片資料庫, 
                                      圖片編號 = @圖片編號
                WHERE  日期 = @日期 AND 員工編號 = @員工編號"
        參數("@加班狀態", 加班申請.請假類別_cb.Text)
        參數("@事由紀錄", 加班申請.事由_tb.Text)
        參數("@圖片資料庫", 加班申請.資料指定圖庫_tb.Text)
        參數("@圖片編號", 加班申請.圖片流水號_tb.Text)
        參數("@日期", 加班申請.特假日期_tb.Text)
        參數("@員工編號", 加班申請.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_加班申請查詢()
        ConnOpen()
        ' Any row in dr means an overtime request for that employee and date already exists.
        SQL1 = "SELECT  員工編號, 日期  FROM  加班申請單
                WHERE  (員工編號 = @員工編號 AND 日期 = @日期)"
        參數("@員工編號", 加班申請.員工編號_tb.Text)
        參數("@日期", 加班申請.特假日期_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_加班申請明細()
        ConnOpen()
        ' Lists pending requests whose 核准人1 is not the current user and where at least one
        ' approver does not start with 未准. A new row with both approvers empty passes both tests.
        ' The LEFT JOIN keeps requests whose employee has no account, with an empty 姓名.
        SQL1 = "SELECT      使用者權限管理表.姓名, 加班申請單.員工編號, 加班申請單.日期, 萬年曆.星期, 萬年曆.下診, 加班申請單.加班狀態, 
                            加班申請單.事由紀錄, 加班申請單.核准人1, 加班申請單.核准日期1, 加班申請單.核准人2, 加班申請單.核准日期2, 
                            加班申請單.是否生效, 加班申請單.圖片資料庫, 加班申請單.圖片編號
                FROM        加班申請單 INNER JOIN
                            萬年曆 ON 加班申請單.日期 = 萬年曆.日期 LEFT OUTER JOIN
                            使用者權限管理表 ON 加班申請單.員工編號 = 使用者權限管理表.帳號
                WHERE       (加班申請單.核准人1 NOT LIKE @姓名) AND (加班申請單.是否生效 LIKE N'申請中') AND
                            ((加班申請單.核准人1 NOT LIKE N'未准%') OR
                            (加班申請單.核准人2 NOT LIKE N'未准%'))
                ORDER BY 加班申請單.日期, 加班申請單.員工編號"
        參數("@姓名", gUserName)
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_加班申請清單()
        ConnOpen()
        ' LIKE N'%核准' matches every status that ends in 核准, so both 已核准 and 未核准 rows appear; PA
        ' supplies the date prefix.
        SQL1 = "SELECT      使用者權限管理表.姓名, 加班申請單.員工編號, 加班申請單.日期, 萬年曆.星期, 萬年曆.下診, 加班申請單.加班狀態, 
                            加班申請單.事由紀錄, 加班申請單.核准人1, 加班申請單.核准日期1, 加班申請單.核准人2, 加班申請單.核准日期2, 
                            加班申請單.是否生效, 加班申請單.圖片資料庫, 加班申請單.圖片編號
                FROM        加班申請單 INNER JOIN
                            萬年曆 ON 加班申請單.日期 = 萬年曆.日期 LEFT OUTER JOIN
                            使用者權限管理表 ON 加班申請單.員工編號 = 使用者權限管理表.帳號
                WHERE      (加班申請單.是否生效 LIKE N'%核准') AND 加班申請單.日期 LIKE N'" & PA & "%'
                ORDER BY    加班申請單.員工編號, 加班申請單.日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_加班審核核准()
        ConnOpen()
        ' The status comes from PA, and the two approval dates from PA1 and PA2. The date and
        ' employee are parameters but compared with LIKE.
        SQL1 = "UPDATE  加班申請單 SET  核准人1 = @核准人1,  核准人2 = @核准人2, 是否生效 = @是否生效, 
                                        核准日期1 = @核准日期1, 核准日期2 = @核准日期2
                WHERE 日期 LIKE @日期 AND 員工編號 LIKE @員工編號"
        參數("@核准人1", 加班審核.審核人1_tb.Text)
        參數("@核准人2", 加班審核.審核人2_tb.Text)
        參數("@是否生效", PA)
        參數("@核准日期1", PA1)
        參數("@核准日期2", PA2)
        參數("@日期", 加班審核.特假日期_tb.Text)
        參數("@員工編號", 加班審核.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_加班審核未准()
        ConnOpen()
        ' Both approver names get the prefix 未准-, for example 審核人1 王 becomes 未准-王, which is the
        ' prefix that 加班申請明細 tests. 核准日期1 becomes today and 核准日期2 is cleared.
        SQL1 = "UPDATE  加班申請單 SET  核准人1 = @核准人1,  核准人2 = @核准人2, 是否生效 = N'未核准', 
                                        核准日期1 = N'" & Format(Today, "yyyy/MM/dd") & "', 核准日期2 = N''
                WHERE 日期 LIKE @日期 AND 員工編號 LIKE @員工編號"
        參數("@核准人1", "未准-" & 加班審核.審核人1_tb.Text)
        參數("@核准人2", "未准-" & 加班審核.審核人2_tb.Text)
        參數("@日期", 加班審核.特假日期_tb.Text)
        參數("@員工編號", 加班審核.員工編號_tb.Text)
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_查詢最後一筆圖片編號()
        ConnOpen_圖庫SQL()
        ' Highest overtime picture serial, read from the first row of dr.
        SQL1 = "SELECT TOP(1) 流水號 FROM 加班圖片庫 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub
#End Region
    Friend Sub SQL_排班系統_月份()
        ConnOpen()
        ' 星期 is selected a second time under the name 休假, so the grid gets that column straight
        ' from the query.
        SQL1 = "SELECT  日期, 星期, 星期 AS 休假   FROM  萬年曆  WHERE  (日期 LIKE N'" & PA1 & "/" & PA2 & "%') ORDER BY 日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_人員動態_日曆(ByVal 日期 As String)
        ConnOpen()
        ' 日期 is spliced into a LIKE, so a pattern can cover several days. DISTINCT removes
        ' repeated name, type and status rows, and the LEFT JOIN keeps leave rows that have no
        ' account, with an empty 姓名.
        SQL1 = "SELECT  DISTINCT  使用者權限管理表.姓名, 人事請假單.請假類別 AS 假別, 人事請假單.是否生效 AS 生效
                FROM    人事請假單 LEFT OUTER JOIN
                        使用者權限管理表 ON 人事請假單.員工編號 = 使用者權限管理表.帳號
                WHERE  (人事請假單.日期 LIKE N'" & 日期 & "')"
        CmdSet_For_DGV()
    End Sub
#Region "打卡時間修正"
    Friend Sub SQL_時間修改()
        ConnOpen()
        ' PA3 becomes the new Clock text, and PA4 is spliced unquoted as the row ID, so it has to
        ' be numeric text.
        SQL1 = "UPDATE ras_AttRecord SET Clock = N'" & PA3 & "' WHERE ID = " & PA4 & ""
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_時間刪除()
        ConnOpen()
        ' Removes the single punch whose ID is in PA4.
        SQL1 = "DELETE ras_AttRecord  WHERE ID = " & PA4 & ""
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_考勤表ID查詢()
        ConnOpen()
        ' IDs newest first, so the first row read from dr holds the largest ID.
        SQL1 = "SELECT  ID FROM ras_AttRecord ORDER BY ID DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_時間新增(ByVal ID As String)
        ConnOpen()
        ' Here PA4 fills DIN rather than the row ID used by 時間修改, and PA3 fills Clock. Today is
        ' turned into text by concatenation, so its format follows the current culture.
        SQL1 = "INSERT INTO ras_AttRecord (ID, DN, DIN, Clock, VerifyMode, Action, AttTypeId, CollectDate, JobCode, Antipassback, LastUpdatedUID, 
                            LastUpdatedDate, Remark) 
                VALUES (N'" & ID & "', '1', N'" & PA4 & "', N'" & PA3 & "', N'0', N'1', N'H01', N'" & Today & "', 0, 0, 0, N'" & Today & "', N'')"
        CmdSet_For_dr()
    End Sub
#End Region
    Friend Sub SQL_考勤明細表_月份考勤()
        ConnOpen()
        ' Many columns are the same 萬年曆 星期 or 下診 value repeated under attendance column names, so
        ' the grid has those columns from the query. The leave (AA) and overtime (BB) subqueries
        ' are both LEFT JOINed on the date, so a day with two leave rows appears twice.
        SQL1 = "SELECT   萬年曆.日期, 萬年曆.星期, AA.請假類別 AS 休假類別, AA.事由 AS 假期內容, AA.是否生效, AA.核准人, AA.核准日期, 
                         萬年曆.星期 AS 班別判斷, 萬年曆.星期 AS 一段上班, 萬年曆.星期 AS 一段下班, 萬年曆.星期 AS 休息1, 
                         萬年曆.星期 AS 二段上班, 萬年曆.星期 AS 二段下班, 萬年曆.星期 AS 休息2, 萬年曆.星期 AS 加班上班, 
                         萬年曆.星期 AS 加班下班, 萬年曆.星期 AS 一段工時, 萬年曆.星期 AS 二段工時, 萬年曆.星期 AS 加班工時, 
                         萬年曆.星期 AS 一段加班, 萬年曆.星期 AS 二段加班, 萬年曆.下診 AS 半天, 萬年曆.下診 AS 班別, 萬年曆.下診 AS 最後下診, 
                         BB.申請狀態, BB.加班狀態, AA.申請時數
                FROM     萬年曆  LEFT OUTER JOIN
                        (SELECT 員工編號, 日期, 請假類別, 事由, 是否生效, 核准人, 核准日期, 申請時數
                         FROM   人事請假單
                         WHERE (員工編號 LIKE N'" & PA & "') AND (日期 LIKE N'" & PA1 & "/" & PA2 & "%')) AS AA ON 萬年曆.日期 = AA.日期 LEFT OUTER JOIN
                        (SELECT 員工編號, 日期, 加班狀態, 是否生效 AS 申請狀態
                         FROM   加班申請單
                         WHERE (員工編號 LIKE N'" & PA & "') AND (日期 LIKE N'" & PA1 & "/" & PA2 & "%')) AS BB ON 萬年曆.日期 = BB.日期
                WHERE   (萬年曆.日期 LIKE N'" & PA1 & "/" & PA2 & "%')
                ORDER BY 萬年曆.日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_休假統計1()
        ConnOpen()
        ' Unlike SQL_休假統計, this keeps 未到 and 離職 as their own buckets and does not require 已核准.
        ' Left(PA1, 7) keeps the first seven characters, so the period is narrower than the
        ' four-character year match.
        SQL1 = "SELECT          CASE WHEN 請假類別 = '特休' THEN '特休' WHEN 請假類別 = '事假' THEN '事假' WHEN 請假類別 = '病假' THEN '病假'
                                     WHEN 請假類別 = '婚假' THEN '婚假' WHEN 請假類別 = '喪假' THEN '喪假' WHEN 請假類別 = '未到' THEN '未到'
                                     WHEN 請假類別 = '離職' THEN '離職' ELSE '其他' END AS 假別, COUNT(*) AS 天數, 
                                          SUM(CAST(申請時數 AS DECIMAL(10, 1))) AS 總時數
                FROM       人事請假單
                WHERE     (請假類別 NOT LIKE '國定假日') AND (員工編號 LIKE '" & PA & "') AND (日期 LIKE '" & Left(PA1, 7) & "%')
                GROUP BY   CASE WHEN 請假類別 = '特休' THEN '特休' WHEN 請假類別 = '事假' THEN '事假' WHEN 請假類別 = '病假' THEN '病假'
                                WHEN 請假類別 = '婚假' THEN '婚假' WHEN 請假類別 = '喪假' THEN '喪假' WHEN 請假類別 = '未到' THEN '未到' 
                                WHEN 請假類別 = '離職' THEN '離職' ELSE '其他' END"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_考勤明細表_考勤流水()
        ConnOpen()
        ' MONTH and YEAR are compared with text literals, which SQL Server converts to numbers.
        ' Style 120 renders Clock as yyyy-mm-dd hh:mi:ss.
        SQL1 = "SELECT   ID AS [No.], ID, CONVERT(varchar(100), Clock, 120) AS 打卡時間
                FROM     ras_AttRecord
                WHERE   (DIN LIKE '" & PA & "') AND (MONTH(Clock) = N'" & PA2 & "') AND (YEAR(Clock) = N'" & PA1 & "')
                ORDER BY Clock"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_考勤明細表_班別()
        ConnOpen()
        ' ID > 0 leaves out any row with ID 0 or below.
        SQL1 = "SELECT ID, 時段, 上午上班, 一段休息, 下午上班, 二段休息, 加班上班, 時段1, 時段2, 時段3, 時段4, 時段5, 時段6, 時段7, 時段8 
                FROM  時段設定 WHERE ID > 0 ORDER BY ID"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_考勤明細表_打卡讀取_上午上班()
        ConnOpen()
        ' A punch before 03:00 is dated to the previous day through DATEADD, with style 111 giving
        ' yyyy/mm/dd. For example, 01:30 on the 10th is reported under the 9th. Punches from 03:00
        ' to 04:59 are dropped.
        SQL1 = "SELECT 
        CONVERT(varchar(100), Clock, 24) AS 打卡時間, 
         CASE 
            WHEN DATEPART(HOUR, Clock) < 3 THEN 
                CONVERT(varchar(10), DATEADD(DAY, -1, Clock), 111) 
            ELSE 
             CONVERT(varchar(10), Clock, 111) 
         END AS 日期
        FROM 
            ras_AttRecord
        WHERE 
        (DIN LIKE '" & PA & "') 
        AND (MONTH(Clock) = N'" & PA2 & "') 
        AND (YEAR(Clock) = N'" & PA1 & "') 
        AND (
            (CAST(Clock AS TIME) >= '05:00:00') OR 
            (CAST(Clock AS TIME) < '03:00:00')
             )
        ORDER BY 
        Clock"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_考勤明細表_打卡讀取_中午下上班()
        ConnOpen()
        ' Same date shift as the morning query, but the time test keeps nearly every punch,
        ' including those from 03:00 to 04:59.
        SQL1 = "SELECT 
        CONVERT(varchar(100), Clock, 24) AS 打卡時間, 
         CASE 
            WHEN DATEPART(HOUR, Clock) < 3 THEN 
                CONVERT(varchar(10), DATEADD(DAY, -1, Clock), 111) 
            ELSE 
             CONVERT(varchar(10), Clock, 111) 
         END AS 日期
        FROM 
            ras_AttRecord
        WHERE 
        (DIN LIKE '" & PA & "') 
        AND (MONTH(Clock) = N'" & PA2 & "') 
        AND (YEAR(Clock) = N'" & PA1 & "') 
        AND (CAST(Clock AS TIME) <= '23:59:59')
        ORDER BY 
        Clock"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_考勤明細表_打卡讀取_晚上下上班()
        ConnOpen()
        ' Keeps one day, PA3, and only punches from DTPS(2) inclusive up to DTPS(3) exclusive;
        ' both bounds are PA1/PA2/PA3 followed by the time text.
        SQL1 = "SELECT   CONVERT(varchar(100), Clock, 24) AS 打卡時間, CONVERT(varchar(10), Clock, 111) AS 日期
                FROM     ras_AttRecord
                WHERE   (DIN LIKE '" & PA & "') AND (DAY(Clock) = N'" & PA3 & "') AND (MONTH(Clock) = N'" & PA2 & "') AND (YEAR(Clock) = N'" & PA1 & "') AND 
                        (Clock < N'" & PA1 & "/" & PA2 & "/" & PA3 & " " & DTPS(3) & "' AND Clock >= N'" & PA1 & "/" & PA2 & "/" & PA3 & " " & DTPS(2) & "')
                ORDER BY Clock"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_考勤明細表_打卡讀取_加班下班()
        ConnOpen()
        ' The window starts at DTPS(4) on the day built from PA1/PA2/PA3 and ends before 05:00 on
        ' the date in PA4. When PA4 is the following day, the window reaches into the next
        ' morning.
        SQL1 = "SELECT   CONVERT(varchar(100), Clock, 24) AS 打卡時間, CONVERT(varchar(10), Clock, 111) AS 日期
                FROM     ras_AttRecord
                WHERE   (DIN LIKE '" & PA & "') AND (Clock < N'" & PA4 & " 05:00:00' AND Clock >= N'" & PA1 & "/" & PA2 & "/" & PA3 & " " & DTPS(4) & "')
                ORDER BY Clock"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_讀取日期()
        ConnOpen()
        ' Every date and weekday of the month PA1/PA2, in date order.
        SQL1 = "SELECT 日期, 星期 FROM 萬年曆 WHERE   日期 LIKE N'" & PA1 & "/" & PA2 & "%' ORDER BY 日期"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_考勤明細表_年份_下拉()
        ConnOpen()
        ' Years newest first, left in dr.
        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"
        CmdSet_For_dr()
    End Sub
End Module
