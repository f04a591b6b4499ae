-- NORSALIX 資料庫結構 (SQL Server)。各畫面的資料表依其 SQL 的名稱建立。

CREATE TABLE 版本號管理 (
    系統認證版本號 nvarchar(10) NOT NULL
)
GO
INSERT INTO 版本號管理 (系統認證版本號) VALUES (N'2024100101')
GO

CREATE TABLE 使用者權限管理表 (
    帳號 nvarchar(50) NOT NULL,
    密碼 nvarchar(50),
    密碼日期 nvarchar(20),
    姓名 nvarchar(50),
    部門 nvarchar(50),
    處別 nvarchar(50),
    課別 nvarchar(50),
    組別 nvarchar(50),
    職稱 nvarchar(50),
    級別 nvarchar(10),
    ID卡號 nvarchar(20),
    NAS帳號 nvarchar(50),
    NAS密碼 nvarchar(50),
    CC01 bit NOT NULL DEFAULT 0,
    CC02 bit NOT NULL DEFAULT 0,
    CC03 bit NOT NULL DEFAULT 0,
    CC04 bit NOT NULL DEFAULT 0,
    CC05 bit NOT NULL DEFAULT 0,
    CC06 bit NOT NULL DEFAULT 0,
    CC07 bit NOT NULL DEFAULT 0,
    CC08 bit NOT NULL DEFAULT 0,
    CC09 bit NOT NULL DEFAULT 0,
    CC10 bit NOT NULL DEFAULT 0,
    CC11 bit NOT NULL DEFAULT 0,
    CC12 bit NOT NULL DEFAULT 0,
    CC13 bit NOT NULL DEFAULT 0,
    CC14 bit NOT NULL DEFAULT 0,
    CC15 bit NOT NULL DEFAULT 0,
    CC16 bit NOT NULL DEFAULT 0,
    CC17 bit NOT NULL DEFAULT 0,
    CC18 bit NOT NULL DEFAULT 0,
    CC19 bit NOT NULL DEFAULT 0,
    CC20 bit NOT NULL DEFAULT 0,
    CC21 bit NOT NULL DEFAULT 0,
    CC22 bit NOT NULL DEFAULT 0,
    CC23 bit NOT NULL DEFAULT 0,
    CC24 bit NOT NULL DEFAULT 0,
    CC25 bit NOT NULL DEFAULT 0,
    CC26 bit NOT NULL DEFAULT 0,
    CC27 bit NOT NULL DEFAULT 0,
    CC28 bit NOT NULL DEFAULT 0,
    CC29 bit NOT NULL DEFAULT 0,
    CC30 bit NOT NULL DEFAULT 0,
    CC31 bit NOT NULL DEFAULT 0,
    CC32 bit NOT NULL DEFAULT 0,
    CC33 bit NOT NULL DEFAULT 0,
    CC34 bit NOT NULL DEFAULT 0,
    CC35 bit NOT NULL DEFAULT 0,
    CC36 bit NOT NULL DEFAULT 0,
    CC37 bit NOT NULL DEFAULT 0,
    CC38 bit NOT NULL DEFAULT 0,
    CC39 bit NOT NULL DEFAULT 0,
    CC40 bit NOT NULL DEFAULT 0,
    CC41 bit NOT NULL DEFAULT 0,
    CC42 bit NOT NULL DEFAULT 0,
    CC43 bit NOT NULL DEFAULT 0,
    CC44 bit NOT NULL DEFAULT 0,
    CC45 bit NOT NULL DEFAULT 0,
    CC46 bit NOT NULL DEFAULT 0,
    CC47 bit NOT NULL DEFAULT 0,
    CC48 bit NOT NULL DEFAULT 0,
    CC49 bit NOT NULL DEFAULT 0,
    CC50 bit NOT NULL DEFAULT 0,
    CC51 bit NOT NULL DEFAULT 0,
    CC52 bit NOT NULL DEFAULT 0,
    CC53 bit NOT NULL DEFAULT 0,
    CC54 bit NOT NULL DEFAULT 0,
    CC55 bit NOT NULL DEFAULT 0,
    CC56 bit NOT NULL DEFAULT 0,
    CC57 bit NOT NULL DEFAULT 0,
    CC58 bit NOT NULL DEFAULT 0,
    CC59 bit NOT NULL DEFAULT 0,
    CC60 bit NOT NULL DEFAULT 0,
    CC61 bit NOT NULL DEFAULT 0,
    CC62 bit NOT NULL DEFAULT 0,
    CC63 bit NOT NULL DEFAULT 0,
    CC64 bit NOT NULL DEFAULT 0,
    CC65 bit NOT NULL DEFAULT 0,
    CC66 bit NOT NULL DEFAULT 0,
    CC67 bit NOT NULL DEFAULT 0,
    CC68 bit NOT NULL DEFAULT 0,
    CC69 bit NOT NULL DEFAULT 0,
    CC70 bit NOT NULL DEFAULT 0,
    CC71 bit NOT NULL DEFAULT 0,
    CC72 bit NOT NULL DEFAULT 0,
    CC73 bit NOT NULL DEFAULT 0,
    CC74 bit NOT NULL DEFAULT 0,
    CC75 bit NOT NULL DEFAULT 0,
    CC76 bit NOT NULL DEFAULT 0,
    CC77 bit NOT NULL DEFAULT 0,
    CC78 bit NOT NULL DEFAULT 0,
    CC79 bit NOT NULL DEFAULT 0,
    CC80 bit NOT NULL DEFAULT 0,
    CC81 bit NOT NULL DEFAULT 0,
    CC82 bit NOT NULL DEFAULT 0,
    CC83 bit NOT NULL DEFAULT 0,
    CC84 bit NOT NULL DEFAULT 0,
    CC85 bit NOT NULL DEFAULT 0,
    CC86 bit NOT NULL DEFAULT 0,
    CC87 bit NOT NULL DEFAULT 0,
    CC88 bit NOT NULL DEFAULT 0,
    CC89 bit NOT NULL DEFAULT 0,
    CC90 bit NOT NULL DEFAULT 0,
    CC91 bit NOT NULL DEFAULT 0,
    CC92 bit NOT NULL DEFAULT 0,
    CC93 bit NOT NULL DEFAULT 0,
    CC94 bit NOT NULL DEFAULT 0,
    CC95 bit NOT NULL DEFAULT 0,
    CC96 bit NOT NULL DEFAULT 0,
    CC97 bit NOT NULL DEFAULT 0,
    CC98 bit NOT NULL DEFAULT 0,
    CC99 bit NOT NULL DEFAULT 0,
    CC100 bit NOT NULL DEFAULT 0,
    CC101 bit NOT NULL DEFAULT 0,
    CC102 bit NOT NULL DEFAULT 0,
    CC103 bit NOT NULL DEFAULT 0,
    CC104 bit NOT NULL DEFAULT 0,
    CC105 bit NOT NULL DEFAULT 0,
    CC106 bit NOT NULL DEFAULT 0,
    CC107 bit NOT NULL DEFAULT 0,
    CC108 bit NOT NULL DEFAULT 0,
    CC109 bit NOT NULL DEFAULT 0,
    CC110 bit NOT NULL DEFAULT 0,
    CC111 bit NOT NULL DEFAULT 0,
    CC112 bit NOT NULL DEFAULT 0,
    CC113 bit NOT NULL DEFAULT 0,
    CC114 bit NOT NULL DEFAULT 0,
    CC115 bit NOT NULL DEFAULT 0,
    CC116 bit NOT NULL DEFAULT 0,
    CC117 bit NOT NULL DEFAULT 0,
    CC118 bit NOT NULL DEFAULT 0,
    CC119 bit NOT NULL DEFAULT 0,
    CC120 bit NOT NULL DEFAULT 0,
    CC121 bit NOT NULL DEFAULT 0,
    CC122 bit NOT NULL DEFAULT 0,
    CC123 bit NOT NULL DEFAULT 0,
    CC124 bit NOT NULL DEFAULT 0,
    CC125 bit NOT NULL DEFAULT 0,
    CC126 bit NOT NULL DEFAULT 0,
    CC127 bit NOT NULL DEFAULT 0,
    CC128 bit NOT NULL DEFAULT 0
)
GO

CREATE TABLE 系統綁定電腦資訊 (
    MAC碼 nvarchar(50),
    硬碟ID nvarchar(50),
    硬碟序列 nvarchar(100),
    磁盘型態 nvarchar(100)
)
GO

CREATE TABLE 系統預設值 (
    密碼重設天數 int,
    行政採購二級 int,
    建築採購二級 int,
    比例1 float,
    比例2 float,
    比例3 float,
    圖片伺服器上限 int,
    公司名稱 nvarchar(100),
    地址 nvarchar(200),
    電話 nvarchar(50),
    傳真 nvarchar(50),
    簡稱 nvarchar(50)
)
GO
INSERT INTO 系統預設值 (密碼重設天數) VALUES (90)
GO

-- 閒置登出 (秒)：timeExit 秒無操作要求重新登入，之後 timeExit2 秒未登入即結束程式。
CREATE TABLE 系統閒置時間設定 (
    timeExit int NOT NULL,
    timeExit2 int NOT NULL
)
GO
INSERT INTO 系統閒置時間設定 (timeExit, timeExit2) VALUES (1800, 300)
GO

-- FTP資料夾管理 (系統執行檔版本管理)
CREATE TABLE FTP資料夾管理 (
    資料夾名稱 nvarchar(50) NOT NULL,
    指定頁面 nvarchar(100),
    備註 nvarchar(200),
    指定 nvarchar(50)
)
GO

-- 公函 (issue 13)：公函控制表；公司資料 (公司名稱, 地址, 電話, 傳真, 簡稱) 讀自 系統預設值。
CREATE TABLE 公函控制表 (
    流水號 nvarchar(20) NOT NULL,
    發文日期 nvarchar(20),
    承辦人 nvarchar(50),
    受文者 nvarchar(200),
    速別 nvarchar(20),
    密等及解密條件 nvarchar(100),
    附件 nvarchar(200),
    主旨 nvarchar(500),
    說明 nvarchar(4000),
    正本 nvarchar(200),
    副本 nvarchar(200),
    已儲存 bit NOT NULL DEFAULT 0,
    已作廢 bit NOT NULL DEFAULT 0,
    手機 nvarchar(50),
    標題 nvarchar(100),
    已核准 bit NOT NULL DEFAULT 0,
    核准人 nvarchar(50),
    核准日期 nvarchar(20),
    已送審 bit NOT NULL DEFAULT 0,
    送審日期 nvarchar(20)
)
GO
