-- Area A1: credit-class planning. Registration periods, credit courses and their sections, registration
-- scopes, the timetable (one row per pair of periods of a section), extra events, rooms, sessions,
-- departments and lecturers.
DROP TABLE IF EXISTS PLAN_HocKyDangKy_TC, PLAN_MonTinChi_TC, PLAN_LopTinChi_TC, PLAN_PhamViDangKy_TC,
  PLAN_ThoiKhoaBieu_TC, PLAN_SuKienNgoaiKhoa_TC, PLAN_PhamViDangKyLop_TC, PLAN_LopTinChiGanLopHanhChinh_TC,
  PLAN_PhongHoc, PLAN_CoSoDaoTao, PLAN_CaHoc, PLAN_BoMon, PLAN_GiaoVien, PLAN_ChuongTrinhDaoTaoKienThuc;

CREATE TABLE PLAN_HocKyDangKy_TC (
  Ky_dang_ky INT AUTO_INCREMENT PRIMARY KEY,
  Dot INT NOT NULL DEFAULT 1,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Tu_ngay DATETIME,
  Den_ngay DATETIME,
  Ky_phu TINYINT(1) NOT NULL DEFAULT 0
);

CREATE TABLE PLAN_MonTinChi_TC (
  ID_mon_tc INT AUTO_INCREMENT PRIMARY KEY,
  Ky_dang_ky INT NOT NULL,
  ID_mon INT NOT NULL,
  Ky_hieu_lop_tc VARCHAR(50) NOT NULL DEFAULT '',
  So_hoc_trinh DOUBLE NOT NULL DEFAULT 0,
  He_so DOUBLE NOT NULL DEFAULT 1,
  So_tien DECIMAL(18,2) NOT NULL DEFAULT 0,
  Ly_thuyet INT NOT NULL DEFAULT 0,
  Thuc_hanh INT NOT NULL DEFAULT 0,
  Bai_tap INT NOT NULL DEFAULT 0,
  Bai_tap_lon INT NOT NULL DEFAULT 0,
  Locked TINYINT(1) NOT NULL DEFAULT 0
);

CREATE TABLE PLAN_LopTinChi_TC (
  ID_lop_tc INT AUTO_INCREMENT PRIMARY KEY,
  ID_mon_tc INT NOT NULL,
  ID_lop_lt INT NOT NULL DEFAULT 0,
  STT_lop INT NOT NULL DEFAULT 1,
  So_sv_min INT NOT NULL DEFAULT 0,
  So_sv_max INT NOT NULL DEFAULT 0,
  Tu_ngay DATETIME,
  Den_ngay DATETIME,
  Ca_hoc INT NOT NULL DEFAULT -1,
  So_tiet_tuan INT NOT NULL DEFAULT 0,
  Nhom_dang_ky VARCHAR(50) NOT NULL DEFAULT '',
  ID_phong INT NOT NULL DEFAULT 0,
  ID_cb INT NOT NULL DEFAULT 0,
  Con_trong INT NOT NULL DEFAULT 0,
  Locked TINYINT(1) NOT NULL DEFAULT 0
);

CREATE TABLE PLAN_PhamViDangKy_TC (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  ID_mon_tc INT NOT NULL,
  ID_he INT NOT NULL DEFAULT 0,
  ID_khoa INT NOT NULL DEFAULT 0,
  ID_nganh INT NOT NULL DEFAULT 0,
  ID_chuyen_nganh INT NOT NULL DEFAULT 0,
  Khoa_hoc INT NOT NULL DEFAULT 0
);

-- Thu 0 = Monday (thứ 2), Tiet 0 = first period, -1 = not yet set; Loai_tiet 0 lecture, 1 practice.
CREATE TABLE PLAN_ThoiKhoaBieu_TC (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  ID_lop_tc INT NOT NULL,
  ID_phong INT NOT NULL DEFAULT 0,
  ID_cb INT NOT NULL DEFAULT 0,
  Ca_hoc INT NOT NULL DEFAULT -1,
  Thu INT NOT NULL DEFAULT -1,
  Tiet INT NOT NULL DEFAULT -1,
  So_tiet INT NOT NULL DEFAULT 0,
  Loai_tiet INT NOT NULL DEFAULT 0,
  Da_xep_lich TINYINT(1) NOT NULL DEFAULT 0,
  Tu_ngay DATETIME,
  Den_ngay DATETIME
);

-- Extra events on a section's (Loai 0), a lecturer's (1) or a room's (2) timetable.
CREATE TABLE PLAN_SuKienNgoaiKhoa_TC (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  Ky_dang_ky INT NOT NULL,
  Loai INT NOT NULL,
  ID_doi_tuong INT NOT NULL,
  Thu INT NOT NULL,
  Tiet INT NOT NULL,
  So_tiet INT NOT NULL,
  Noi_dung VARCHAR(500) NOT NULL DEFAULT ''
);

CREATE TABLE PLAN_PhamViDangKyLop_TC (
  ID_lop_tc INT NOT NULL,
  ID_lop INT NOT NULL,
  PRIMARY KEY (ID_lop_tc, ID_lop)
);

CREATE TABLE PLAN_LopTinChiGanLopHanhChinh_TC (
  ID_lop_tc INT NOT NULL,
  ID_lop INT NOT NULL,
  PRIMARY KEY (ID_lop_tc, ID_lop)
);

CREATE TABLE PLAN_CoSoDaoTao (
  ID_co_so INT AUTO_INCREMENT PRIMARY KEY,
  Ten_co_so VARCHAR(200)
);

CREATE TABLE PLAN_PhongHoc (
  ID_phong INT AUTO_INCREMENT PRIMARY KEY,
  So_phong VARCHAR(50) NOT NULL DEFAULT '',
  Ten_nha VARCHAR(100) NOT NULL DEFAULT '',
  Ten_phong VARCHAR(100),
  ID_co_so INT NOT NULL DEFAULT 0,
  Suc_chua INT NOT NULL DEFAULT 0
);

-- Ca 0, 1, 2: the morning, afternoon and evening sessions the Excel import names.
CREATE TABLE PLAN_CaHoc (
  Ca INT PRIMARY KEY,
  Ten_ca VARCHAR(50)
);
INSERT INTO PLAN_CaHoc (Ca, Ten_ca) VALUES (0, 'Sáng'), (1, 'Chiều'), (2, 'Tối');

CREATE TABLE PLAN_BoMon (
  ID_bm INT AUTO_INCREMENT PRIMARY KEY,
  Bo_mon VARCHAR(200),
  ID_khoa INT NOT NULL DEFAULT 0
);

CREATE TABLE PLAN_GiaoVien (
  ID_cb INT AUTO_INCREMENT PRIMARY KEY,
  Ma_cb VARCHAR(20),
  Ho_ten VARCHAR(100),
  ID_bm INT NOT NULL DEFAULT 0,
  ID_khoa INT NOT NULL DEFAULT 0
);

-- Knowledge blocks of a programme; the one-course dialog offers blocks 14 and 15.
CREATE TABLE PLAN_ChuongTrinhDaoTaoKienThuc (
  ID_kien_thuc INT PRIMARY KEY,
  Ten_kien_thuc VARCHAR(200)
);

-- Periods and kind of each subject of a programme, read when courses are created from it.
ALTER TABLE PLAN_ChuongTrinhDaoTaoChiTiet ADD COLUMN IF NOT EXISTS Ly_thuyet INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Thuc_hanh INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS Bai_tap INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Bai_tap_lon INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS Tu_chon TINYINT(1) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ID_kien_thuc INT NOT NULL DEFAULT 0;
-- A subject's prerequisite in a programme (Loai_rang_buoc 1 = must be passed first).
ALTER TABLE PLAN_ChuongTrinhDaoTaoChiTiet ADD COLUMN IF NOT EXISTS ID_mon_rb INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Loai_rang_buoc INT NOT NULL DEFAULT 0;
