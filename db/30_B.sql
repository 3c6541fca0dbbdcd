-- Area B (exams): exam rounds, exam rooms and the per-student exam list with its envelopes.
DROP TABLE IF EXISTS MARK_ToChucThiChiTiet_TC;
DROP TABLE IF EXISTS MARK_PhongThi_TC;
DROP TABLE IF EXISTS MARK_ToChucThi_TC;
DROP TABLE IF EXISTS MARK_PhucKhao_TC;

-- One exam of a subject in a registration period (lần thi, đợt thi).
CREATE TABLE MARK_ToChucThi_TC (
  ID_thi INT AUTO_INCREMENT PRIMARY KEY,
  Ky_dang_ky INT NOT NULL DEFAULT 0,
  Hoc_ky INT NOT NULL DEFAULT 0,
  Nam_hoc VARCHAR(20) NOT NULL DEFAULT '',
  ID_he INT NOT NULL DEFAULT 0,
  ID_khoa INT NOT NULL DEFAULT 0,
  ID_mon INT NOT NULL DEFAULT 0,
  Lan_thi INT NOT NULL DEFAULT 1,
  Dot_thi INT NOT NULL DEFAULT 1,
  Ngay_thi DATETIME NULL,
  Gio_thi VARCHAR(20) NULL,
  Buoi VARCHAR(20) NULL,
  CaThi VARCHAR(20) NULL,
  Locked TINYINT(1) NOT NULL DEFAULT 0,
  Han_phuc_khao DATETIME NULL
);

-- Rooms of one exam, with the number of students seated there.
CREATE TABLE MARK_PhongThi_TC (
  ID_phong_thi INT AUTO_INCREMENT PRIMARY KEY,
  ID_thi INT NOT NULL,
  ID_phong INT NOT NULL DEFAULT 0,
  Ten_phong VARCHAR(50) NOT NULL DEFAULT '',
  So_sv INT NOT NULL DEFAULT 0
);

-- One student in one exam: room, candidate number, envelope, code number and the flags.
CREATE TABLE MARK_ToChucThiChiTiet_TC (
  ID_ds_thi INT AUTO_INCREMENT PRIMARY KEY,
  ID_thi INT NOT NULL,
  ID_sv INT NOT NULL,
  ID_phong_thi INT NOT NULL DEFAULT 0,
  So_bao_danh INT NOT NULL DEFAULT 0,
  Tui_so INT NOT NULL DEFAULT 0,
  So_phach VARCHAR(20) NULL,
  Phuc_khao TINYINT(1) NOT NULL DEFAULT 0,
  Hoan_thi TINYINT(1) NOT NULL DEFAULT 0,
  Ghi_chu_thi VARCHAR(200) NULL,
  UNIQUE KEY UK_ToChucThiChiTiet (ID_thi, ID_sv)
);

-- Re-mark requests of one exam (marks before and after).
CREATE TABLE MARK_PhucKhao_TC (
  ID_phuc_khao INT AUTO_INCREMENT PRIMARY KEY,
  ID_thi INT NOT NULL,
  ID_ds_thi INT NOT NULL,
  ID_sv INT NOT NULL,
  Diem1 DOUBLE NOT NULL DEFAULT 0,
  Diem2 DOUBLE NOT NULL DEFAULT 0,
  Ghi_chu VARCHAR(200) NULL
);
