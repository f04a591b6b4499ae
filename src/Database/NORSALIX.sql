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
    月薪 int,
    時薪 int,
    主管加級 int,
    職務加級 int,
    勞保費 int,
    健保費 int,
    到職日 nvarchar(20),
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

-- 系統組織架構設定 (#15)：職稱清單與 部/處/課/組 清單 (部 1 碼、處 2 碼、課 3 碼、組 4 碼的代號開頭)，
-- 職稱的預設權限與跨部門權限。
CREATE TABLE HX職稱清單 (
    部 nvarchar(50),
    處 nvarchar(50),
    課 nvarchar(50),
    組 nvarchar(50),
    職稱 nvarchar(50),
    級別 nvarchar(10)
)
GO

CREATE TABLE HX部門清單 (
    部門 nvarchar(50)
)
GO

CREATE TABLE HX處別清單 (
    處別 nvarchar(50)
)
GO

CREATE TABLE HX課別清單 (
    課別 nvarchar(50)
)
GO

CREATE TABLE HX組別清單 (
    組別 nvarchar(50)
)
GO

CREATE TABLE 系統權限預設表 (
    職稱 nvarchar(50),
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

CREATE TABLE 系統跨部門權限表 (
    職稱 nvarchar(50),
    姓名 nvarchar(50),
    授權 bit NOT NULL DEFAULT 0
)
GO

-- 案件摘要表 (#7)：案件、土地、租賃條件、區塊/建物、租金明細、承租、太陽能，承租客 (客戶資料表)，新附件所放的圖片資料庫。
CREATE TABLE 案件摘要總表 (
    單據編號 nvarchar(50),
    [地址/地號] nvarchar(200),
    地主 nvarchar(200),
    聯絡人 nvarchar(200),
    面積編號 nvarchar(50),
    建坪編號 nvarchar(50),
    使用用途 nvarchar(200),
    土地租期 nvarchar(50),
    租期備註 nvarchar(200),
    土地月租 nvarchar(50),
    每坪月租 nvarchar(50),
    保證月 nvarchar(50),
    [押金/保證金] nvarchar(50),
    免租興建期 nvarchar(50),
    建期備註 nvarchar(200),
    建照核准日 nvarchar(50),
    取得使用執照日 nvarchar(50),
    太陽_出租人 nvarchar(200),
    太陽_承租人 nvarchar(200),
    太陽_KW數 nvarchar(50),
    太陽_租期 nvarchar(200),
    [太陽_租金%] nvarchar(50),
    製錶 nvarchar(50),
    備註 nvarchar(4000),
    圖片庫 nvarchar(50),
    鄰近地址 nvarchar(200),
    所有權人 nvarchar(200),
    承租公司名 nvarchar(200),
    使用分區 nvarchar(200),
    容積率 nvarchar(200),
    起造人 nvarchar(200),
    郵遞區號 nvarchar(50)
)
GO

CREATE TABLE 案件摘要_土地 (
    單據編號 nvarchar(50),
    流水號 nvarchar(50),
    地主 nvarchar(200),
    面積編號 nvarchar(50),
    土地面積 nvarchar(50),
    坪數 nvarchar(50),
    使用用途 nvarchar(200),
    土地租期 nvarchar(50),
    租期備註 nvarchar(200),
    土地月租 nvarchar(50),
    每坪月租 nvarchar(50),
    保證月 nvarchar(50),
    [押金/保證金] nvarchar(50),
    免租興建期 nvarchar(50),
    建期備註 nvarchar(200),
    建照核准日 nvarchar(50),
    取得使用執照日 nvarchar(50),
    備註 nvarchar(4000),
    免稅 bit,
    興建保證金 nvarchar(50),
    保證金返還日 nvarchar(50),
    興建保證金返還日 nvarchar(50),
    暫訂租賃期間 nvarchar(200),
    實際租賃期間 nvarchar(200),
    土地區塊 nvarchar(50),
    興建保證月 nvarchar(50),
    暫訂租賃月 nvarchar(50),
    實際租賃月 nvarchar(50)
)
GO

CREATE TABLE 案件摘要_土地_租賃條件 (
    流水號 nvarchar(50),
    單據編號 nvarchar(50),
    土地流水號 nvarchar(50),
    租賃條件1時間 nvarchar(200),
    租賃條件2時間 nvarchar(200),
    租賃條件3時間 nvarchar(200),
    租賃條件4時間 nvarchar(200),
    租賃條件5時間 nvarchar(200),
    租賃條件6時間 nvarchar(200),
    租賃條件7時間 nvarchar(200),
    租賃條件1金額 nvarchar(50),
    租賃條件2金額 nvarchar(50),
    租賃條件3金額 nvarchar(50),
    租賃條件4金額 nvarchar(50),
    租賃條件5金額 nvarchar(50),
    租賃條件6金額 nvarchar(50),
    租賃條件7金額 nvarchar(50)
)
GO

CREATE TABLE 案件摘要_建坪 (
    單據編號 nvarchar(50),
    流水號 nvarchar(50),
    建坪編號 nvarchar(50),
    備註 nvarchar(4000),
    坪數 nvarchar(50),
    面寬 nvarchar(50),
    深度 nvarchar(50),
    高度 nvarchar(50),
    滴水高度 nvarchar(50),
    屋面方向 nvarchar(200),
    建照號碼 nvarchar(200),
    使用用途 nvarchar(200),
    使用執照號碼 nvarchar(200),
    門牌 nvarchar(200),
    建號 nvarchar(200),
    簽約日 nvarchar(50),
    其他約定事項 nvarchar(4000),
    面積土地 nvarchar(200),
    面積建物 nvarchar(200)
)
GO

CREATE TABLE 案件摘要_建坪_租金明細 (
    單據編號 nvarchar(50),
    建坪編號 nvarchar(50),
    租金明細編號 nvarchar(50),
    流水號 nvarchar(50),
    租金明細內容 nvarchar(4000),
    編號 nvarchar(50),
    租金明細1時間 nvarchar(200),
    租金明細2時間 nvarchar(200),
    租金明細3時間 nvarchar(200),
    租金明細4時間 nvarchar(200),
    租金明細5時間 nvarchar(200),
    租金明細1金額 nvarchar(50),
    租金明細2金額 nvarchar(50),
    租金明細3金額 nvarchar(50),
    租金明細4金額 nvarchar(50),
    租金明細5金額 nvarchar(50)
)
GO

CREATE TABLE 案件摘要_承租 (
    單據編號 nvarchar(50),
    建坪編號 nvarchar(50),
    流水號 nvarchar(50),
    承租狀態 nvarchar(50),
    承租客 nvarchar(50),
    聯絡人1 nvarchar(200),
    電話1 nvarchar(50),
    聯絡人2 nvarchar(200),
    電話2 nvarchar(50),
    聯絡人3 nvarchar(200),
    電話3 nvarchar(50),
    開發窗口 nvarchar(200),
    [店長/店經理] nvarchar(200),
    [坪數/區塊面積] nvarchar(200),
    租期開始 nvarchar(50),
    租期結束 nvarchar(50),
    免租期 nvarchar(200),
    租金 nvarchar(50),
    [押金/保證金] nvarchar(50),
    保證金備註 nvarchar(4000),
    免稅 bit
)
GO

CREATE TABLE 案件摘要_太陽 (
    單據編號 nvarchar(50),
    流水號 nvarchar(50),
    太陽_出租人 nvarchar(200),
    太陽_承租人 nvarchar(200),
    太陽_KW數 nvarchar(50),
    太陽_租期 nvarchar(200),
    [太陽_租金%] nvarchar(50),
    太陽_出租方 nvarchar(200),
    太陽_承租方 nvarchar(200),
    太陽_饋線狀態 nvarchar(200),
    太陽_並聯起租 nvarchar(200),
    太陽_地主 nvarchar(200),
    太陽_地址 nvarchar(200)
)
GO

CREATE TABLE 客戶資料表 (
    流水號 nvarchar(50),
    客戶名稱 nvarchar(200),
    類別 nvarchar(50),
    電話 nvarchar(50),
    傳真 nvarchar(50),
    地址 nvarchar(200),
    姓名 nvarchar(200),
    [單位/職稱] nvarchar(200),
    聯繫方式 nvarchar(200),
    負責區域 nvarchar(200),
    文件伺服器 nvarchar(50),
    來源 nvarchar(200),
    簽約 nvarchar(200),
    客需 nvarchar(4000),
    訪談編號 nvarchar(50),
    經營模式 nvarchar(200),
    集團 nvarchar(200),
    姓名1 nvarchar(200),
    [單位/職稱1] nvarchar(200),
    聯繫方式1 nvarchar(200),
    負責區域1 nvarchar(200),
    姓名2 nvarchar(200),
    [單位/職稱2] nvarchar(200),
    聯繫方式2 nvarchar(200),
    負責區域2 nvarchar(200)
)
GO

CREATE TABLE 文件資料庫管理 (
    文件資料庫 nvarchar(50) NOT NULL,
    已滿 bit NOT NULL DEFAULT 0
)
GO
INSERT INTO 文件資料庫管理 (文件資料庫) VALUES (N'圖片庫')
GO

-- 報修單 (#9)：報修單；日期欄存文字 (新增時報修日期、維修日期為 N' ')。鄰近地址、門牌、承租客的下拉讀 案件摘要總表、案件摘要_建坪、案件摘要_承租、客戶資料表 (#7)。
CREATE TABLE 報修單 (
    報修單號 nvarchar(50),
    申請日期 nvarchar(50),
    報修人 nvarchar(200),
    報修日期 nvarchar(50),
    連絡電話 nvarchar(50),
    接洽人員 nvarchar(200),
    承租客 nvarchar(200),
    案場 nvarchar(200),
    鄰近地址 nvarchar(200),
    原因 nvarchar(4000),
    維修日期 nvarchar(50),
    維修狀況 nvarchar(4000),
    維修人員 nvarchar(200),
    單據狀態 nvarchar(50),
    門牌 nvarchar(200)
)
GO

-- 休假歷史紀錄 / 到離職管理 (#12)：人事請假單 (日期 yyyy/MM/dd)，萬年曆 (月份畫面所接的日曆，每日一列：
-- 日期 yyyy/MM/dd、星期 如 星期六)，年份清單 (年份下拉)。請假附件在圖片資料庫的 請假圖片庫。
CREATE TABLE 人事請假單 (
    員工編號 nvarchar(50),
    日期 nvarchar(10),
    請假類別 nvarchar(20),
    事由 nvarchar(500),
    是否生效 nvarchar(20),
    核准人 nvarchar(50),
    核准日期 nvarchar(20),
    圖片資料庫 nvarchar(50),
    圖片編號 nvarchar(50),
    申請時數 nvarchar(10),
    申請時間 nvarchar(20)
)
GO

CREATE TABLE 萬年曆 (
    日期 nvarchar(10),
    星期 nvarchar(10)
)
GO

CREATE TABLE 年份清單 (
    年份 nvarchar(4)
)
GO
INSERT INTO 年份清單 (年份) VALUES (N'2019'), (N'2020'), (N'2021'), (N'2022'), (N'2023'), (N'2024'), (N'2025'), (N'2026'), (N'2027'), (N'2028'), (N'2029'), (N'2030')
GO
