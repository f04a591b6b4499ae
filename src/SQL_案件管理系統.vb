Imports System.Data.SqlClient
Imports System.Text.RegularExpressions


''' <summary>
''' Builds the SQL text for cases (案件摘要總表) and their land, building, lease, solar, rent-detail,
''' attachment and repair-order tables. Every routine follows the same pattern: open a connection
''' with ConnOpen or ConnOpen_圖庫SQL, assign the statement to the shared SQL1, then hand off to one
''' of the SQL_Module.CmdSet_* routines. Many routines read form controls on 案件摘要表 or shared values
''' such as DTP1, PA1, PA2 and SQL2 directly, so the form or global must hold the right value before
''' the call.
''' </summary>
Module SQL_案件管理系統


    ''' <summary>
    ''' Filters by category and keyword through bound parameters rather than concatenation. Both
    ''' values are wrapped in %, so an empty PA41 becomes "%%" and matches every category. The
    ''' ISNULL turns a NULL 使用用途 into an empty string, which "%%" still matches. For example, PA40 =
    ''' "中正" returns any case whose address, nearby address, owner, contact or tenant company
    ''' contains that text.
    ''' </summary>
    Friend Sub SQL_案件摘要讀取()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  單據編號, [地址/地號], 地主, 聯絡人, 面積編號, 建坪編號, 使用用途, 土地租期, 租期備註, 土地月租, 每坪月租, 
                        [押金/保證金], 免租興建期, 建期備註, 建照核准日, 取得使用執照日, 太陽_出租人, 太陽_承租人, 太陽_KW數, 
                        太陽_租期, [太陽_租金%], 製錶, 備註, 圖片庫, 保證月, 鄰近地址, 所有權人, 承租公司名, 使用分區, 容積率, 
                        起造人,郵遞區號
                FROM    案件摘要總表
                WHERE   ISNULL(使用用途, N'') LIKE @分類 AND ([地址/地號] LIKE @關鍵字 OR 鄰近地址 LIKE @關鍵字 OR 所有權人 LIKE @關鍵字 OR 聯絡人 LIKE @關鍵字 OR 承租公司名 LIKE @關鍵字)"
        SQL_Module.參數("@分類", "%" & PA41 & "%")
        SQL_Module.參數("@關鍵字", "%" & PA40 & "%")
        SQL_Module.CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Compares the whole address with LIKE and no added wildcards, so only a row with exactly that
    ''' address matches. Any % or _ inside the address still acts as a pattern character.
    ''' </summary>
    Friend Sub SQL_案件摘要驗證(ByVal 地址 As String)
        SQL_Module.ConnOpen()
        SQL1 = "SELECT  [地址/地號]  FROM  案件摘要總表  WHERE  ([地址/地號] LIKE N'" & SQL文字(地址) & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Returns every 單據編號 containing DTP1, newest first by string order, so the first row read is
    ''' the greatest existing number for that DTP1 prefix. The 土地, 建坪, 太陽, 承租 and attachment serial
    ''' routines use the same pattern on their own tables.
    ''' </summary>
    Friend Sub SQL_案件摘要流水()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  單據編號 AS 流水號  FROM  案件摘要總表  WHERE  (單據編號 LIKE '%" & SQL文字(DTP1) & "%')  ORDER BY  單據編號 DESC"
        SQL_Module.CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Creates the case header from the 案件摘要表 controls. VALUES is positional and must stay in the
    ''' same order as the 25 listed columns. 面積編號 and 建坪編號 start empty. Each date pair is stored as
    ''' one "start - end" text. Numeric-up-down values are converted to text with CType. 製錶 records
    ''' gUserName. Columns such as 鄰近地址, 所有權人 and 郵遞區號 are not inserted here; they are written by
    ''' SQL_案件摘要修改.
    ''' </summary>
    Friend Sub SQL_案件摘要新增()

        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO  案件摘要總表 (單據編號, [地址/地號], 地主, 聯絡人, 面積編號, 建坪編號, 使用用途, 土地租期, 租期備註, 土地月租, 每坪月租, 
                                           保證月, [押金/保證金], 免租興建期, 建期備註, 建照核准日, 取得使用執照日, 太陽_出租人, 太陽_承租人, 太陽_KW數, 
                                           太陽_租期, [太陽_租金%], 製錶, 備註, 圖片庫)
                VALUES  (N'" & SQL文字(案件摘要表.流水號_tb.Text) & "', N'" & SQL文字(案件摘要表.地址_tb.Text) & "', N'" & SQL文字(案件摘要表.地主_tb.Text) & "', N'" & SQL文字(案件摘要表.聯絡人_tb.Text) & "', N'', N'', 
                         N'" & SQL文字(案件摘要表.用途_cb.Text) & "', N'" & CType(案件摘要表.土地租期_nud.Value, String) & "', N'" & SQL文字(案件摘要表.租期開始_dtp.Text) & " - " & SQL文字(案件摘要表.租期結束_dtp.Text) & "', 
                         N'" & CType(案件摘要表.土地租金_nud.Value, String) & "', N'" & CType(案件摘要表.月坪租金_nud.Value, String) & "', N'" & SQL文字(案件摘要表.保證月_nud.Text) & "', N'" & SQL文字(案件摘要表.保證金_nud.Text) & "', 
                         N'" & CType(案件摘要表.免租_nud.Value, String) & "', N'" & SQL文字(案件摘要表.免租開始_dtp.Text) & " - " & SQL文字(案件摘要表.免租結束_dtp.Text) & "', N'" & SQL文字(案件摘要表.建照_dtp.Text) & "', 
                         N'" & SQL文字(案件摘要表.執照_dtp.Text) & "', N'" & SQL文字(案件摘要表.太_出租_tb.Text) & "', N'" & SQL文字(案件摘要表.太_承租_tb.Text) & "', N'" & SQL文字(案件摘要表.KW數_tb.Text) & "', 
                         N'" & SQL文字(案件摘要表.太陽開始_dtp.Text) & " - " & SQL文字(案件摘要表.太陽結束_dtp.Text) & "', N'" & SQL文字(案件摘要表.太_租金比_tb.Text) & "', N'" & SQL文字(gUserName) & "', 
                         N'" & SQL文字(案件摘要表.備註_tb.Text) & "', N'" & SQL文字(圖片庫) & "')"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Adds one solar row under a case. 單據編號 links the row to its case and 流水號 identifies the row
    ''' itself. All eleven values are stored as text literals.
    ''' </summary>
    Friend Sub SQL_案件太陽清單新增(ByVal 單據編號 As String, ByVal 流水號 As String, ByVal 出租人 As String, ByVal 承租人 As String, ByVal KW數 As String, ByVal 租期 As String, ByVal 租金 As String, ByVal 出租方 As String, ByVal 承租方 As String,
                                    ByVal 饋線狀態 As String, ByVal 並聯起租 As String)
        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO  案件摘要_太陽 (單據編號, 流水號, 太陽_出租人, 太陽_承租人, 太陽_KW數, 太陽_租期, [太陽_租金%], 太陽_出租方, 太陽_承租方, 太陽_饋線狀態, 太陽_並聯起租) VALUES 
               (N'" & SQL文字(單據編號) & "', N'" & SQL文字(流水號) & "', N'" & SQL文字(出租人) & "', N'" & SQL文字(承租人) & "',   N'" & SQL文字(KW數) & "', N'" & SQL文字(租期) & "', N'" & SQL文字(租金) & "' , N'" & SQL文字(出租方) & "', 
               N'" & SQL文字(承租方) & "' , N'" & SQL文字(饋線狀態) & "' , N'" & SQL文字(並聯起租) & "' )"
        SQL_Module.CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Updates a solar row matched only by its own 流水號. The 單據編號 is left untouched, so the row
    ''' stays under its original case.
    ''' </summary>
    Friend Sub SQL_案件摘要太陽修改(ByVal 出租人 As String, ByVal 承租人 As String, ByVal KW數 As String, ByVal 租期 As String, ByVal 租金 As String, ByVal 出租方 As String, ByVal 承租方 As String,
                                    ByVal 饋線狀態 As String, ByVal 並聯起租 As String, ByVal 流水號 As String)
        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  案件摘要_太陽  SET 太陽_出租人 = N'" & SQL文字(出租人) & "', 太陽_承租人 = N'" & SQL文字(承租人) & "', 太陽_KW數 = N'" & SQL文字(KW數) & "', 
                                           太陽_租期 = N'" & SQL文字(租期) & "', [太陽_租金%] = N'" & SQL文字(租金) & "' , 太陽_出租方 = N'" & SQL文字(出租方) & "' , 太陽_承租方 = N'" & SQL文字(承租方) & "' , 
                                           太陽_饋線狀態 = N'" & SQL文字(饋線狀態) & "' ,太陽_並聯起租 = N'" & SQL文字(並聯起租) & "' 
                WHERE   流水號 LIKE N'" & SQL文字(流水號) & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub



    ''' <summary>
    ''' Rewrites every editable header column except 製錶, 圖片庫 and the solar columns. The parameter
    ''' named 流水號 is matched against the 單據編號 column, so callers pass the case number in it.
    ''' </summary>
    Friend Sub SQL_案件摘要修改(ByVal 地址 As String, ByVal 地主 As String, ByVal 聯絡人 As String, ByVal 用途 As String, ByVal 土地租期 As String, ByVal 租期備註 As String, ByVal 土地月租 As String, ByVal 每坪月租 As String, ByVal 保證月 As String, ByVal 保證金 As String, ByVal 免興建 As String, ByVal 建期備註 As String, ByVal 建照核准日 As String, ByVal 取得使用執照日 As String, ByVal 備註 As String, ByVal 鄰近地址 As String, ByVal 所有權人 As String, ByVal 承租公司名 As String, ByVal 使用分區 As String, ByVal 容積率 As String, ByVal 起造人 As String, ByVal 流水號 As String, 郵遞區號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  案件摘要總表  SET  [地址/地號] = N'" & SQL文字(地址) & "', 地主 = N'" & SQL文字(地主) & "', 聯絡人 = N'" & SQL文字(聯絡人) & "',  使用用途 = N'" & SQL文字(用途) & "', 
                                          土地租期 = N'" & SQL文字(土地租期) & "',  租期備註 = N'" & SQL文字(租期備註) & "', 土地月租 = N'" & SQL文字(土地月租) & "', 每坪月租 = N'" & SQL文字(每坪月租) & "', 
                                          保證月 = N'" & SQL文字(保證月) & "', [押金/保證金] = N'" & SQL文字(保證金) & "',   免租興建期 = N'" & SQL文字(免興建) & "', 建期備註 = N'" & SQL文字(建期備註) & "', 
                                           建照核准日 = N'" & SQL文字(建照核准日) & "', 取得使用執照日 = N'" & SQL文字(取得使用執照日) & "', 備註 = N'" & SQL文字(備註) & "' , 鄰近地址 = N'" & SQL文字(鄰近地址) & "' , 
                                           所有權人 = N'" & SQL文字(所有權人) & "' , 承租公司名 = N'" & SQL文字(承租公司名) & "', 使用分區 = N'" & SQL文字(使用分區) & "', 容積率 = N'" & SQL文字(容積率) & "', 起造人 = N'" & SQL文字(起造人) & "',
                                           郵遞區號 = N'" & SQL文字(郵遞區號) & "'
                        WHERE 單據編號 LIKE N'" & SQL文字(流水號) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Removes only the header row of the case shown in 流水號_tb. Land, building, lease and solar
    ''' rows are removed by the separate SQL_案件摘要_* delete routines.
    ''' </summary>
    Friend Sub SQL_案件摘要刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要總表  WHERE  (單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "')"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' GROUP BY returns each distinct 使用用途 once, sorted. The source table is 案件摘要_建坪, not the
    ''' header table.
    ''' </summary>
    Friend Sub SQL_案件類別()
        SQL_Module.ConnOpen()

        SQL1 = "SELECT  使用用途  FROM  案件摘要_建坪  GROUP BY  使用用途  ORDER BY  使用用途"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists the land rows of the case in 流水號_tb. 土地面積 is aliased to a column title carrying its
    ''' unit, and the remaining columns keep their stored names.
    ''' </summary>
    Friend Sub SQL_案件土地清單()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  單據編號, 流水號, 地主, 面積編號, 土地面積 AS [土地面積(平米)], 坪數, 使用用途, 土地租期, 租期備註, 土地月租, 每坪月租, 
                                        保證月, [押金/保證金], 免租興建期, 建期備註, 建照核准日, 取得使用執照日, 備註, 免稅 , 興建保證金,  保證金返還日, 興建保證金返還日,
                                        暫訂租賃期間, 實際租賃期間, 土地區塊, 興建保證月, 暫訂租賃月,實際租賃月
                        FROM  案件摘要_土地 
                        WHERE   單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "'"
        SQL_Module.CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Reads the lease-condition row for one land row, identified by the case number (parameter 流水號
    ''' matched to 單據編號) together with 土地流水號. The row holds seven time/amount pairs.
    ''' </summary>
    Friend Sub SQL_案件土地_租賃條件清單(ByVal 流水號 As String, ByVal 土地流水號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  流水號,  租賃條件1時間, 租賃條件2時間, 租賃條件3時間, 租賃條件4時間, 租賃條件5時間, 
                            租賃條件6時間, 租賃條件7時間, 租賃條件1金額, 租賃條件2金額, 租賃條件3金額, 租賃條件4金額, 租賃條件5金額, 
                            租賃條件6金額, 租賃條件7金額
                        FROM  案件摘要_土地_租賃條件
                        WHERE   單據編號 LIKE N'" & SQL文字(流水號) & "' AND 土地流水號 LIKE N'" & SQL文字(土地流水號) & "' "
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' The row is narrowed by three keys: case number, land serial, and the condition row's own 流水號
    ''' (the 租賃流水號 parameter). All seven time/amount pairs are overwritten together.
    ''' </summary>
    Friend Sub SQL_案件土地_租賃條件_修改(ByVal 流水號 As String, ByVal 土地流水號 As String, ByVal 租賃流水號 As String,
                                          ByVal 租賃條件1時間 As String, ByVal 租賃條件2時間 As String, ByVal 租賃條件3時間 As String, ByVal 租賃條件4時間 As String, ByVal 租賃條件5時間 As String, ByVal 租賃條件6時間 As String, ByVal 租賃條件7時間 As String, ByVal 租賃條件1金額 As String, ByVal 租賃條件2金額 As String, ByVal 租賃條件3金額 As String, ByVal 租賃條件4金額 As String, ByVal 租賃條件5金額 As String, ByVal 租賃條件6金額 As String, ByVal 租賃條件7金額 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  案件摘要_土地_租賃條件 SET 租賃條件1時間 =N'" & SQL文字(租賃條件1時間) & "',租賃條件2時間 =N'" & SQL文字(租賃條件2時間) & "',
                                        租賃條件3時間 =N'" & SQL文字(租賃條件3時間) & "',租賃條件4時間 =N'" & SQL文字(租賃條件4時間) & "',租賃條件5時間 =N'" & SQL文字(租賃條件5時間) & "',
                                        租賃條件6時間 =N'" & SQL文字(租賃條件6時間) & "',租賃條件7時間 =N'" & SQL文字(租賃條件7時間) & "',租賃條件1金額 =N'" & SQL文字(租賃條件1金額) & "',
                                        租賃條件2金額 =N'" & SQL文字(租賃條件2金額) & "',租賃條件3金額 =N'" & SQL文字(租賃條件3金額) & "',租賃條件4金額 =N'" & SQL文字(租賃條件4金額) & "',
                                        租賃條件5金額 =N'" & SQL文字(租賃條件5金額) & "',租賃條件6金額 =N'" & SQL文字(租賃條件6金額) & "',租賃條件7金額 =N'" & SQL文字(租賃條件7金額) & "'
                        WHERE   單據編號 LIKE N'" & SQL文字(流水號) & "' AND 土地流水號 LIKE N'" & SQL文字(土地流水號) & "'AND 流水號 LIKE N'" & SQL文字(租賃流水號) & "' "
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns the single greatest 流水號 across the whole lease-condition table, not just the current
    ''' case. Callers can derive the next serial from it before calling SQL_案件土地_租賃條件_新增.
    ''' </summary>
    Friend Sub SQL_案件土地_租賃條件_讀取最後一筆流水號()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  TOP(1)  流水號    FROM 案件摘要_土地_租賃條件  ORDER BY 流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' The argument order differs from the column order. 租賃流水號 fills the 流水號 column, 流水號 fills
    ''' 單據編號, and 土地流水號 comes last. Swapping these would attach the condition to the wrong case or
    ''' land row.
    ''' </summary>
    Friend Sub SQL_案件土地_租賃條件_新增(ByVal 流水號 As String, ByVal 土地流水號 As String, ByVal 租賃流水號 As String,
                                           ByVal 租賃條件1時間 As String, ByVal 租賃條件2時間 As String, ByVal 租賃條件3時間 As String, ByVal 租賃條件4時間 As String, ByVal 租賃條件5時間 As String, ByVal 租賃條件6時間 As String, ByVal 租賃條件7時間 As String, ByVal 租賃條件1金額 As String, ByVal 租賃條件2金額 As String, ByVal 租賃條件3金額 As String, ByVal 租賃條件4金額 As String, ByVal 租賃條件5金額 As String, ByVal 租賃條件6金額 As String, ByVal 租賃條件7金額 As String)

        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO 案件摘要_土地_租賃條件 (流水號, 單據編號, 租賃條件1時間, 租賃條件2時間, 租賃條件3時間, 租賃條件4時間, 租賃條件5時間, 
                            租賃條件6時間, 租賃條件7時間, 租賃條件1金額, 租賃條件2金額, 租賃條件3金額, 租賃條件4金額, 租賃條件5金額, 
                            租賃條件6金額, 租賃條件7金額, 土地流水號) 
                        VALUES (N'" & SQL文字(租賃流水號) & "',N'" & SQL文字(流水號) & "',N'" & SQL文字(租賃條件1時間) & "',N'" & SQL文字(租賃條件2時間) & "',N'" & SQL文字(租賃條件3時間) & "',N'" & SQL文字(租賃條件4時間) & "',
                                        N'" & SQL文字(租賃條件5時間) & "',N'" & SQL文字(租賃條件6時間) & "' ,N'" & SQL文字(租賃條件7時間) & "',N'" & SQL文字(租賃條件1金額) & "',N'" & SQL文字(租賃條件2金額) & "',
                                        N'" & SQL文字(租賃條件3金額) & "' ,N'" & SQL文字(租賃條件4金額) & "',N'" & SQL文字(租賃條件5金額) & "',N'" & SQL文字(租賃條件6金額) & "' ,N'" & SQL文字(租賃條件7金額) & "',N'" & SQL文字(土地流水號) & "'  )"
        SQL_Module.CmdSet_For_dr()

    End Sub

    Friend Sub SQL_案件土地清單新增(ByVal 興建保證金 As String, ByVal 保證金返還日 As String, ByVal 興建保證金返還日 As String, ByVal 暫訂租賃期間 As String, ByVal 實際租賃期間 As String, ByVal 土地區塊 As String,
                                     ByVal 興建保證月 As String, ByVal 暫訂租賃月 As String, ByVal 實際租賃月 As String)

        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO  案件摘要_土地 (單據編號, 流水號, 面積編號, 土地面積, 坪數, 使用用途, 土地租期, 租期備註, 土地月租, 每坪月租, 
                                            保證月, [押金/保證金], 免租興建期, 建期備註, 建照核准日, 取得使用執照日, 備註, 地主, 興建保證金, 
                                            保證金返還日, 興建保證金返還日, 暫訂租賃期間, 實際租賃期間, 土地區塊, 興建保證月, 暫訂租賃月,實際租賃月) 
                VALUES (N'" & SQL文字(案件摘要表.流水號_tb.Text) & "', N'" & SQL文字(案件摘要表.土地編號_tb.Text) & "', N'*', N'0', N'0', N'" & SQL文字(案件摘要表.用途_cb.Text) & "', 
                        N'" & CType(案件摘要表.土地租期_nud.Value, String) & "', N'" & SQL文字(案件摘要表.租期開始_dtp.Text) & " - " & SQL文字(案件摘要表.租期結束_dtp.Text) & "', 
                        N'" & CType(案件摘要表.土地租金_nud.Value, String) & "', N'" & CType(案件摘要表.月坪租金_nud.Value, String) & "', N'" & SQL文字(案件摘要表.保證月_nud.Text) & "', N'" & SQL文字(案件摘要表.保證金_nud.Text) & "', 
                        N'" & CType(案件摘要表.免租_nud.Value, String) & "', N'" & SQL文字(案件摘要表.免租開始_dtp.Text) & " - " & SQL文字(案件摘要表.免租結束_dtp.Text) & "', N'" & SQL文字(案件摘要表.建照_dtp.Text) & "', 
                        N'" & SQL文字(案件摘要表.執照_dtp.Text) & "', N'" & SQL文字(案件摘要表.備註_tb.Text) & "', N'*' , N'" & SQL文字(興建保證金) & "', N'" & SQL文字(保證金返還日) & "', 
                        N'" & SQL文字(興建保證金返還日) & "', N'" & SQL文字(暫訂租賃期間) & "', N'" & SQL文字(實際租賃期間) & "', @土地區塊, N'" & SQL文字(興建保證月) & "', N'" & SQL文字(暫訂租賃月) & "',
                        N'" & SQL文字(實際租賃月) & "'  )"
        SQL_Module.參數("@土地區塊", 土地區塊)
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Updates the lease terms of the land row in 土地編號_tb. 免稅 is written as the text form of a
    ''' Boolean, giving "True" or "False". Area, owner and area code are not changed here; they
    ''' belong to SQL_案件土地修改.
    ''' </summary>
    Friend Sub SQL_案件土地修改1(ByVal 興建保證金 As String, ByVal 保證金返還日 As String, ByVal 興建保證金返還日 As String, ByVal 暫訂租賃期間 As String, ByVal 實際租賃期間 As String, ByVal 興建保證月 As String, ByVal 暫訂租賃月 As String, ByVal 實際租賃月 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  案件摘要_土地  SET  土地租期 = N'" & CType(案件摘要表.土地租期_nud.Value, String) & "', 
                                           租期備註 = N'" & SQL文字(案件摘要表.租期開始_dtp.Text) & " - " & SQL文字(案件摘要表.租期結束_dtp.Text) & "', 土地月租 = N'" & CType(案件摘要表.土地租金_nud.Value, String) & "', 
                                           每坪月租 = N'" & CType(案件摘要表.月坪租金_nud.Value, String) & "', 保證月 = N'" & SQL文字(案件摘要表.保證月_nud.Text) & "', [押金/保證金] = N'" & SQL文字(案件摘要表.保證金_nud.Text) & "', 
                                           免租興建期 = N'" & CType(案件摘要表.免租_nud.Value, String) & "', 建期備註 = N'" & SQL文字(案件摘要表.免租開始_dtp.Text) & " - " & SQL文字(案件摘要表.免租結束_dtp.Text) & "', 
                                           建照核准日 = N'" & SQL文字(案件摘要表.建照_dtp.Text) & "', 取得使用執照日 = N'" & SQL文字(案件摘要表.執照_dtp.Text) & "', 備註 = N'" & SQL文字(案件摘要表.備註_tb.Text) & "', 
                                           免稅 = N'" & CType(案件摘要表.未稅_ch.Checked, String) & "' , 興建保證金 = N'" & SQL文字(興建保證金) & "' , 保證金返還日 = N'" & SQL文字(保證金返還日) & "', 
                                           興建保證金返還日 = N'" & SQL文字(興建保證金返還日) & "', 暫訂租賃期間 = N'" & SQL文字(暫訂租賃期間) & "' , 實際租賃期間 = N'" & SQL文字(實際租賃期間) & "', 
                                           興建保證月 = N'" & SQL文字(興建保證月) & "', 暫訂租賃月 = N'" & SQL文字(暫訂租賃月) & "', 實際租賃月 = N'" & SQL文字(實際租賃月) & "'
                WHERE 流水號 LIKE N'" & SQL文字(案件摘要表.土地編號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Same newest-first containment search as the header serial routine, run against 案件摘要_土地.流水號
    ''' with DTP1.
    ''' </summary>
    Friend Sub SQL_案件土地流水()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  流水號  FROM  案件摘要_土地  WHERE  (流水號 LIKE '%" & SQL文字(DTP1) & "%')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Fills in the area and owner columns that SQL_案件土地清單新增 created as placeholders. The row is
    ''' matched by the land row's own 流水號.
    ''' </summary>
    Friend Sub SQL_案件土地修改(ByVal 面積編號 As String, ByVal 土地面積 As String, ByVal 坪數 As String, ByVal 地主 As String, ByVal 流水號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  案件摘要_土地  SET  面積編號 = N'" & SQL文字(面積編號) & "', 土地面積 = N'" & SQL文字(土地面積) & "', 坪數 =  N'" & SQL文字(坪數) & "', 地主 =  N'" & SQL文字(地主) & "'
                        WHERE 流水號 LIKE N'" & SQL文字(流水號) & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Deletes the single land row in 土地編號_tb from 案件摘要_土地 only. Lease-condition rows are removed
    ''' here only when the whole case is deleted through SQL_案件摘要_土地刪除.
    ''' </summary>
    Friend Sub SQL_案件土地刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要_土地 WHERE 流水號 LIKE N'" & SQL文字(案件摘要表.土地編號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists a case's buildings; the 流水號 argument is compared with 單據編號. 面寬 and 深度 are aliased to
    ''' titles carrying a metre unit.
    ''' </summary>
    Friend Sub SQL_案件建坪清單(ByVal 流水號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  單據編號, 流水號, 建坪編號, 備註, 坪數, 面寬 AS [面寬(米)], 深度 AS [深度(米)], 高度, 滴水高度, 屋面方向, 建照號碼, 使用用途, 
                            使用執照號碼, 門牌, 建號, 簽約日, 其他約定事項, 面積土地, 面積建物
                         FROM  案件摘要_建坪  
                        WHERE 單據編號 LIKE N'" & SQL文字(流水號) & "'"
        SQL_Module.CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Serial lookup for building rows: 流水號 values containing DTP1, greatest first.
    ''' </summary>
    Friend Sub SQL_案件建坪流水()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  流水號  FROM  案件摘要_建坪  WHERE  (流水號 LIKE '%" & SQL文字(DTP1) & "%')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Serial lookup for solar rows, following the same DTP1 containment pattern.
    ''' </summary>
    Friend Sub SQL_案件太陽流水()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  流水號  FROM  案件摘要_太陽  WHERE  (流水號 LIKE '%" & SQL文字(DTP1) & "%')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Inserts a building shell. The new row's serial comes from 建坪編號_tb, 建坪編號 starts as "*", and
    ''' the other 16 columns start empty. SQL_案件建坪修改 and SQL_案件建坪_修改 fill them later.
    ''' </summary>
    Friend Sub SQL_案件建坪清單新增()

        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO  案件摘要_建坪 (單據編號, 流水號, 建坪編號, 備註, 坪數, 面寬, 深度, 高度, 滴水高度, 屋面方向, 建照號碼, 使用用途, 
                            使用執照號碼, 門牌, 建號, 簽約日, 其他約定事項, 面積土地, 面積建物 ) VALUES 
               (N'" & SQL文字(案件摘要表.流水號_tb.Text) & "', N'" & SQL文字(案件摘要表.建坪編號_tb.Text) & "', N'*', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Covers the first group of building columns, matched by the row's own 流水號. The remaining
    ''' columns are written by SQL_案件建坪_修改.
    ''' </summary>
    Friend Sub SQL_案件建坪修改(ByVal 建坪編號 As String, ByVal 備註 As String, ByVal 坪數 As String, ByVal 面寬 As String, ByVal 深度 As String, ByVal 流水號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  案件摘要_建坪  SET  建坪編號 = N'" & SQL文字(建坪編號) & "', 備註 = N'" & SQL文字(備註) & "', 坪數 = N'" & SQL文字(坪數) & "', 面寬 = N'" & SQL文字(面寬) & "', 深度 = N'" & SQL文字(深度) & "' 
                        WHERE 流水號 LIKE N'" & SQL文字(流水號) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Writes the second group of building columns. It matches on both the case (parameter 流水號 to
    ''' 單據編號) and the row (parameter 建坪編號 to the 流水號 column), so a row serial under another case is
    ''' not changed.
    ''' </summary>
    Friend Sub SQL_案件建坪_修改(ByVal 高度 As String, ByVal 滴水高度 As String, ByVal 屋面方向 As String, ByVal 建照號碼 As String, ByVal 使用用途 As String, ByVal 使用執照號碼 As String, ByVal 門牌 As String, ByVal 建號 As String, ByVal 簽約日 As String, ByVal 其他約定事項 As String, ByVal 面積土地 As String, ByVal 面積建物 As String, ByVal 流水號 As String, ByVal 建坪編號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  案件摘要_建坪  SET   高度 = N'" & SQL文字(高度) & "', 滴水高度 = N'" & SQL文字(滴水高度) & "', 屋面方向 = N'" & SQL文字(屋面方向) & "', 建照號碼 = N'" & SQL文字(建照號碼) & "' , 
                                使用用途 = N'" & SQL文字(使用用途) & "' , 使用執照號碼 = N'" & SQL文字(使用執照號碼) & "' , 門牌 = N'" & SQL文字(門牌) & "' , 建號 = N'" & SQL文字(建號) & "' , 簽約日 = N'" & SQL文字(簽約日) & "' , 
                                其他約定事項 = N'" & SQL文字(其他約定事項) & "' , 面積土地 = N'" & SQL文字(面積土地) & "', 面積建物 = N'" & SQL文字(面積建物) & "'
                        WHERE 單據編號 LIKE N'" & SQL文字(流水號) & "' AND 流水號 LIKE N'" & SQL文字(建坪編號) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes the building row whose 流水號 is in 建坪編號_tb. Rent-detail rows are only removed
    ''' case-wide by SQL_案件摘要_建坪刪除.
    ''' </summary>
    Friend Sub SQL_案件建坪刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要_建坪 WHERE 流水號 LIKE N'" & SQL文字(案件摘要表.建坪編號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Attachment tables use the ConnOpen_圖庫SQL connection instead of ConnOpen, so this serial
    ''' lookup runs against that database.
    ''' </summary>
    Friend Sub SQL_案件摘要附件流水驗證()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "SELECT  流水號  FROM  案件摘要附件  WHERE  (流水號 LIKE '%" & SQL文字(DTP1) & "%')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub

    Friend Sub SQL_案件摘要入系統()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "INSERT INTO 案件摘要附件 (流水號, 案件編號, 副檔名, 圖片) SELECT N'" & SQL文字(PA1) & "', N'" & SQL文字(案件摘要表.流水號_tb.Text) & "', N'" & SQL文字(PA2) & "', @binary_file"
        SQL_Module.CmdSet_For_dr_pic()

    End Sub
    ''' <summary>
    ''' In the read routines PA2 holds the attachment serial, not an extension as in SQL_案件摘要入系統.
    ''' The shared global must be reassigned before each kind of call.
    ''' </summary>
    Friend Sub SQL_案件摘要附件讀取()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "SELECT  圖片  FROM  案件摘要附件  WHERE  (流水號 LIKE N'" & SQL文字(PA2) & "')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Runs the same query as SQL_案件摘要附件讀取, but routes the result through CmdSet_For_DGV instead of
    ''' CmdSet_For_dr.
    ''' </summary>
    Friend Sub SQL_案件摘要附件讀取1()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "SELECT  圖片  FROM  案件摘要附件  WHERE  (流水號 LIKE N'" & SQL文字(PA2) & "')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Reads a lease attachment's image by the serial in PA2, using the 圖庫 connection.
    ''' </summary>
    Friend Sub SQL_案件承租附件讀取()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "SELECT  圖片  FROM  案件承租附件   WHERE  (流水號 LIKE N'" & SQL文字(PA2) & "')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes the case attachment named in 附件編碼1_lb. Lease attachments are deleted instead through
    ''' 附件編碼_lb in SQL_案件承租附件刪除.
    ''' </summary>
    Friend Sub SQL_案件摘要附件刪除()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "DELETE 案件摘要附件  WHERE  (流水號 LIKE  N'" & SQL文字(案件摘要表.附件編碼1_lb.Text) & "')"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' 流水號 is selected twice so the grid gets both a key column and a 檔案 display column. Rows are
    ''' limited to attachments of the case in 流水號_tb.
    ''' </summary>
    Friend Sub SQL_案件摘要附件()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "SELECT  流水號, 流水號 AS 檔案, 副檔名  FROM  案件摘要附件 WHERE 案件編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "' ORDER BY 流水號"
        SQL_Module.CmdSet_For_DGV()

    End Sub
    ''' <summary>
    ''' Lists lease attachments for the lease in 承租編號_tb; unlike case attachments it has no 副檔名
    ''' column.
    ''' </summary>
    Friend Sub SQL_案件承租附件()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "SELECT  流水號, 流水號 AS 檔案  FROM  案件承租附件 WHERE 承租編號 LIKE N'" & SQL文字(案件摘要表.承租編號_tb.Text) & "' ORDER BY 流水號"
        SQL_Module.CmdSet_For_DGV()

    End Sub
    ''' <summary>
    ''' Uses INNER JOINs, so a lease appears only when its 建坪編號 matches a building's 流水號 and its 承租客
    ''' matches a customer's 流水號. Leases missing either partner are dropped from the list. 單據編號 is
    ''' selected twice, the second copy aliased 承租.
    ''' </summary>
    Friend Sub SQL_案件承租讀取(ByVal 流水號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT   案件摘要_承租.單據編號, 案件摘要_建坪.流水號 AS 建坪號, 案件摘要_承租.流水號, 案件摘要_承租.承租客, 
                         案件摘要_建坪.建坪編號, 案件摘要_承租.承租狀態, 案件摘要_承租.聯絡人1, 案件摘要_承租.電話1, 
                         案件摘要_承租.聯絡人2, 案件摘要_承租.電話2, 案件摘要_承租.聯絡人3, 案件摘要_承租.電話3, 
                         案件摘要_承租.開發窗口, 案件摘要_承租.[店長/店經理], 案件摘要_承租.[坪數/區塊面積], 案件摘要_承租.租期開始, 
                         案件摘要_承租.租期結束, 案件摘要_承租.免租期, 案件摘要_承租.租金, 案件摘要_承租.[押金/保證金], 
                         案件摘要_承租.保證金備註, 案件摘要_建坪.坪數, 客戶資料表.客戶名稱, 案件摘要_承租.單據編號 AS 承租, 案件摘要_承租.免稅
                FROM     案件摘要_承租 INNER JOIN
                         案件摘要_建坪 ON 案件摘要_承租.建坪編號 = 案件摘要_建坪.流水號 INNER JOIN
                         客戶資料表 ON 案件摘要_承租.承租客 = 客戶資料表.流水號
                 WHERE  (案件摘要_承租.單據編號 LIKE N'" & SQL文字(流水號) & "') ORDER BY 案件摘要_承租.流水號 DESC"

        SQL_Module.CmdSet_For_DGV()

    End Sub
    ''' <summary>
    ''' Lists the solar rows of one case, with 流水號 repeated as 檔案 in the same way as the attachment
    ''' grids.
    ''' </summary>
    Friend Sub SQL_案件太陽讀取(ByVal 單據編號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  流水號, 流水號 AS 檔案, 太陽_出租人, 太陽_承租人, 太陽_KW數, 太陽_租期, [太陽_租金%], 太陽_出租方,太陽_承租方,太陽_饋線狀態,太陽_並聯起租
                FROM    案件摘要_太陽  WHERE  (單據編號 LIKE N'" & SQL文字(單據編號) & "')"

        SQL_Module.CmdSet_For_DGV()

    End Sub
    ''' <summary>
    ''' Deletes a single solar row by its own 流水號.
    ''' </summary>
    Friend Sub SQL_案件太陽刪除(ByVal 流水號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要_太陽 WHERE 流水號 LIKE N'" & SQL文字(流水號) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Returns each distinct building code of one case once, sorted, for use as a choice list.
    ''' </summary>
    Friend Sub SQL_建坪類別(ByVal 流水號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  建坪編號  FROM  案件摘要_建坪  WHERE  單據編號 LIKE N'" & SQL文字(流水號) & "'  GROUP BY  建坪編號  ORDER BY  建坪編號"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Serial lookup for lease rows, using DTP1 containment with the greatest first.
    ''' </summary>
    Friend Sub SQL_案件承租流水()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  流水號  FROM  案件摘要_承租  WHERE  (流水號 LIKE '%" & SQL文字(DTP1) & "%')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Builds a lease from the lease-tab controls. The lease serial comes from 承租編號_tb and the
    ''' building link from 承租區塊編號_lb. Start and end are stored separately, but the rent-free period
    ''' is one "start - end" text. Rent and deposit are numeric-up-down values converted to text,
    ''' and 免稅 becomes "True" or "False".
    ''' </summary>
    Friend Sub SQL_案件承租清單新增(ByVal 承租狀態 As String)

        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO  案件摘要_承租 (單據編號, 建坪編號, 流水號, 承租狀態, 承租客, 聯絡人1, 電話1, 聯絡人2, 電話2, 聯絡人3, 電話3, 開發窗口, 
                             [店長/店經理], [坪數/區塊面積], 租期開始, 租期結束, 免租期, 租金, [押金/保證金], 保證金備註, 免稅) VALUES 
               (N'" & SQL文字(案件摘要表.流水號_tb.Text) & "', N'" & SQL文字(案件摘要表.承租區塊編號_lb.Text) & "', N'" & SQL文字(案件摘要表.承租編號_tb.Text) & "', N'" & SQL文字(承租狀態) & "', 
                N'" & SQL文字(案件摘要表.客戶流水_tb.Text) & "', N'" & SQL文字(案件摘要表.聯絡人1_tb.Text) & "', N'" & SQL文字(案件摘要表.電話1_tb.Text) & "', N'" & SQL文字(案件摘要表.聯絡人2_tb.Text) & "', 
                N'" & SQL文字(案件摘要表.電話2_tb.Text) & "', N'" & SQL文字(案件摘要表.聯絡人3_tb.Text) & "', N'" & SQL文字(案件摘要表.電話3_tb.Text) & "', N'" & SQL文字(案件摘要表.開發窗口_tb.Text) & "', 
                N'" & SQL文字(案件摘要表.店長_tb.Text) & "', N'" & SQL文字(案件摘要表.面積_tb.Text) & "', N'" & SQL文字(案件摘要表.租期開始1_dtp.Text) & "', N'" & SQL文字(案件摘要表.租期結束1_dtp.Text) & "', 
                N'" & SQL文字(案件摘要表.免租開始1_dtp.Text) & " - " & SQL文字(案件摘要表.免租結束1_dtp.Text) & "', N'" & CType(案件摘要表.租金_nud.Value, String) & "',N'" & CType(案件摘要表.押金_nud.Value, String) & "', 
                N'" & SQL文字(案件摘要表.備註1_tb.Text) & "', N'" & CType(案件摘要表.未稅1_ch.Checked, String) & "')"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Rewrites every lease column except 單據編號 and 建坪編號, so a lease keeps its case and building.
    ''' The row is matched by 承租編號_tb.
    ''' </summary>
    Friend Sub SQL_案件承租清單修改(ByVal 承租狀態 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE 案件摘要_承租 SET 承租狀態 = N'" & SQL文字(承租狀態) & "', 承租客 = N'" & SQL文字(案件摘要表.客戶流水_tb.Text) & "', 聯絡人1 = N'" & SQL文字(案件摘要表.聯絡人1_tb.Text) & "', 
                                         電話1 = N'" & SQL文字(案件摘要表.電話1_tb.Text) & "', 聯絡人2 = N'" & SQL文字(案件摘要表.聯絡人2_tb.Text) & "', 電話2 = N'" & SQL文字(案件摘要表.電話2_tb.Text) & "', 
                                         聯絡人3 = N'" & SQL文字(案件摘要表.聯絡人3_tb.Text) & "', 電話3 = N'" & SQL文字(案件摘要表.電話3_tb.Text) & "', 開發窗口 = N'" & SQL文字(案件摘要表.開發窗口_tb.Text) & "', 
                                         [店長/店經理] = N'" & SQL文字(案件摘要表.店長_tb.Text) & "', [坪數/區塊面積] = N'" & SQL文字(案件摘要表.面積_tb.Text) & "', 租期開始 = N'" & SQL文字(案件摘要表.租期開始1_dtp.Text) & "', 
                                         租期結束 = N'" & SQL文字(案件摘要表.租期結束1_dtp.Text) & "', 免租期 = N'" & SQL文字(案件摘要表.免租開始1_dtp.Text) & " - " & SQL文字(案件摘要表.免租結束1_dtp.Text) & "', 
                                         租金 = N'" & CType(案件摘要表.租金_nud.Value, String) & "', [押金/保證金] = N'" & CType(案件摘要表.押金_nud.Value, String) & "', 保證金備註 = N'" & SQL文字(案件摘要表.備註1_tb.Text) & "', 
                                         免稅 = N'" & CType(案件摘要表.未稅1_ch.Checked, String) & "' 
                WHERE 流水號 LIKE N'" & SQL文字(案件摘要表.承租編號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Finds one rent-detail row by case number, building code and 租金明細編號. The row holds five
    ''' time/amount pairs.
    ''' </summary>
    Friend Sub SQL_案件承租明細查詢(ByVal 流水號 As String, 建坪編號 As String, 租金明細編號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT 流水號, 租金明細1時間, 租金明細2時間, 租金明細3時間,  租金明細4時間, 租金明細5時間, 租金明細1金額, 租金明細2金額, 租金明細3金額, 租金明細4金額,
                                        租金明細5金額
                        FROM 案件摘要_建坪_租金明細
                        WHERE  單據編號 LIKE N'" & SQL文字(流水號) & "' AND  建坪編號 LIKE N'" & SQL文字(建坪編號) & "' AND  租金明細編號 LIKE N'" & SQL文字(租金明細編號) & "' "
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Positional mapping: 流水號 fills 單據編號, 租金明細流水號 fills the row's 流水號, and 租金明細內容 and 編號 start
    ''' empty. 租金明細編號 is the last argument but the third column.
    ''' </summary>
    Friend Sub SQL_案件承租明細新增(ByVal 流水號 As String, ByVal 建坪編號 As String, 租金明細流水號 As String,
                                    ByVal 租金明細1時間 As String, ByVal 租金明細2時間 As String, ByVal 租金明細3時間 As String, ByVal 租金明細4時間 As String, ByVal 租金明細5時間 As String, ByVal 租金明細1金額 As String, ByVal 租金明細2金額 As String, ByVal 租金明細3金額 As String, ByVal 租金明細4金額 As String, ByVal 租金明細5金額 As String, 租金明細編號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO 案件摘要_建坪_租金明細 (單據編號, 建坪編號, 租金明細編號, 流水號, 租金明細內容, 編號, 租金明細1時間, 租金明細2時間, 租金明細3時間, 租金明細4時間, 
                            租金明細5時間, 租金明細1金額, 租金明細2金額, 租金明細3金額, 租金明細4金額, 租金明細5金額 )
                        VALUES (N'" & SQL文字(流水號) & "',N'" & SQL文字(建坪編號) & "',N'" & SQL文字(租金明細編號) & "',N'" & SQL文字(租金明細流水號) & "',N'',N'',N'" & SQL文字(租金明細1時間) & "',N'" & SQL文字(租金明細2時間) & "',
                            N'" & SQL文字(租金明細3時間) & "',N'" & SQL文字(租金明細4時間) & "',N'" & SQL文字(租金明細5時間) & "',N'" & SQL文字(租金明細1金額) & "',N'" & SQL文字(租金明細2金額) & "',N'" & SQL文字(租金明細3金額) & "',
                            N'" & SQL文字(租金明細4金額) & "',N'" & SQL文字(租金明細5金額) & "'  )"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Reads from 案件摘要_建坪_租金明細 and returns its greatest 流水號 across all cases.
    ''' </summary>
    Friend Sub SQL_案件土地_租金明細_讀取最後一筆流水號()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT  TOP(1)  流水號    FROM 案件摘要_建坪_租金明細  ORDER BY 流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Matches the row by case number, building code and the row's own 流水號, then replaces all five
    ''' time/amount pairs.
    ''' </summary>
    Friend Sub SQL_案件承租明細修改(ByVal 流水號 As String, ByVal 建坪編號 As String, 租金明細流水號 As String,
                                    ByVal 租金明細1時間 As String, ByVal 租金明細2時間 As String, ByVal 租金明細3時間 As String, ByVal 租金明細4時間 As String, ByVal 租金明細5時間 As String, ByVal 租金明細1金額 As String, ByVal 租金明細2金額 As String, ByVal 租金明細3金額 As String, ByVal 租金明細4金額 As String, ByVal 租金明細5金額 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE 案件摘要_建坪_租金明細  SET  租金明細1時間 = N'" & SQL文字(租金明細1時間) & "', 租金明細2時間 = N'" & SQL文字(租金明細2時間) & "', 
                            租金明細3時間= N'" & SQL文字(租金明細3時間) & "', 租金明細4時間= N'" & SQL文字(租金明細4時間) & "', 租金明細5時間= N'" & SQL文字(租金明細5時間) & "',
                            租金明細1金額= N'" & SQL文字(租金明細1金額) & "', 租金明細2金額= N'" & SQL文字(租金明細2金額) & "', 租金明細3金額= N'" & SQL文字(租金明細3金額) & "', 
                            租金明細4金額= N'" & SQL文字(租金明細4金額) & "', 租金明細5金額= N'" & SQL文字(租金明細5金額) & "' 
                        WHERE 單據編號 LIKE N'" & SQL文字(流水號) & "' AND 建坪編號 LIKE N'" & SQL文字(建坪編號) & "' AND 流水號 LIKE N'" & SQL文字(租金明細流水號) & "' "
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes the lease whose 流水號 is in 承租編號_tb; its attachments live in the separate 圖庫 database.
    ''' </summary>
    Friend Sub SQL_案件承租清單刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE 案件摘要_承租  WHERE 流水號 LIKE N'" & SQL文字(案件摘要表.承租編號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Serial lookup for lease attachments, run on the 圖庫 connection.
    ''' </summary>
    Friend Sub SQL_案件承租附件流水驗證()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "SELECT  流水號  FROM  案件承租附件  WHERE  (流水號 LIKE '%" & SQL文字(DTP1) & "%')  ORDER BY  流水號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub

    Friend Sub SQL_案件承租入系統()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "INSERT INTO 案件承租附件 (流水號, 承租編號, 圖片) SELECT N'" & SQL文字(PA1) & "', N'" & SQL文字(案件摘要表.承租編號_tb.Text) & "', @binary_file"
        SQL_Module.CmdSet_For_dr_pic()

    End Sub

    ''' <summary>
    ''' Deletes the lease attachment named in 附件編碼_lb.
    ''' </summary>
    Friend Sub SQL_案件承租附件刪除()

        SQL_Module.ConnOpen_圖庫SQL()

        SQL1 = "DELETE 案件承租附件  WHERE  (流水號 LIKE  N'" & SQL文字(案件摘要表.附件編碼_lb.Text) & "')"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Issues the same header delete as SQL_案件摘要刪除. Together with the four SQL_案件摘要_* routines
    ''' below, it removes a whole case.
    ''' </summary>
    Friend Sub SQL_案件摘要總表刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要總表 WHERE 單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Runs two statements in sequence: land rows first, then all lease-condition rows of the case.
    ''' ConnOpen is called again before the second assignment to SQL1, keeping the
    ''' one-open-per-statement pattern.
    ''' </summary>
    Friend Sub SQL_案件摘要_土地刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要_土地 WHERE 單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要_土地_租賃條件 WHERE 單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes the case's buildings, then its rent-detail rows, with a fresh ConnOpen before each
    ''' statement.
    ''' </summary>
    Friend Sub SQL_案件摘要_建坪刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要_建坪 WHERE 單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE  案件摘要_建坪_租金明細 WHERE 單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes every lease of the case in 流水號_tb.
    ''' </summary>
    Friend Sub SQL_案件摘要_承租刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE   案件摘要_承租 WHERE 單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes every solar row of the case in 流水號_tb.
    ''' </summary>
    Friend Sub SQL_案件摘要_太陽刪除()

        SQL_Module.ConnOpen()

        SQL1 = "DELETE   案件摘要_太陽 WHERE 單據編號 LIKE N'" & SQL文字(案件摘要表.流水號_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' SQL2 is inserted verbatim as the WHERE condition, so the caller must supply a complete,
    ''' valid boolean expression. The RIGHT OUTER JOIN keeps every building of every case even when
    ''' it has no lease; the lease and customer columns then come back NULL. RIGHT(租期備註, 10) takes
    ''' the last ten characters of the stored "start - end" text, which is the end date when that
    ''' date text is ten characters long.
    ''' </summary>
    Friend Sub SQL_案場清單讀取()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT      案件摘要總表.[地址/地號], 案件摘要總表.地主, 案件摘要_建坪.建坪編號, 案件摘要_建坪.備註, 案件摘要_建坪.坪數, 
                            案件摘要_建坪.使用用途, 案件摘要總表.租期備註 AS 土地租期, RIGHT(案件摘要總表.租期備註, 10) AS 地租到期, 案件摘要_承租.承租狀態, 客戶資料表.客戶名稱, 
                            客戶資料表.類別, 案件摘要_承租.免租期 AS 客免租期, 案件摘要_承租.租期開始 AS 客戶起租, 案件摘要_承租.租期結束 AS 客租到期, 
                            案件摘要_承租.[坪數/區塊面積], 案件摘要_建坪.面寬, 案件摘要_建坪.深度, 案件摘要_建坪.高度, 
                            案件摘要_建坪.滴水高度, 案件摘要_建坪.屋面方向, 案件摘要_建坪.建照號碼, 案件摘要_建坪.使用執照號碼, 
                            案件摘要_建坪.建號, 案件摘要_建坪.其他約定事項, 案件摘要_建坪.面積土地, 案件摘要_建坪.面積建物, 
                            案件摘要總表.容積率
                FROM        客戶資料表 INNER JOIN
                            案件摘要_承租 ON 客戶資料表.流水號 = 案件摘要_承租.承租客 RIGHT OUTER JOIN
                            案件摘要_建坪 INNER JOIN
                            案件摘要總表 ON 案件摘要_建坪.單據編號 = 案件摘要總表.單據編號 ON 
                            案件摘要_承租.建坪編號 = 案件摘要_建坪.流水號
                WHERE     ( " & SQL2 & " )     ORDER BY  案件摘要總表.[地址/地號], 案件摘要_建坪.建坪編號"

        SQL_Module.CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Lists repair orders with a given status. Statuses written by this module are 未維修 and 已維修.
    ''' </summary>
    Friend Sub SQL_報修單清單(ByVal 單據狀態 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT    報修單號, 申請日期, 報修人, 報修日期, 連絡電話, 接洽人員, 承租客, 案場, 鄰近地址, 原因, 維修日期, 維修狀況, 
                          維修人員, 單據狀態, 門牌
                FROM      報修單
                WHERE     單據狀態 LIKE N'" & SQL文字(單據狀態) & "' ORDER BY  報修單號"

        SQL_Module.CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Returns nearby addresses (with case number) that have at least one lease in the given
    ''' status. Leases without a matching customer are excluded by the INNER JOIN.
    ''' </summary>
    Friend Sub SQL_鄰近地址類別(ByVal 承租狀態 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT DISTINCT 案件摘要總表.鄰近地址,案件摘要總表.單據編號
                         FROM              案件摘要_承租 INNER JOIN
                                                    客戶資料表 ON 案件摘要_承租.承租客 = 客戶資料表.流水號 INNER JOIN
                                                    案件摘要總表 ON 案件摘要_承租.單據編號 = 案件摘要總表.單據編號
                         WHERE          (案件摘要_承租.承租狀態 LIKE N'" & SQL文字(承租狀態) & "')"
        SQL_Module.CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Returns the building codes under one nearby address and door number, each once.
    ''' </summary>
    Friend Sub SQL_建坪編號類別(ByVal 鄰近地址 As String, ByVal 門牌 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT DISTINCT 案件摘要_建坪.建坪編號
                        FROM              案件摘要總表 INNER JOIN
                                                    案件摘要_建坪 ON 案件摘要總表.單據編號 = 案件摘要_建坪.單據編號
                        WHERE          (案件摘要總表.鄰近地址 LIKE N'" & SQL文字(鄰近地址) & "') AND 案件摘要_建坪.門牌 LIKE N'" & SQL文字(門牌) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Returns the door numbers under one nearby address, each once.
    ''' </summary>
    Friend Sub SQL_門牌類別(ByVal 鄰近地址 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT DISTINCT 案件摘要_建坪.門牌
                        FROM              案件摘要總表 INNER JOIN
                                                    案件摘要_建坪 ON 案件摘要總表.單據編號 = 案件摘要_建坪.單據編號
                        WHERE          (案件摘要總表.鄰近地址 LIKE N'" & SQL文字(鄰近地址) & "')"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Status is fixed to 'S'. A building whose 門牌 is empty matches any requested door number, so
    ''' tenants of unnumbered buildings appear under every door at that address.
    ''' </summary>
    Friend Sub SQL_租客類別(ByVal 鄰近地址 As String, ByVal 門牌 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT DISTINCT 客戶資料表.客戶名稱, 案件摘要_建坪.建坪編號
                        FROM              案件摘要_承租 INNER JOIN
                                                    客戶資料表 ON 案件摘要_承租.承租客 = 客戶資料表.流水號 INNER JOIN
                                                    案件摘要_建坪 ON 案件摘要_承租.建坪編號 = 案件摘要_建坪.流水號 INNER JOIN
                                                    案件摘要總表 ON 案件摘要_承租.單據編號 = 案件摘要總表.單據編號
                        WHERE          (案件摘要_承租.承租狀態 LIKE N'S') AND (案件摘要總表.鄰近地址 LIKE N'" & SQL文字(鄰近地址) & "') AND 
                                                    (案件摘要_建坪.門牌 LIKE N'" & SQL文字(門牌) & "' OR 案件摘要_建坪.門牌 LIKE N'')"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Looks a tenant up by exact customer name and building code, returning each combination of
    ''' door number and nearby address once.
    ''' </summary>
    Friend Sub SQL_承租客資料查詢(ByVal 承租客 As String, ByVal 建坪編號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT DISTINCT 客戶資料表.客戶名稱, 案件摘要_建坪.門牌, 案件摘要總表.鄰近地址
                        FROM              客戶資料表 INNER JOIN
                                                    案件摘要_承租 ON 客戶資料表.流水號 = 案件摘要_承租.承租客 INNER JOIN
                                                    案件摘要_建坪 ON 案件摘要_承租.建坪編號 = 案件摘要_建坪.流水號 INNER JOIN
                                                    案件摘要總表 ON 案件摘要_建坪.單據編號 = 案件摘要總表.單據編號    
                        WHERE          (客戶資料表.客戶名稱 LIKE N'" & SQL文字(承租客) & "')  AND 案件摘要_建坪.建坪編號 LIKE N'" & SQL文字(建坪編號) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns the greatest existing 報修單號 so the caller can derive the next number before
    ''' SQL_報修單_新增.
    ''' </summary>
    Friend Sub SQL_查詢最後一筆報修單號()

        SQL_Module.ConnOpen()

        SQL1 = "SELECT TOP(1) 報修單號 FROM 報修單 ORDER BY 報修單號 DESC"
        SQL_Module.CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Creates an empty repair order with status 未維修 and the given application date. 報修日期 and 維修日期
    ''' start as a single space rather than an empty string. SQL_報修單_修改 fills the details later.
    ''' </summary>
    Friend Sub SQL_報修單_新增(ByVal 報修單號 As String, 申請日期 As String)

        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO  報修單(報修單號, 報修人, 報修日期, 連絡電話, 接洽人員, 承租客, 案場, 鄰近地址, 原因, 維修日期, 維修狀況, 
                            維修人員, 單據狀態, 申請日期, 門牌  )  
                        VALUES  (N'" & SQL文字(報修單號) & "',N'',N' ',N'',N'',N'',N'',N'',N'',N' ',N'',N'',N'未維修',N'" & SQL文字(申請日期) & "',N'' )"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes a repair order by its number.
    ''' </summary>
    Friend Sub SQL_報修單刪除(ByVal 報修單號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "DELETE FROM 報修單 WHERE (報修單號 LIKE N'" & SQL文字(報修單號) & "')"
        SQL_Module.CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Updates all detail fields of a repair order but leaves 單據狀態 and 申請日期 unchanged. Status
    ''' changes go through SQL_報修單_修改狀態.
    ''' </summary>
    Friend Sub SQL_報修單_修改(ByVal 報修單號 As String, ByVal 報修人 As String, 報修日期 As String, 連絡電話 As String,
                               接洽人員 As String, 承租客 As String, 案場 As String, 鄰近地址 As String, 原因 As String,
                               維修日期 As String, 維修狀況 As String, 維修人員 As String, 門牌 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  報修單 SET 報修人=N'" & SQL文字(報修人) & "', 報修日期=N'" & SQL文字(報修日期) & "', 連絡電話=N'" & SQL文字(連絡電話) & "', 接洽人員=N'" & SQL文字(接洽人員) & "', 
                                承租客=N'" & SQL文字(承租客) & "', 案場=N'" & SQL文字(案場) & "', 鄰近地址=N'" & SQL文字(鄰近地址) & "', 原因=N'" & SQL文字(原因) & "', 維修日期=N'" & SQL文字(維修日期) & "',
                                維修狀況=N'" & SQL文字(維修狀況) & "', 維修人員=N'" & SQL文字(維修人員) & "'   , 門牌=N'" & SQL文字(門牌) & "' 
                         WHERE 報修單號 LIKE N'" & SQL文字(報修單號) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Sets the order's status to 已維修; no routine in this module sets it back to 未維修.
    ''' </summary>
    Friend Sub SQL_報修單_修改狀態(ByVal 報修單號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  報修單 SET 單據狀態 = N'已維修'
                         WHERE 報修單號 LIKE N'" & SQL文字(報修單號) & "'"
        SQL_Module.CmdSet_For_dr()


    End Sub

    ''' <summary>
    ''' 讀取條件 is appended after the FROM clause as-is. It must therefore carry its own WHERE or ORDER
    ''' BY keywords, or be empty to list every row. The LEFT OUTER JOIN keeps solar rows with no
    ''' matching case; their 製錶 is NULL.
    ''' </summary>
    Friend Sub SQL_案件太陽讀取_改(讀取條件 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT          案件摘要_太陽.流水號, 案件摘要_太陽.單據編號, 案件摘要_太陽.太陽_出租人, 案件摘要_太陽.太陽_承租人, 
                                                案件摘要_太陽.太陽_KW數, 案件摘要_太陽.太陽_租期, 案件摘要_太陽.[太陽_租金%], 案件摘要_太陽.太陽_出租方, 
                                                案件摘要_太陽.太陽_承租方, 案件摘要_太陽.太陽_饋線狀態, 案件摘要_太陽.太陽_並聯起租, 
                                                案件摘要_太陽.太陽_地主, 案件摘要_太陽.太陽_地址, 案件摘要總表.製錶
                         FROM              案件摘要_太陽 LEFT OUTER JOIN   案件摘要總表 ON 案件摘要_太陽.單據編號 = 案件摘要總表.單據編號
                         " & 讀取條件

        SQL_Module.CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Same as SQL_案件太陽清單新增, but also stores 太陽_地主 and 太陽_地址 on the solar row itself.
    ''' </summary>
    Friend Sub SQL_案件太陽清單新增_改(ByVal 單據編號 As String, ByVal 流水號 As String,
                                            ByVal 出租人 As String, ByVal 承租人 As String, ByVal KW數 As String, ByVal 租期 As String, ByVal 租金 As String, ByVal 出租方 As String, ByVal 承租方 As String,
                                    ByVal 饋線狀態 As String, ByVal 並聯起租 As String, ByVal 太陽_地主 As String, ByVal 太陽_地址 As String)
        SQL_Module.ConnOpen()

        SQL1 = "INSERT INTO  案件摘要_太陽 (單據編號, 流水號, 太陽_出租人, 太陽_承租人, 太陽_KW數, 太陽_租期, [太陽_租金%], 太陽_出租方, 太陽_承租方, 太陽_饋線狀態, 太陽_並聯起租, 太陽_地主, 太陽_地址
                ) VALUES   (N'" & SQL文字(單據編號) & "', N'" & SQL文字(流水號) & "', N'" & SQL文字(出租人) & "', N'" & SQL文字(承租人) & "',   N'" & SQL文字(KW數) & "', N'" & SQL文字(租期) & "', N'" & SQL文字(租金) & "' , N'" & SQL文字(出租方) & "', 
               N'" & SQL文字(承租方) & "' , N'" & SQL文字(饋線狀態) & "' , N'" & SQL文字(並聯起租) & "', N'" & SQL文字(太陽_地主) & "', N'" & SQL文字(太陽_地址) & "' )"
        SQL_Module.CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Same update as SQL_案件摘要太陽修改, plus the 太陽_地主 and 太陽_地址 columns, still matched only by the
    ''' row's 流水號.
    ''' </summary>
    Friend Sub SQL_案件摘要太陽修改_改(ByVal 出租人 As String, ByVal 承租人 As String, ByVal KW數 As String, ByVal 租期 As String, ByVal 租金 As String, ByVal 出租方 As String, ByVal 承租方 As String,
                                    ByVal 饋線狀態 As String, ByVal 並聯起租 As String, ByVal 流水號 As String, ByVal 太陽_地主 As String, ByVal 太陽_地址 As String)
        SQL_Module.ConnOpen()

        SQL1 = "UPDATE  案件摘要_太陽  SET 太陽_出租人 = N'" & SQL文字(出租人) & "', 太陽_承租人 = N'" & SQL文字(承租人) & "', 太陽_KW數 = N'" & SQL文字(KW數) & "', 
                                           太陽_租期 = N'" & SQL文字(租期) & "', [太陽_租金%] = N'" & SQL文字(租金) & "' , 太陽_出租方 = N'" & SQL文字(出租方) & "' , 太陽_承租方 = N'" & SQL文字(承租方) & "' , 
                                           太陽_饋線狀態 = N'" & SQL文字(饋線狀態) & "' ,太陽_並聯起租 = N'" & SQL文字(並聯起租) & "' ,太陽_地主 = N'" & SQL文字(太陽_地主) & "' ,太陽_地址 = N'" & SQL文字(太陽_地址) & "' 
                WHERE   流水號 LIKE N'" & SQL文字(流水號) & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Returns the address and landowner of one case by its number.
    ''' </summary>
    Friend Sub SQL_取得地號(ByVal 單據編號 As String)

        SQL_Module.ConnOpen()

        SQL1 = "SELECT       [地址/地號], 地主
                        FROM              案件摘要總表
                        WHERE   單據編號 LIKE N'" & SQL文字(單據編號) & "'"
        SQL_Module.CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Picks the first document database, in name order, whose 已滿 flag is 0. When every database is
    ''' flagged full, no row is returned.
    ''' </summary>
    Friend Sub SQL_資料庫選擇()
        SQL_Module.ConnOpen()

        SQL1 = "SELECT  TOP (1) 文件資料庫  FROM  文件資料庫管理  WHERE  已滿 = 0  ORDER BY  文件資料庫"
        SQL_Module.CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Returns the year list in ascending order.
    ''' </summary>
    Friend Sub SQL_年份()
        SQL_Module.ConnOpen()

        SQL1 = "SELECT  年份   FROM   年份清單    ORDER  BY   年份 "
        SQL_Module.CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Prepares a value for placement inside an N'…' literal. Nothing becomes an empty string, and
    ''' each single quote is doubled, so O'Neil becomes O''Neil and the literal does not end early.
    ''' Other characters, including LIKE wildcards, pass through unchanged.
    ''' </summary>
    Private Function SQL文字(ByVal 值 As String) As String
        If 值 Is Nothing Then Return ""
        Return 值.Replace("'", "''")
    End Function


End Module
