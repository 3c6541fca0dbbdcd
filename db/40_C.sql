-- Area C (marks, transcripts and promotion review): marks per subject, component and exam marks,
-- promotion review results, conduct marks, system parameters, and the tinchi import tables.
DROP TABLE IF EXISTS MARK_Diem_TC;
DROP TABLE IF EXISTS MARK_DiemThanhPhan_TC;
DROP TABLE IF EXISTS MARK_DiemThi_TC;
DROP TABLE IF EXISTS MARK_ThanhPhanDiem;
DROP TABLE IF EXISTS MARK_XetLenLop;
DROP TABLE IF EXISTS STU_DiemRenLuyen;
DROP TABLE IF EXISTS SYS_ThamSoHeThong;
DROP TABLE IF EXISTS PLAN_MonHocNhomHocPhan;
DROP TABLE IF EXISTS tinchi.udeKetQua;
DROP TABLE IF EXISTS tinchi.udeHoSoSv;

-- One student's mark record of one subject (điểm học phần), in the programme ID_dt.
CREATE TABLE MARK_Diem_TC (
  ID_diem INT AUTO_INCREMENT PRIMARY KEY,
  ID_dv VARCHAR(20) NOT NULL DEFAULT '',
  ID_sv INT NOT NULL,
  ID_mon INT NOT NULL,
  ID_dt INT NOT NULL DEFAULT 0,
  Hoc_ky INT NOT NULL DEFAULT 0,
  Nam_hoc VARCHAR(20) NOT NULL DEFAULT '',
  KEY IX_Diem_SV (ID_sv, ID_mon)
);

-- Mark components (chuyên cần, giữa kỳ ...).
CREATE TABLE MARK_ThanhPhanDiem (
  ID_thanh_phan INT AUTO_INCREMENT PRIMARY KEY,
  Ky_hieu VARCHAR(20) NOT NULL DEFAULT '',
  Ten_thanh_phan VARCHAR(100) NOT NULL DEFAULT '',
  Ty_le INT NOT NULL DEFAULT 0
);

-- A component mark of a mark record in a term (Ky_dang_ky <> 0: summer term).
CREATE TABLE MARK_DiemThanhPhan_TC (
  ID_diem_tp INT AUTO_INCREMENT PRIMARY KEY,
  ID_diem INT NOT NULL,
  ID_thanh_phan INT NOT NULL,
  Ty_le INT NOT NULL DEFAULT 0,
  Hoc_ky_TP INT NOT NULL DEFAULT 0,
  Nam_hoc_TP VARCHAR(20) NOT NULL DEFAULT '',
  Diem DOUBLE NULL,
  Hash_code INT NOT NULL DEFAULT 0,
  Locked TINYINT(1) NOT NULL DEFAULT 0,
  Ky_dang_ky INT NOT NULL DEFAULT 0,
  KEY IX_DiemTP (ID_diem)
);

-- An exam mark (attempt Lan_thi) of a mark record, with the subject mark TBCMH and its letter.
CREATE TABLE MARK_DiemThi_TC (
  ID_diem_thi INT AUTO_INCREMENT PRIMARY KEY,
  ID_diem INT NOT NULL,
  Hoc_ky_thi INT NOT NULL DEFAULT 0,
  Nam_hoc_thi VARCHAR(20) NOT NULL DEFAULT '',
  Lan_thi INT NOT NULL DEFAULT 1,
  Diem_thi DOUBLE NULL,
  Ghi_chu VARCHAR(200) NULL,
  TBCMH DOUBLE NULL,
  Diem_chu VARCHAR(5) NULL,
  Hash_code INT NOT NULL DEFAULT 0,
  Locked TINYINT(1) NOT NULL DEFAULT 0,
  Ky_dang_ky INT NOT NULL DEFAULT 0,
  KEY IX_DiemThi (ID_diem)
);

-- Promotion review (xét lên lớp, cảnh báo học tập) of a student in a term.
CREATE TABLE MARK_XetLenLop (
  ID_xet INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Muc_canh_bao_ky INT NOT NULL DEFAULT 0,
  Ly_do VARCHAR(1000) NULL,
  So_TCTL DOUBLE NOT NULL DEFAULT 0,
  TBCTL DOUBLE NOT NULL DEFAULT 0,
  So_TCHT DOUBLE NOT NULL DEFAULT 0,
  TBCHT_Ky DOUBLE NOT NULL DEFAULT 0,
  Lan_xet INT NOT NULL DEFAULT 1,
  XepHang_Nam_DaoTao VARCHAR(50) NULL,
  Ly_do_cac_ky TEXT NULL,
  TBCHT_Ky_Truoc DOUBLE NOT NULL DEFAULT 0,
  Ly_do_ky_xet VARCHAR(1000) NULL,
  TBCTL_Ky DOUBLE NOT NULL DEFAULT 0,
  TBCTL_Ky_Truoc DOUBLE NOT NULL DEFAULT 0,
  So_TC_No DOUBLE NOT NULL DEFAULT 0,
  ID_xep_hang INT NOT NULL DEFAULT 0,
  ID_xep_loai INT NOT NULL DEFAULT 0,
  Lan_canh_bao INT NOT NULL DEFAULT 0,
  So_TCHT_Ky DOUBLE NOT NULL DEFAULT 0,
  Muc_canh_bao_ky_truoc INT NOT NULL DEFAULT 0,
  TBCHT_Nam DOUBLE NOT NULL DEFAULT 0,
  Ket_qua INT NOT NULL DEFAULT 0,
  Ket_qua_hd INT NOT NULL DEFAULT 0,
  Lan_canh_bao_hd INT NOT NULL DEFAULT 0,
  `Lock` TINYINT(1) NOT NULL DEFAULT 0,
  UNIQUE KEY UK_XetLenLop (ID_sv, Hoc_ky, Nam_hoc)
);

-- Conduct score (điểm rèn luyện) of a student in a term.
CREATE TABLE STU_DiemRenLuyen (
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Tong_diem DOUBLE NOT NULL DEFAULT 0,
  PRIMARY KEY (ID_sv, Hoc_ky, Nam_hoc)
);

-- System parameters (tham số hệ thống): value and whether the rule is active.
CREATE TABLE SYS_ThamSoHeThong (
  Ten_tham_so VARCHAR(50) NOT NULL PRIMARY KEY,
  Gia_tri VARCHAR(200) NULL,
  Active TINYINT(1) NOT NULL DEFAULT 0
);

-- Subject groups (nhóm học phần) a subject belongs to (MARK_MonHoc.ID_nhom_hp).
CREATE TABLE PLAN_MonHocNhomHocPhan (
  ID_nhom_hp INT AUTO_INCREMENT PRIMARY KEY,
  Ten_nhom VARCHAR(200) NOT NULL DEFAULT ''
);

-- The older credit system's review results, read by the import of XetLenLop.
CREATE TABLE tinchi.udeHoSoSv (
  MaHS VARCHAR(20) NOT NULL PRIMARY KEY,
  MaSV VARCHAR(20) NOT NULL
);

CREATE TABLE tinchi.udeKetQua (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  Mahs VARCHAR(20) NOT NULL,
  IDCode VARCHAR(20) NULL,
  KetQua INT NOT NULL DEFAULT 0,
  KetQuaHD INT NOT NULL DEFAULT 0
);

-- Subject flags of a curriculum and the subject group, read by the transcripts and the subject list.
ALTER TABLE PLAN_ChuongTrinhDaoTaoChiTiet ADD COLUMN IF NOT EXISTS Khong_xet_diem TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE PLAN_ChuongTrinhDaoTaoChiTiet ADD COLUMN IF NOT EXISTS Khong_tinh_TBCHT TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE MARK_MonHoc ADD COLUMN IF NOT EXISTS ID_nhom_hp INT NULL;

-- Component 1 is the one the transcript screen writes its X mark to.
INSERT INTO MARK_ThanhPhanDiem (ID_thanh_phan, Ky_hieu, Ten_thanh_phan) VALUES (1, 'X', 'Điểm quá trình');
