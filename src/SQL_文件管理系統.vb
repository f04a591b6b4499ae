''' <summary>
''' Builds and runs SQL text for two document tables: the official-letter table 公函控制表 and the shared
''' 簽呈控制表, which holds several document kinds told apart by 文件類型. Every public routine follows the
''' same order: it calls ConnOpen first, then writes the statement into the shared SQL1 (and, for
''' list searches, a filter fragment into SQL2), then hands off to CmdSet_For_dr for single reads
''' and writes or to CmdSet_For_DGV for grid lists. Inputs come from parameters, the shared PA, PA1
''' and PA56 values, gUserName, or text boxes on the 公函 form, and each text value passes through
''' SqlText before it is placed inside an N'...' literal.
''' </summary>
Module SQL_文件管理系統
    ''' <summary>
    ''' Doubles each single quote so the value stays inside one T-SQL string literal, so O'Neil
    ''' becomes O''Neil; it adds no surrounding quotes, so callers wrap the result in N'...'.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Wraps the value as a bracketed identifier and doubles any closing bracket, so a]b becomes
    ''' [a]]b]; it is used where the value names a column alias rather than data.
    ''' </summary>
    Private Function SqlName(value As String) As String
        Return "[" & Replace(value, "]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Reads the company name, address, phone, fax and short name from the defaults table through
    ''' the reader path.
    ''' </summary>
    Friend Sub SQL_讀取公司資料()
        ConnOpen()
        SQL1 = "SELECT 公司名稱 , 地址,電話,傳真,簡稱 FROM 系統預設值"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_公函_控制表清單(已作廢 As String, 已送審 As String, 已核准 As String)
        ConnOpen()
        ' An empty PA56 means no search; otherwise the term is matched as a substring in any of
        ' five text columns, with each copy escaped separately.
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (公函控制表.受文者 LIKE N'%" & SqlText(PA56) & "%' OR 公函控制表.主旨 LIKE N'%" & SqlText(PA56) & "%' OR 公函控制表.說明 LIKE N'%" & SqlText(PA56) & "%'
                    Or 公函控制表.正本 Like N'%" & SqlText(PA56) & "%'OR 公函控制表.副本 LIKE N'%" & SqlText(PA56) & "%')"
        End If
        ' The three flag arguments are compared as quoted text, so callers pass values such as 0
        ' or 1 as strings; rows come back newest serial first.
        SQL1 = "SELECT 流水號 AS 發文字號,發文日期,承辦人,受文者,速別,密等及解密條件,附件,主旨,說明,正本,副本,已儲存,已作廢,手機,標題 FROM 公函控制表
                WHERE 已作廢 = N'" & SqlText(已作廢) & "' AND 已送審 = N'" & SqlText(已送審) & "'  AND 已核准 = N'" & SqlText(已核准) & "'" & SQL2 & " 
                ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_公函_控制表清單1()
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (公函控制表.受文者 LIKE N'%" & SqlText(PA56) & "%' OR 公函控制表.主旨 LIKE N'%" & SqlText(PA56) & "%' OR 公函控制表.說明 LIKE N'%" & SqlText(PA56) & "%'
                    Or 公函控制表.正本 Like N'%" & SqlText(PA56) & "%'OR 公函控制表.副本 LIKE N'%" & SqlText(PA56) & "%')"
        End If
        ' Unlike the list above, this one takes no flag arguments and returns only voided letters,
        ' without the 標題 column.
        SQL1 = "SELECT 流水號 AS 發文字號,發文日期,承辦人,受文者,速別,密等及解密條件,附件,主旨,說明,正本,副本,已儲存,已作廢,手機 FROM 公函控制表
                WHERE  已作廢 = 1 " & SQL2 & " 
                ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_公函_查詢第一筆單號()
        ConnOpen()
        ' No wildcards are added around PA, so LIKE matches the whole value unless PA itself holds
        ' % or _.
        SQL1 = "SELECT TOP (1)  流水號 FROM 公函控制表 WHERE ( 流水號 LIKE N'" & SqlText(PA) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_公函_新增一筆公函控制表()
        ConnOpen()
        ' Only the serial (PA) and the date (PA1) are set; each text column starts empty and each
        ' flag at 0, so the new letter is unsaved, not voided, unsubmitted and unapproved.
        SQL1 = "INSERT INTO 公函控制表 (流水號, 發文日期, 承辦人, 受文者, 速別, 密等及解密條件, 附件, 主旨, 說明, 正本, 副本,已儲存,已作廢,手機,標題, 已核准, 核准人,
                        核准日期, 已送審, 送審日期 ) VALUES (N'" & SqlText(PA) & "', N'" & SqlText(PA1) & "', N'', N'', N'', N'', N'', N'', N'', N'', N'', 0, 0,N'',N'',0,N'',N'',0,N'')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_公函_控制表刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 公函控制表 WHERE (流水號 LIKE N'" & SqlText(公函.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_公函_控制表修改()
        ConnOpen()
        ' Writes every editable field from the 公函 form and the date from PA1, and puts 已儲存 and 已作廢
        ' back to 0, so a locked or voided letter becomes editable again after this update.
        SQL1 = "UPDATE 公函控制表 SET 承辦人 = N'" & SqlText(公函.承辦人_tb.Text) & "', 受文者 = N'" & SqlText(公函.受文者_tb.Text) & "', 
                                        速別= N'" & SqlText(公函.速別_tb.Text) & "', 密等及解密條件 = N'" & SqlText(公函.密等_tb.Text) & "', 
                                        附件 = N'" & SqlText(公函.附件_tb.Text) & "', 主旨 = N'" & SqlText(公函.主旨_tb.Text) & "', 
                                        說明 = N'" & SqlText(公函.說明_rtb.Text) & "', 正本 = N'" & SqlText(公函.正本_tb.Text) & "', 
                                        副本 = N'" & SqlText(公函.副本_tb.Text) & "', 已儲存 = 0, 
                                        已作廢 = 0, 手機 = N'" & SqlText(公函.手機_tb.Text) & "',發文日期=N'" & SqlText(PA1) & "',
                                        標題 = N'" & SqlText(公函.標題_tb.Text) & "'
                 WHERE (流水號 LIKE N'" & SqlText(公函.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_公函_控制表作廢()
        ConnOpen()
        SQL1 = "UPDATE 公函控制表 SET 已作廢 = 1 WHERE (流水號 LIKE N'" & SqlText(公函.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_公函_控制表鎖定()
        ConnOpen()
        ' Unlike the other updates, this one matches the serial with = and a non-N literal.
        SQL1 = "UPDATE 公函控制表 SET 已儲存 = 1 WHERE (流水號 ='" & SqlText(公函.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_公函_控制表送審(送審日期 As String, 流水號 As String)
        ConnOpen()
        SQL1 = "UPDATE 公函控制表 SET 已送審 = 1, 送審日期 = N'" & SqlText(送審日期) & "' WHERE (流水號 LIKE N'" & SqlText(流水號) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_公函_控制表退件(流水號 As String)
        ConnOpen()
        ' Reverses a submission: the flag returns to 0 and the submission date is cleared to an
        ' empty string.
        SQL1 = "UPDATE 公函控制表 SET 已送審 = 0, 送審日期 = N'' WHERE (流水號 LIKE N'" & SqlText(流水號) & "')"
        CmdSet_For_dr()
    End Sub
    '公函_審核_系統
    Friend Sub SQL_公函_控制表過審(流水號 As String, 核准日期 As String, 核准人 As String)
        ConnOpen()
        ' Sets the approval flag and records who approved and when; 已送審 is left untouched.
        SQL1 = "UPDATE 公函控制表 SET 已核准 = 1, 核准日期 = N'" & SqlText(核准日期) & "',核准人=N'" & SqlText(核准人) & "'  WHERE (流水號 LIKE N'" & SqlText(流水號) & "')"
        CmdSet_For_dr()
    End Sub
    'SQL_通用_文件_控制表系統
    Friend Sub SQL_通用_控制表清單(文件類型 As String)
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (簽呈控制表.檔案名稱 LIKE N'%" & SqlText(PA56) & "%' OR 簽呈控制表.主旨 LIKE N'%" & SqlText(PA56) & "%' OR 簽呈控制表.說明 LIKE N'%" & SqlText(PA56) & "%'
                    Or 簽呈控制表.擬辦 Like N'%" & SqlText(PA56) & "%')"
        End If
        ' SqlName turns the type into the date column's alias, so 簽呈 gives [簽呈日期] and the grid
        ' header follows the document kind; only non-voided rows of that kind are listed.
        SQL1 = "SELECT 選擇日期 AS " & SqlName(文件類型 & "日期") & ",檔案名稱,流水號,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,開單人 FROM 簽呈控制表
                WHERE (已作廢 = 0) AND (文件類型 LIKE N'" & SqlText(文件類型) & "') " & SQL2 & " 
                ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_通用_控制表清單1(文件類型 As String)
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            ' This voided list also searches 開單人, which the active list above does not.
            SQL2 = " AND (簽呈控制表.檔案名稱 LIKE N'%" & SqlText(PA56) & "%' OR 簽呈控制表.主旨 LIKE N'%" & SqlText(PA56) & "%' OR 簽呈控制表.說明 LIKE N'%" & SqlText(PA56) & "%'
                    OR 簽呈控制表.擬辦 Like N'%" & SqlText(PA56) & "%' OR 簽呈控制表.開單人 Like N'%" & SqlText(PA56) & "%')"
        End If
        SQL1 = "SELECT 選擇日期 AS " & SqlName(文件類型 & "日期") & ",檔案名稱,流水號,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,開單人 FROM 簽呈控制表
                WHERE 已作廢 = 1  AND (文件類型 LIKE N'" & SqlText(文件類型) & "') " & SQL2 & " 
                ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_通用_查詢第一筆單號()
        ConnOpen()
        ' Takes the highest serial across all document kinds, not only one 文件類型.
        SQL1 = "SELECT TOP (1)  流水號 FROM 簽呈控制表 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_通用_新增一筆簽呈控制表(文件類型 As String)
        ConnOpen()
        ' The creator comes from gUserName; all content fields start empty and both flags at 0.
        SQL1 = "INSERT INTO 簽呈控制表 (流水號 ,檔案名稱,選擇日期,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,文件類型,開單人) VALUES (N'" & SqlText(PA) & "', N'', N'" & SqlText(PA1) & "', N'', N'', N'', N'', N'', N'', N'', N'',N'',N'', 0, 0,N'" & SqlText(文件類型) & "',N'" & SqlText(gUserName) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_通用_控制表刪除(流水號 As String)
        ConnOpen()
        ' Deletes by serial alone, across every document kind, unlike the updates below that also
        ' match 文件類型.
        SQL1 = "DELETE FROM 簽呈控制表 WHERE (流水號 LIKE N'" & SqlText(流水號) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_通用_控制表修改(檔案名稱 As String, 主旨 As String, 說明 As String, 擬辦 As String, 敬陳一 As String,
                               敬陳二 As String, 敬會一 As String, 敬會二 As String, 敬會三 As String, 敬會四 As String, 敬會五 As String, 流水號 As String, 文件類型 As String)
        ConnOpen()
        ' Both serial and type must match; like the letter update, this resets 已儲存 and 已作廢 to 0.
        SQL1 = "UPDATE 簽呈控制表 SET 檔案名稱 = N'" & SqlText(檔案名稱) & "', 主旨 = N'" & SqlText(主旨) & "',  說明= N'" & SqlText(說明) & "', 擬辦 = N'" & SqlText(擬辦) & "', 敬陳一 = N'" & SqlText(敬陳一) & "',
                                        敬陳二 = N'" & SqlText(敬陳二) & "',  敬會一 = N'" & SqlText(敬會一) & "', 敬會二 = N'" & SqlText(敬會二) & "',  敬會三 = N'" & SqlText(敬會三) & "', 敬會四 = N'" & SqlText(敬會四) & "',
                                        敬會五 = N'" & SqlText(敬會五) & "', 已儲存 = 0, 已作廢 = 0
                 WHERE (流水號 LIKE N'" & SqlText(流水號) & "') AND (文件類型 LIKE N'" & SqlText(文件類型) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_通用_控制表作廢(流水號 As String, 文件類型 As String)
        ConnOpen()
        SQL1 = "UPDATE 簽呈控制表 SET 已作廢 = 1 WHERE (流水號 LIKE N'" & SqlText(流水號) & "') AND  (文件類型 LIKE N'" & SqlText(文件類型) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_通用_控制表鎖定(流水號 As String, 文件類型 As String)
        ConnOpen()
        ' Sets 已儲存 to 1; a later call to SQL_通用_控制表修改 clears it again.
        SQL1 = "UPDATE 簽呈控制表 SET 已儲存 = 1 WHERE (流水號 LIKE N'" & SqlText(流水號) & "') AND (文件類型 LIKE N'" & SqlText(文件類型) & "')"
        CmdSet_For_dr()
    End Sub

End Module
