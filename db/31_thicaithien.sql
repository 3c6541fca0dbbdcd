-- Improvement-exam registration windows (lorlaVia_ThietLapThamSo_DangKyThiCaiThien_DanhSach).
DROP TABLE IF EXISTS PLAN_tochucthiquydinhdangky;
CREATE TABLE PLAN_tochucthiquydinhdangky (
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Tu_ngay DATETIME,
  Den_ngay DATETIME,
  Cho_dang_ky TINYINT(1) DEFAULT 0,
  PRIMARY KEY (Hoc_ky, Nam_hoc)
);
