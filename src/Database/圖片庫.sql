-- 圖片資料庫 (名稱為資料，如 圖片庫) 的結構：附件以 image 欄位存放。

-- 案件摘要表 (#7) 的附件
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
