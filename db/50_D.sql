-- Area D (scholarships): fund types, funds of a term, their allocations to classes, amounts per
-- scholarship grade, discipline, the per-credit fee table and the review results.
DROP TABLE IF EXISTS ACC_DanhSachHocBong;
DROP TABLE IF EXISTS STU_QuyHocBongPhanBoLop;
DROP TABLE IF EXISTS STU_QuyHocBongPhanBo;
DROP TABLE IF EXISTS STU_QuyHocBong;
DROP TABLE IF EXISTS ACC_LoaiQuy;
DROP TABLE IF EXISTS STU_XepLoaiHocBong;
DROP TABLE IF EXISTS STU_PhanLoaiHocBong;
DROP TABLE IF EXISTS STU_LoaiHocBong;
DROP TABLE IF EXISTS STU_KyLuat;
DROP TABLE IF EXISTS ACC_MucHocPhiTinChi;

-- Fund types (quỹ học bổng khuyến khích, quỹ chính sách ...).
CREATE TABLE ACC_LoaiQuy (
  ID_quy INT AUTO_INCREMENT PRIMARY KEY,
  Loai_quy VARCHAR(200) NOT NULL
);

-- A fund of one type for a term (ID_he 0: every programme).
CREATE TABLE STU_QuyHocBong (
  ID_hb INT AUTO_INCREMENT PRIMARY KEY,
  ID_quy INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  ID_he INT NOT NULL DEFAULT 0,
  Ten_quy VARCHAR(200) NOT NULL DEFAULT '',
  So_tien DECIMAL(18,2) NOT NULL DEFAULT 0
);

-- A share of a fund (money and number of awards) for a group of classes.
CREATE TABLE STU_QuyHocBongPhanBo (
  ID_phan_bo INT AUTO_INCREMENT PRIMARY KEY,
  ID_hb INT NOT NULL,
  Ten_phan_bo VARCHAR(200) NOT NULL DEFAULT '',
  So_tien DECIMAL(18,2) NOT NULL DEFAULT 0,
  So_xuat INT NOT NULL DEFAULT 0
);

CREATE TABLE STU_QuyHocBongPhanBoLop (
  ID_phan_bo INT NOT NULL,
  ID_lop INT NOT NULL,
  PRIMARY KEY (ID_phan_bo, ID_lop)
);

-- Scholarship grades; the review and the prints use 1, 2 and 3.
CREATE TABLE STU_XepLoaiHocBong (
  ID_xep_loai_hb INT NOT NULL PRIMARY KEY,
  Ten_xep_loai VARCHAR(50) NOT NULL
);
INSERT INTO STU_XepLoaiHocBong VALUES (1, 'Xuất sắc'), (2, 'Giỏi'), (3, 'Khá'), (4, 'Không đạt');

-- Monthly amount (HB_HT) and percentage per programme, term and grade.
CREATE TABLE STU_PhanLoaiHocBong (
  ID_he INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  ID_xep_loai_hb INT NOT NULL,
  HB_HT INT NOT NULL DEFAULT 0,
  Phan_tram_HB DOUBLE NOT NULL DEFAULT 0,
  PRIMARY KEY (ID_he, Hoc_ky, Nam_hoc, ID_xep_loai_hb)
);

-- Amount per grade by training code (Ma_dt) and programme, used with the fee table.
CREATE TABLE STU_LoaiHocBong (
  Ma_dt VARCHAR(20) NOT NULL,
  ID_he INT NOT NULL,
  ID_xep_loai_hb INT NOT NULL,
  HB_HT INT NOT NULL DEFAULT 0,
  Phan_tram DOUBLE NOT NULL DEFAULT 0,
  PRIMARY KEY (Ma_dt, ID_he, ID_xep_loai_hb)
);

-- Disciplinary measures of a student in a term.
CREATE TABLE STU_KyLuat (
  ID_ky_luat INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Xu_ly_ky_luat VARCHAR(200) NOT NULL DEFAULT ''
);

-- Fee per credit.
CREATE TABLE ACC_MucHocPhiTinChi (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  Nam_hoc VARCHAR(20) NOT NULL DEFAULT '',
  Hoc_ky INT NOT NULL DEFAULT 0,
  ID_he INT NOT NULL DEFAULT 0,
  Ngoai_ngan_sach TINYINT(1) NOT NULL DEFAULT 0,
  Nganh2 TINYINT(1) NOT NULL DEFAULT 0,
  Hoc_lai TINYINT(1) NOT NULL DEFAULT 0,
  Mien_giam TINYINT(1) NOT NULL DEFAULT 0,
  Tinh_chat VARCHAR(50) NOT NULL DEFAULT '',
  So_tien INT NOT NULL DEFAULT 0,
  Lop_chat_luong_cao TINYINT(1) NOT NULL DEFAULT 0,
  Khoa_hoc INT NOT NULL DEFAULT 0,
  Kinh_te TINYINT(1) NOT NULL DEFAULT 0
);

-- Review result of one student in one allocation.
CREATE TABLE ACC_DanhSachHocBong (
  ID_phan_bo INT NOT NULL,
  ID_sv INT NOT NULL,
  ID_xep_loai_hb INT NOT NULL DEFAULT 0,
  ID_xep_loai_HT INT NOT NULL DEFAULT 0,
  ID_xep_loai_RL INT NOT NULL DEFAULT 0,
  TBCHT DOUBLE NOT NULL DEFAULT 0,
  TBCHT10 DOUBLE NOT NULL DEFAULT 0,
  Diem_thuong DOUBLE NOT NULL DEFAULT 0,
  TBCHT_HB DOUBLE NOT NULL DEFAULT 0,
  TBCHT10_HB DOUBLE NOT NULL DEFAULT 0,
  HB_HT DOUBLE NOT NULL DEFAULT 0,
  HB_CS DOUBLE NOT NULL DEFAULT 0,
  Tong_diem_rl DOUBLE NOT NULL DEFAULT 0,
  Tong_so_tin_chi_dk DOUBLE NOT NULL DEFAULT 0,
  Dat_tien_do TINYINT(1) NOT NULL DEFAULT 0,
  Dat_hb TINYINT(1) NOT NULL DEFAULT 0,
  Khong_dat_mon_chung_chi TINYINT(1) NOT NULL DEFAULT 0,
  So_mon_no INT NOT NULL DEFAULT 0,
  So_mon_duoi_C INT NOT NULL DEFAULT 0,
  So_tc_tichluy DOUBLE NOT NULL DEFAULT 0,
  Duoc_nhan_hb TINYINT(1) NOT NULL DEFAULT 0,
  Bo_sung_hb TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (ID_phan_bo, ID_sv)
);
