-- Database data_shop: the tables that the program reads and writes.
-- Flags and rights are int, compared by the program with "0" and "1"; money is float.
-- kindphong is read by column position (ms, namelp, gio1, phut1, ... gia4) and bill1 has
-- ms and name_ban first, so their column order matters.

CREATE TABLE taikhoan (
    ms int IDENTITY(1,1) PRIMARY KEY,
    taikhoan nvarchar(50),
    matkhau nvarchar(50),
    name nvarchar(100),
    admin int,
    qlbanhang int,
    qlkhachhang int,
    qlhang int,
    qltaikhoan int,
    qlphieuin int,
    qlcaidat int,
    phone nvarchar(50),
    email nvarchar(100),
    company nvarchar(200),
    adress nvarchar(200),
    date_star datetime,
    date_limit datetime,
    namecpu nvarchar(200),
    buy int,
    ms_company int,
    xem_tc int,
    xem_bill int,
    number int,
    version nvarchar(50),
    dealers nvarchar(100),
    number_chuoi int,
    ms_chuoi int,
    kind_for int,
    reopen int DEFAULT 1,
    savehistory int DEFAULT 1,
    cancelbill int DEFAULT 1
)
GO
CREATE TABLE info_company (
    ms int IDENTITY(1,1) PRIMARY KEY,
    name1 nvarchar(200),
    name2 nvarchar(200),
    mst nvarchar(50),
    stk nvarchar(50),
    bank nvarchar(200),
    diachi nvarchar(200),
    hotline nvarchar(100),
    logo nvarchar(500),
    ms_company int,
    md int
)
GO
CREATE TABLE limit_alert (
    ms int IDENTITY(1,1) PRIMARY KEY,
    limit_full float,
    limit_empty float,
    status int,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE vip (
    ms int IDENTITY(1,1) PRIMARY KEY,
    ma nvarchar(50),
    giam float DEFAULT 0,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE set_print (
    ms int IDENTITY(1,1) PRIMARY KEY,
    paper int,
    machine int,
    bill_language int DEFAULT 0,
    print1 nvarchar(200) DEFAULT '',
    print2 nvarchar(200) DEFAULT '',
    print3 nvarchar(200) DEFAULT '',
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE upversion (
    ms int IDENTITY(1,1) PRIMARY KEY,
    version nvarchar(50),
    loadsetup nvarchar(500),
    loadsoftware nvarchar(500),
    kindfor int
)
GO
CREATE TABLE bill1 (
    ms int IDENTITY(1,1) PRIMARY KEY,
    name_ban nvarchar(100),
    nv nvarchar(100),
    tien float DEFAULT 0,
    tien_gio float DEFAULT 0,
    tien_phuthu float DEFAULT 0,
    tien_giamgia float DEFAULT 0,
    tien_tratruoc float DEFAULT 0,
    tongtien float DEFAULT 0,
    tra float DEFAULT 0,
    chuatra float DEFAULT 0,
    trangthai int,
    batdau datetime,
    ketthuc datetime,
    ms_nv int,
    ms_company int,
    vt_ban int,
    ms_chuoi int,
    chotca int DEFAULT 0,
    billhuy int DEFAULT 0,
    tamtinh int DEFAULT 0
)
GO
CREATE TABLE bill_detail1 (
    ms int IDENTITY(1,1) PRIMARY KEY,
    ms_ban int,
    mon nvarchar(200),
    dvt nvarchar(50),
    dongia float DEFAULT 0,
    soluong float DEFAULT 0,
    tonggia float DEFAULT 0,
    images_billdetail nvarchar(500),
    ms_mon int,
    ct int
)
GO
CREATE TABLE mon_delete (
    ms int IDENTITY(1,1) PRIMARY KEY,
    ms_ban int,
    nameban nvarchar(100),
    ms_mon int,
    mon nvarchar(200),
    dongia float DEFAULT 0,
    soluong float DEFAULT 0,
    tonggia float DEFAULT 0,
    namenv nvarchar(100),
    datedelete datetime,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE bill (
    ms int IDENTITY(1,1) PRIMARY KEY,
    ms_khach int,
    ms_vip nvarchar(50),
    name_khach nvarchar(200),
    tongtien float DEFAULT 0,
    tra float DEFAULT 0,
    conno float DEFAULT 0,
    sdt_khach nvarchar(50),
    diachi_khach nvarchar(200),
    trangthai int,
    batdau datetime,
    ketthuc datetime,
    nhanvien nvarchar(100),
    kind_sale int,
    ms_nv int,
    ms_company int
)
GO
CREATE TABLE bill_detail (
    ms int IDENTITY(1,1) PRIMARY KEY,
    ms_bill int,
    ms_hang int,
    tenhang nvarchar(200),
    dvt nvarchar(50),
    gia float DEFAULT 0,
    sl float DEFAULT 0,
    tien float DEFAULT 0
)
GO
CREATE TABLE custome (
    ms int IDENTITY(1,1) PRIMARY KEY,
    code_khach nvarchar(50),
    code_vip_khach int,
    name_khach nvarchar(200),
    sdt nvarchar(50),
    email nvarchar(100),
    diachi nvarchar(200),
    thamgia datetime,
    ms_company int
)
GO
CREATE TABLE nhomhang (
    msnhom int IDENTITY(1,1) PRIMARY KEY,
    tennhom nvarchar(100),
    ms_company int
)
GO
CREATE TABLE hang (
    ms int IDENTITY(1,1) PRIMARY KEY,
    name nvarchar(200),
    images nvarchar(500),
    code_hang nvarchar(50),
    code nvarchar(50),
    dvt nvarchar(50),
    gia float DEFAULT 0,
    giasi float DEFAULT 0,
    gia_mv float DEFAULT 0,
    soluong float DEFAULT 0,
    nhom int,
    ct int DEFAULT 0,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE nhomnl (
    msnhom int IDENTITY(1,1) PRIMARY KEY,
    tennhom nvarchar(100),
    ms_company int
)
GO
CREATE TABLE nguyenlieu (
    ms int IDENTITY(1,1) PRIMARY KEY,
    name nvarchar(200),
    images nvarchar(500),
    code_hang nvarchar(50),
    code nvarchar(50),
    dvt nvarchar(50),
    giamv float DEFAULT 0,
    huhao float DEFAULT 0,
    soluong float DEFAULT 0,
    soluongnhap float DEFAULT 0,
    nhom int,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE congthuc (
    ms int IDENTITY(1,1) PRIMARY KEY,
    mshang int,
    msnl int,
    namenl nvarchar(200),
    soluongnl float DEFAULT 0,
    donvi nvarchar(50)
)
GO
CREATE TABLE nhap (
    ms int IDENTITY(1,1) PRIMARY KEY,
    ms_khach nvarchar(50),
    ms_vip nvarchar(50),
    name_khach nvarchar(200),
    sdt_khach nvarchar(50),
    tongtien float DEFAULT 0,
    trangthai int,
    batdau datetime,
    ketthuc datetime,
    nv nvarchar(100),
    ms_nv int,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE nhap_detail (
    ms int IDENTITY(1,1) PRIMARY KEY,
    ms_bill int,
    ms_hang int,
    tenhang nvarchar(200),
    dvt nvarchar(50),
    gia float DEFAULT 0,
    sl float DEFAULT 0,
    tien float DEFAULT 0
)
GO
CREATE TABLE thuchi (
    ms int IDENTITY(1,1) PRIMARY KEY,
    ms_khach nvarchar(50),
    name_khach nvarchar(200),
    diachi_khach nvarchar(200),
    sdt_khach nvarchar(50),
    diengiai nvarchar(500),
    thu_sl float DEFAULT 0,
    thu_gia float DEFAULT 0,
    thu_thanhtien float DEFAULT 0,
    chi_sl float DEFAULT 0,
    chi_gia float DEFAULT 0,
    chi_thanhtien float DEFAULT 0,
    ton float DEFAULT 0,
    thoigian datetime,
    nhanvien nvarchar(100),
    ms_nv int,
    kind int,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE khachhang (
    ms int IDENTITY(1,1) PRIMARY KEY,
    name nvarchar(200),
    cmnd nvarchar(50),
    gt nvarchar(20),
    namsinh nvarchar(20),
    tuoi nvarchar(20),
    sdt nvarchar(50),
    diachi nvarchar(200),
    email nvarchar(100),
    vip int,
    thamgia datetime,
    ms_phong int,
    status int,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE datphong (
    ms int IDENTITY(1,1) PRIMARY KEY,
    mskh int,
    namekh nvarchar(200),
    sdtkh nvarchar(50),
    vitrip int,
    namep nvarchar(100),
    tratruoc float DEFAULT 0,
    batdau datetime,
    ketthuc datetime,
    datedat datetime,
    status int,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE kindphong (
    ms int IDENTITY(1,1) PRIMARY KEY,
    namelp nvarchar(100),
    gio1 int,
    phut1 int,
    gio2 int,
    phut2 int,
    gio3 int,
    phut3 int,
    gio4 int,
    phut4 int,
    gio5 int,
    phut5 int,
    gia1 float,
    gia2 float,
    gia3 float,
    gia4 float,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE loaiphong (
    ms int IDENTITY(1,1) PRIMARY KEY,
    namelp nvarchar(100),
    gio1 float, gia1 float, gio2 float, gia2 float, gio3 float, gia3 float,
    ngay1 float, giangay1 float, ngay2 float, giangay2 float, ngay3 float, giangay3 float,
    alowcheck int,
    giocheck float,
    som1 float, som1phi float, som2 float, som2phi float, som3 float, som3phi float,
    tre1 float, tre1phi float, tre2 float, tre2phi float, tre3 float, tre3phi float,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE phong (
    ms int IDENTITY(1,1) PRIMARY KEY,
    namep nvarchar(100),
    namekindp nvarchar(100),
    kindp int,
    kindtt int,
    ms_company int,
    ms_chuoi int
)
GO
CREATE TABLE khuyenmai (
    ms int IDENTITY(1,1) PRIMARY KEY,
    giam float,
    date_star datetime,
    date_stop datetime,
    ms_chuoi int
)
GO
INSERT INTO upversion (version, loadsetup, loadsoftware, kindfor) VALUES (N'1.6.0.2', N'', N'', 0)
GO
