-- Area E (graduation, diplomas and certificates): graduation lists and review rounds, second-major
-- students, certificate types and their subjects, certificates granted, exempt subjects, theses,
-- graduation registrations and course surveys.
DROP TABLE IF EXISTS MARK_DanhSachTotNghiep;
DROP TABLE IF EXISTS MARK_DanhSachTotNghiep_TC;
DROP TABLE IF EXISTS MARK_XetTotNghiep_LanXet;
DROP TABLE IF EXISTS MARK_XetTotNghiep_PhamViSinhVien;
DROP TABLE IF EXISTS MARK_XetTotNghiep_DangKy;
DROP TABLE IF EXISTS STU_DanhSachNganh2;
DROP TABLE IF EXISTS MARK_LoaiChungChi_TC;
DROP TABLE IF EXISTS MARK_LoaiChungChiDanhSachMon_TC;
DROP TABLE IF EXISTS MARK_ChungChiTheoSinhVien_TC;
DROP TABLE IF EXISTS MARK_HocPhanMien;
DROP TABLE IF EXISTS MARK_ThongTinLuanVan;
DROP TABLE IF EXISTS PLAN_KetQuaDanhGia_TC;

-- A graduate of the programme ID_dt (second majors included): round, decision, diploma and
-- register numbers, result and lock.
CREATE TABLE MARK_DanhSachTotNghiep (
  ID_tot_nghiep INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  ID_dt INT NOT NULL,
  Lan_thu INT NOT NULL DEFAULT 1,
  Nam_hoc VARCHAR(20) NOT NULL DEFAULT '',
  So_QD VARCHAR(50) NULL,
  Ngay_QD DATETIME NULL,
  So_hieu VARCHAR(50) NULL,
  So_vao_so VARCHAR(50) NULL,
  TBCHT DOUBLE NULL,
  TBCHT10 DOUBLE NULL,
  ID_xep_hang INT NOT NULL DEFAULT 0,
  XEP_hang VARCHAR(50) NULL,
  `Lock` TINYINT(1) NOT NULL DEFAULT 0,
  UNIQUE KEY UK_TotNghiep (ID_sv, ID_dt)
);

-- Graduation review rounds (đợt xét tốt nghiệp).
CREATE TABLE MARK_XetTotNghiep_LanXet (
  ID_xet_tot_nghiep INT AUTO_INCREMENT PRIMARY KEY,
  ID_he INT NOT NULL DEFAULT 0,
  Lan_xet INT NOT NULL DEFAULT 1,
  Nam_xet_tot_nghiep VARCHAR(20) NOT NULL DEFAULT '',
  Mo_ta VARCHAR(200) NULL
);

-- The students a review round covers.
CREATE TABLE MARK_XetTotNghiep_PhamViSinhVien (
  ID_xet_tot_nghiep INT NOT NULL,
  ID_sv INT NOT NULL,
  ID_dt INT NOT NULL,
  PRIMARY KEY (ID_xet_tot_nghiep, ID_sv, ID_dt)
);

-- Graduates of the credit system, with their classification (1 excellent .. 4 average).
CREATE TABLE MARK_DanhSachTotNghiep_TC (
  ID_sv INT NOT NULL,
  ID_dt INT NOT NULL,
  TBCHT DOUBLE NULL,
  ID_xep_loai INT NOT NULL DEFAULT 0,
  PRIMARY KEY (ID_sv, ID_dt)
);

-- Students registered for the graduation review, approved by adviser and student.
CREATE TABLE MARK_XetTotNghiep_DangKy (
  ID_sv INT NOT NULL PRIMARY KEY,
  CoVan_duyet TINYINT(1) NOT NULL DEFAULT 0,
  SinhVien_duyet TINYINT(1) NOT NULL DEFAULT 0,
  Ngay_dang_ky DATETIME NULL
);

-- Students following a second major: the second programme ID_dt.
CREATE TABLE STU_DanhSachNganh2 (
  ID_sv INT NOT NULL,
  ID_dt INT NOT NULL,
  PRIMARY KEY (ID_sv, ID_dt)
);

-- Certificate types. The certificate screen prints layouts for the fixed types 1, 2 and 3.
CREATE TABLE MARK_LoaiChungChi_TC (
  ID_chung_chi INT AUTO_INCREMENT PRIMARY KEY,
  Loai_chung_chi VARCHAR(100) NOT NULL
);
INSERT INTO MARK_LoaiChungChi_TC (ID_chung_chi, Loai_chung_chi) VALUES
  (1, 'Giáo dục thể chất'), (2, 'Giáo dục quốc phòng'), (3, 'Nghiệp vụ sư phạm');

-- The subjects of a certificate type in a programme.
CREATE TABLE MARK_LoaiChungChiDanhSachMon_TC (
  ID_chung_chi INT NOT NULL,
  ID_dt INT NOT NULL,
  ID_mon INT NOT NULL,
  PRIMARY KEY (ID_chung_chi, ID_dt, ID_mon)
);

-- Certificates granted: student, round, result, training details and register number.
CREATE TABLE MARK_ChungChiTheoSinhVien_TC (
  ID_sv INT NOT NULL,
  ID_dt INT NOT NULL,
  ID_chung_chi INT NOT NULL,
  Lan_xet VARCHAR(10) NOT NULL,
  ID_xep_loai INT NOT NULL DEFAULT 0,
  TBCHT DOUBLE NULL,
  Hoi_dong_thi VARCHAR(200) NULL,
  Tu_ngay DATETIME NULL,
  Den_ngay DATETIME NULL,
  Ngay_QD DATETIME NULL,
  So_vao_so VARCHAR(50) NULL,
  PRIMARY KEY (ID_sv, ID_dt, ID_chung_chi, Lan_xet)
);

-- Certificate subjects a student is exempt from.
CREATE TABLE MARK_HocPhanMien (
  ID_sv INT NOT NULL,
  ID_dt INT NOT NULL,
  ID_mon INT NOT NULL,
  Mien TINYINT(1) NOT NULL DEFAULT 0,
  Ghi_chu VARCHAR(500) NULL,
  Ghi_chu_xet VARCHAR(500) NULL,
  PRIMARY KEY (ID_sv, ID_dt, ID_mon)
);

-- A master's thesis and its defence.
CREATE TABLE MARK_ThongTinLuanVan (
  ID_luan_van INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  ID_dt INT NOT NULL,
  Ten_luan_van VARCHAR(500) NULL,
  Ngay_bao_ve DATETIME NULL,
  Diem_bao_ve DOUBLE NULL,
  Chu_tich_hoi_dong VARCHAR(100) NULL,
  Thu_ky_hoi_dong VARCHAR(100) NULL,
  Phan_bien1 VARCHAR(100) NULL,
  Phan_bien2 VARCHAR(100) NULL,
  Uy_vien VARCHAR(100) NULL
);

-- A student's survey answer (1..5) to a question about a credit class.
CREATE TABLE PLAN_KetQuaDanhGia_TC (
  ID_danh_gia INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  ID_lop_tc INT NOT NULL,
  Cau_hoi INT NOT NULL DEFAULT 1,
  Diem INT NOT NULL DEFAULT 0,
  Ngay_danh_gia DATETIME NOT NULL
);

-- The certificate exemption grid heads its columns with the subject's short name.
ALTER TABLE MARK_MonHoc ADD COLUMN IF NOT EXISTS Ten_viet_tat VARCHAR(50) NULL;

-- The survey screen names the faculties and programmes dmKhoa and dmHe.
CREATE OR REPLACE VIEW dmKhoa AS SELECT ID_khoa, Ma_khoa, Ten_khoa FROM STU_Khoa;
CREATE OR REPLACE VIEW dmHe AS SELECT ID_he, Ma_he, Ten_he FROM STU_He;
