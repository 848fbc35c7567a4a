-- Database of the program (SQL Server). Columns follow the order of the program's INSERTs without
-- column lists; text read back with GetString or into text boxes is NOT NULL.
CREATE TABLE dbo.tbl_confighethong (
    tendv nvarchar(255) NOT NULL,
    diachidv nvarchar(255) NOT NULL,
    dienthoaidv nvarchar(50) NOT NULL,
    diadanh nvarchar(50) NOT NULL,
    mstdv nvarchar(50) NOT NULL,
    stkdv nvarchar(50) NOT NULL,
    chutk nvarchar(50) NOT NULL,
    tennganhang nvarchar(255) NOT NULL,
    duongdanhinhnen nvarchar(500) NOT NULL,
    fontname nvarchar(100) NOT NULL,
    fontsize float NOT NULL,
    fontnamerp nvarchar(100) NOT NULL,
    fontsizerp float NOT NULL,
    logo nvarchar(500) NOT NULL,
    pathsaoluu nvarchar(500) NOT NULL
)
GO
CREATE TABLE dbo.tbl_nhatky (
    ngay datetime NOT NULL,
    thaotac nvarchar(255) NOT NULL,
    noidung nvarchar(max) NOT NULL
)
GO
CREATE TABLE dbo.tbl_khachhang (
    makh nvarchar(50) NOT NULL PRIMARY KEY,
    tenkh nvarchar(255) NOT NULL,
    diachi nvarchar(255) NOT NULL,
    dienthoai nvarchar(50) NOT NULL,
    cccd varchar(50) NOT NULL
)
GO
CREATE TABLE dbo.tbl_mathang (
    mamh nvarchar(50) NOT NULL PRIMARY KEY,
    tenmh nvarchar(255) NOT NULL,
    dvt nvarchar(50) NOT NULL,
    giaban money NOT NULL
)
GO
CREATE TABLE dbo.tbl_tangpham (
    matp nvarchar(50) NOT NULL PRIMARY KEY,
    tentp nvarchar(255) NOT NULL,
    dvt nvarchar(50) NOT NULL
)
GO
CREATE TABLE dbo.tbl_phieutangpham (
    sophieu nvarchar(50) NOT NULL PRIMARY KEY,
    ngaylap datetime NOT NULL,
    makh nvarchar(50) NOT NULL
)
GO
CREATE TABLE dbo.tbl_cttangpham (
    sophieu nvarchar(50) NOT NULL,
    matp nvarchar(50) NOT NULL,
    sl int NOT NULL,
    stt int NOT NULL
)
GO
CREATE TABLE dbo.tbl_phieubanhang (
    sophieu nvarchar(50) NOT NULL PRIMARY KEY,
    ngaylap datetime NOT NULL,
    httt nvarchar(50) NOT NULL,
    tongtien money NOT NULL,
    nocu money NOT NULL,
    datra money NOT NULL,
    conno money NOT NULL,
    makh nvarchar(50) NOT NULL,
    trangthai int NOT NULL
)
GO
CREATE TABLE dbo.tbl_ctphieuban (
    sophieu nvarchar(50) NOT NULL REFERENCES dbo.tbl_phieubanhang (sophieu) ON DELETE CASCADE,
    mamh nvarchar(50) NOT NULL,
    sl int NOT NULL,
    dg money NOT NULL,
    tt money NOT NULL,
    stt int NOT NULL
)
GO
CREATE TABLE dbo.tbl_congnoban (
    ngayps datetime NOT NULL,
    makh nvarchar(50) NOT NULL,
    psno money NOT NULL,
    truno money NOT NULL,
    nocu money NOT NULL,
    datra money NOT NULL,
    conno money NOT NULL
)
GO
CREATE TABLE dbo.tbl_phieuhoi (
    sophieu nvarchar(50) NOT NULL PRIMARY KEY,
    ngaylap datetime NOT NULL,
    tienhoi money NOT NULL,
    makh nvarchar(50) NOT NULL,
    ngaytinhlai datetime NOT NULL,
    nolai money NOT NULL,
    ghichu nvarchar(500) NULL,
    trangthai int NOT NULL
)
GO
CREATE TABLE dbo.tbl_giaodichtienhoi (
    sophieu nvarchar(50) NOT NULL PRIMARY KEY,
    ngaylap datetime NOT NULL,
    ngaytinhlai datetime NOT NULL,
    nogoc money NOT NULL,
    laisuat float NOT NULL,
    tragoc money NOT NULL,
    tralai money NOT NULL,
    nolai money NOT NULL,
    sophieuhoi nvarchar(50) NOT NULL
)
GO
CREATE TABLE dbo.tbl_phieuthu (
    sophieu nvarchar(50) NOT NULL PRIMARY KEY,
    ngaylap datetime NOT NULL,
    nocu money NOT NULL,
    datra money NOT NULL,
    conno money NOT NULL,
    ghichu nvarchar(500) NULL,
    makh nvarchar(50) NOT NULL
)
GO
-- The digits of a code from its first digit on: 'KH0041' gives '0041', 'KH' gives ''.
CREATE FUNCTION dbo.TachSoTuChuoi (@s nvarchar(50))
RETURNS nvarchar(50)
AS
BEGIN
    RETURN ISNULL(SUBSTRING(@s, PATINDEX('%[0-9]%', CONCAT(@s, '0')), LEN(@s)), '')
END
GO
-- The prefix before the first digit: 'KH0041' gives 'KH', '2500041' gives ''.
CREATE FUNCTION dbo.TachChuoiTuSo (@s nvarchar(50))
RETURNS nvarchar(50)
AS
BEGIN
    RETURN ISNULL(LEFT(@s, PATINDEX('%[0-9]%', CONCAT(@s, '0')) - 1), '')
END
GO
-- The digits after the two-digit year: '2500041' gives '00041'.
CREATE FUNCTION dbo.TachSoTuChuoiN (@s nvarchar(50))
RETURNS nvarchar(50)
AS
BEGIN
    RETURN ISNULL(SUBSTRING(@s, 3, LEN(@s)), '')
END
GO
