-- 圖片資料庫 (名稱為資料，如 圖片庫) 的結構：附件以 image 欄位存放。

-- 案件摘要表 的附件
CREATE TABLE 案件摘要附件 (
    流水號 nvarchar(50),
    案件編號 nvarchar(50),
    副檔名 nvarchar(50),
    圖片 image
)
GO

CREATE TABLE 案件承租附件 (
    流水號 nvarchar(50),
    承租編號 nvarchar(50),
    圖片 image
)
GO

-- 休假歷史紀錄：請假單 (人事請假單.圖片資料庫 所指的圖片資料庫) 的附件，以 流水號 (人事請假單.圖片編號) 查詢
CREATE TABLE 請假圖片庫 (
    流水號 nvarchar(50),
    圖片 image
)
GO
