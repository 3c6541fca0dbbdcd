-- Area A2: registrations, other plans and registration rules.
DROP TABLE IF EXISTS STU_DanhSachLopTinChi, PLAN_KeHoachKhac, PLAN_QuyDinhSoTinChi, PLAN_QuyDinhSoTinChiSom, SYS_Report;

CREATE TABLE STU_DanhSachLopTinChi (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  ID_lop_tc INT NOT NULL,
  Hoc_lai TINYINT(1) DEFAULT 0,
  Cai_thien TINYINT(1) DEFAULT 0,
  Mien_giam_hp TINYINT(1) DEFAULT 0,
  Huy_dang_ky TINYINT(1) DEFAULT 0,
  Rut_bot_hoc_phan TINYINT(1) DEFAULT 0,
  Chuyen_nganh2 TINYINT(1) DEFAULT 0,
  Ly_do VARCHAR(500) DEFAULT '',
  ID_bien_lai INT DEFAULT 0,
  So_tien DECIMAL(18,2) DEFAULT 0,
  Ngay_dang_ky DATETIME,
  User_name VARCHAR(50),
  KEY (ID_lop_tc),
  KEY (ID_sv)
);

CREATE TABLE PLAN_KeHoachKhac (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  Hoc_ky INT,
  Nam_hoc VARCHAR(20),
  ID_he INT,
  Ky_hieu VARCHAR(20),
  Ten_ky_hieu VARCHAR(200),
  Pham_vi VARCHAR(200),
  Tu_ngay DATETIME,
  Den_ngay DATETIME,
  Hien_thi TINYINT(1) DEFAULT 1
);

CREATE TABLE PLAN_QuyDinhSoTinChi (
  ID_he INT NOT NULL,
  ID_khoa INT NOT NULL,
  Khoa_hoc INT NOT NULL,
  Ky_dang_ky INT NOT NULL,
  Tu_ngay1 DATETIME,
  Den_ngay1 DATETIME,
  Tu_ngay2 DATETIME,
  Den_ngay2 DATETIME,
  PRIMARY KEY (ID_he, ID_khoa, Khoa_hoc, Ky_dang_ky)
);

CREATE TABLE PLAN_QuyDinhSoTinChiSom (
  ID_he INT NOT NULL,
  ID_khoa INT NOT NULL,
  Khoa_hoc INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Tu_ngay DATETIME,
  Den_ngay DATETIME,
  PRIMARY KEY (ID_he, ID_khoa, Khoa_hoc, Hoc_ky, Nam_hoc)
);

-- Report layouts stored by name (ReportID), read by ReportView_Bussines.
CREATE TABLE SYS_Report (
  ReportID VARCHAR(100) PRIMARY KEY,
  ReportName VARCHAR(200),
  ReportNote LONGTEXT
);

-- Columns of area A1's planning tables (db/20_A1.sql) that only these classes use: the round opened for
-- registration, and a section's cancellation with its reason.
ALTER TABLE PLAN_HocKyDangKy_TC ADD COLUMN IF NOT EXISTS Chon_dang_ky TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE PLAN_LopTinChi_TC ADD COLUMN IF NOT EXISTS Huy_lop TINYINT(1) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Ly_do VARCHAR(500) NOT NULL DEFAULT '';
