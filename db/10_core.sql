-- Core tables: programmes, faculties, majors, classes, students, subjects, curricula, report titles.
DROP TABLE IF EXISTS STU_He, STU_Khoa, STU_Nganh, STU_ChuyenNganh, STU_Lop, STU_HoSoSinhVien, STU_DanhSach,
  MARK_MonHoc, PLAN_ChuongTrinhDaoTao, PLAN_ChuongTrinhDaoTaoChiTiet, SYS_BaoCaoTieuDe;

CREATE TABLE STU_He (
  ID_he INT AUTO_INCREMENT PRIMARY KEY,
  Ma_he VARCHAR(20),
  Ten_he VARCHAR(200),
  Tinh_chat INT DEFAULT 0
);

CREATE TABLE STU_Khoa (
  ID_khoa INT AUTO_INCREMENT PRIMARY KEY,
  Ma_khoa VARCHAR(20),
  Ten_khoa VARCHAR(200)
);

CREATE TABLE STU_Nganh (
  ID_nganh INT AUTO_INCREMENT PRIMARY KEY,
  Ma_nganh VARCHAR(20),
  Ten_nganh VARCHAR(200),
  ID_khoa INT
);

CREATE TABLE STU_ChuyenNganh (
  ID_chuyen_nganh INT AUTO_INCREMENT PRIMARY KEY,
  Ma_chuyen_nganh VARCHAR(20),
  Chuyen_nganh VARCHAR(200),
  ID_nganh INT
);

CREATE TABLE STU_Lop (
  ID_lop INT AUTO_INCREMENT PRIMARY KEY,
  Ten_lop VARCHAR(100),
  ID_he INT NOT NULL DEFAULT 0,
  ID_khoa INT NOT NULL DEFAULT 0,
  Khoa_hoc INT NOT NULL DEFAULT 0,
  Nien_khoa VARCHAR(20),
  ID_chuyen_nganh INT NOT NULL DEFAULT 0,
  ID_dt INT NOT NULL DEFAULT 0,
  Tinh_chat INT DEFAULT 0,
  Ra_truong TINYINT(1) DEFAULT 0
);

CREATE TABLE STU_HoSoSinhVien (
  ID_sv INT AUTO_INCREMENT PRIMARY KEY,
  Ma_sv VARCHAR(20),
  Ho_ten VARCHAR(100),
  Ho_dem VARCHAR(80),
  Ten VARCHAR(30),
  Ngay_sinh DATETIME,
  Noi_sinh VARCHAR(200),
  ID_gioi_tinh INT DEFAULT 0,
  ID_dan_toc INT,
  ID_trang_thai INT DEFAULT 0
);

CREATE TABLE STU_DanhSach (
  ID_sv INT NOT NULL,
  ID_lop INT NOT NULL,
  PRIMARY KEY (ID_sv, ID_lop)
);

CREATE TABLE MARK_MonHoc (
  ID_mon INT AUTO_INCREMENT PRIMARY KEY,
  Ky_hieu VARCHAR(20),
  Ten_mon VARCHAR(200),
  Ten_tieng_anh VARCHAR(200),
  ID_he INT,
  ID_bm INT,
  ID_khoa_nhap_diem INT
);

CREATE TABLE PLAN_ChuongTrinhDaoTao (
  ID_dt INT AUTO_INCREMENT PRIMARY KEY,
  ID_he INT,
  ID_khoa INT,
  Khoa_hoc INT,
  ID_chuyen_nganh INT,
  So_ky_hoc INT
);

CREATE TABLE PLAN_ChuongTrinhDaoTaoChiTiet (
  ID_dt INT NOT NULL,
  ID_mon INT NOT NULL,
  Ky_thu INT DEFAULT 0,
  So_hoc_trinh DOUBLE DEFAULT 0,
  PRIMARY KEY (ID_dt, ID_mon)
);

CREATE TABLE SYS_BaoCaoTieuDe (
  ID_dv VARCHAR(20) NOT NULL,
  UserID INT NOT NULL DEFAULT 0,
  Tieu_de_ten_bo VARCHAR(200),
  Tieu_de_ten_truong VARCHAR(200),
  Tieu_de_chuc_danh1 VARCHAR(200),
  Tieu_de_chuc_danh2 VARCHAR(200),
  Tieu_de_chuc_danh3 VARCHAR(200),
  Tieu_de_chuc_danh4 VARCHAR(200),
  Tieu_de_nguoi_ky1 VARCHAR(200),
  Tieu_de_nguoi_ky2 VARCHAR(200),
  Tieu_de_nguoi_ky3 VARCHAR(200),
  Tieu_de_nguoi_ky4 VARCHAR(200),
  Tieu_de_noi_ky VARCHAR(200),
  PRIMARY KEY (ID_dv, UserID)
);

DROP TABLE IF EXISTS SYS_NhatKy;
CREATE TABLE SYS_NhatKy (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  UserName VARCHAR(50),
  Loai_su_kien INT,
  Noi_dung VARCHAR(500),
  Thoi_gian DATETIME
);
