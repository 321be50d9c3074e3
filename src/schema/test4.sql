CREATE TABLE dbo.tbl_test (
    ma nvarchar(50) NOT NULL,
    ten nvarchar(500) NOT NULL,
    ngay smalldatetime NOT NULL,
    ghichu nvarchar(500) NULL,
    id numeric(18, 0) IDENTITY(1,1) NOT NULL PRIMARY KEY
);
GO
CREATE TABLE dbo.tbl_thu (
    ma nvarchar(50) NOT NULL,
    ten nvarchar(500) NOT NULL,
    ghichu nvarchar(500) NULL,
    id numeric(18, 0) IDENTITY(1,1) NOT NULL PRIMARY KEY
);
GO
CREATE TABLE dbo.tbl_test_log (
    ma nvarchar(50) NOT NULL,
    ten nvarchar(500) NOT NULL,
    ngay smalldatetime NOT NULL,
    ghichu nvarchar(500) NULL,
    id numeric(18, 0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    nguoidung nvarchar(50) NULL,
    thaotac nvarchar(50) NULL,
    thoigian datetime NULL,
    chinhanh nvarchar(50) NULL
);
GO
