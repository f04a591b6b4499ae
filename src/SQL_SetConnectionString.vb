''' <summary>
''' Fills three connection strings. ConString and ConString2 take their host from 登入人IP, and
''' ConString2 also takes its catalog from 圖片庫, while ConString4 uses a fixed server. All of them
''' set Connection Timeout=0, so an open waits without limit.
''' </summary>
Module SQL_連線字串

    Friend Sub SQL_連線字串_主機()
        ConString = "Data Source=" & 登入人IP & ";Initial Catalog=NORSALIX;Persist Security Info=True;User ID=<DB_USER>;Password=<DB_PASSWORD>;Max pool size = 200;Connection Timeout=0"
    End Sub
    Friend Sub SQL_連線字串_國外()
        ConString4 = "Data Source=db-overseas.example,12711;Initial Catalog=GCM-IP-DATE01;Persist Security Info=True;User ID=<OVERSEAS_DB_USER>;Password=<OVERSEAS_DB_PASSWORD>;Max pool size = 200;Connection Timeout=0"
    End Sub
    Friend Sub SQL_連線字串_圖片資料庫()
        ConString2 = "Data Source=" & 登入人IP & ";Initial Catalog=" & 圖片庫 & ";Persist Security Info=True;User ID=<DB_USER>;Password=<DB_PASSWORD>;Max pool size = 200;Connection Timeout=0"
    End Sub
End Module
