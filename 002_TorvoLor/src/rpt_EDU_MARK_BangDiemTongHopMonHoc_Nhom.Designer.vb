Partial Class rpt_EDU_MARK_BangDiemTongHopMonHoc_Nhom
    Inherits DevExpress.XtraReports.UI.XtraReport

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrTable2 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.TT = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ho_dem = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ten = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ten_lop = New DevExpress.XtraReports.UI.XRTableCell()
        Me.DataRowTP = New DevExpress.XtraReports.UI.XRTableCell()
        Me.DataRowThi = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TBCMH = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Bang_chu = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Diem_chu = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ghi_chu = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.Tieu_de_phong_ban = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine()
        Me.Tieu_de6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ten_lop1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTable3 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.HeadLabel = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.FootLabelTP = New DevExpress.XtraReports.UI.XRTableCell()
        Me.FootLabelThi = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTable4 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow6 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell18 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Khong_DKDT = New DevExpress.XtraReports.UI.XRLabel()
        Me.Khong_ly_do = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Co_ly_do = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Vang_mat = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tong_so = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrTable5 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell20 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell38 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell22 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell24 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell37 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell36 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell26 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell46 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow8 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell21 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_0 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.So_10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow9 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell28 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le0 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Ty_le10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_phong_ban1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel23 = New DevExpress.XtraReports.UI.XRLabel()
        Me.So_sinh_vien_no = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ket_qua_diem_hp = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tong_SV = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_nguoi_ky2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_nguoi_ky1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_nguoi_ky3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_chuc_danh2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ngay_ky = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_nguoi_ky4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_chuc_danh1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_chuc_danh3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.FormattingRule1 = New DevExpress.XtraReports.UI.FormattingRule()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable2})
        Me.Detail.HeightF = 23.00002!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTable2
        '
        Me.XrTable2.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable2.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.XrTable2.LocationFloat = New DevExpress.Utils.PointFloat(5.0!, 0.0!)
        Me.XrTable2.Name = "XrTable2"
        Me.XrTable2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.XrTable2.SizeF = New System.Drawing.SizeF(771.3334!, 23.00002!)
        Me.XrTable2.StylePriority.UseBorders = False
        Me.XrTable2.StylePriority.UseFont = False
        Me.XrTable2.StylePriority.UseTextAlignment = False
        Me.XrTable2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.TT, Me.Ma_sv, Me.Ho_dem, Me.Ten, Me.Ten_lop, Me.DataRowTP, Me.DataRowThi, Me.TBCMH, Me.Bang_chu, Me.Diem_chu, Me.Ghi_chu})
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'TT
        '
        Me.TT.Name = "TT"
        Me.TT.Text = "TT"
        Me.TT.Weight = 0.3041978850207443R
        '
        'Ma_sv
        '
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.Text = "Mã SV"
        Me.Ma_sv.Weight = 0.7873395484217972R
        '
        'Ho_dem
        '
        Me.Ho_dem.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.Ho_dem.Name = "Ho_dem"
        Me.Ho_dem.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 100.0!)
        Me.Ho_dem.StylePriority.UseBorders = False
        Me.Ho_dem.StylePriority.UsePadding = False
        Me.Ho_dem.StylePriority.UseTextAlignment = False
        Me.Ho_dem.Text = "Họ đệm"
        Me.Ho_dem.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Ho_dem.Weight = 0.93065630278859R
        '
        'Ten
        '
        Me.Ten.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.Ten.Name = "Ten"
        Me.Ten.StylePriority.UseBorders = False
        Me.Ten.Text = "Tên"
        Me.Ten.Weight = 0.7176944839274888R
        '
        'Ten_lop
        '
        Me.Ten_lop.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.StylePriority.UseBorders = False
        Me.Ten_lop.Text = "Ten_lop"
        Me.Ten_lop.Weight = 0.6848854062439566R
        Me.Ten_lop.XlsxFormatString = "dd/MM/yyyy"
        '
        'DataRowTP
        '
        Me.DataRowTP.Name = "DataRowTP"
        Me.DataRowTP.Text = " "
        Me.DataRowTP.Weight = 1.1415664160767698R
        '
        'DataRowThi
        '
        Me.DataRowThi.Name = "DataRowThi"
        Me.DataRowThi.Text = " "
        Me.DataRowThi.Weight = 1.1415642497577636R
        '
        'TBCMH
        '
        Me.TBCMH.Name = "TBCMH"
        Me.TBCMH.Text = " "
        Me.TBCMH.Weight = 0.45830435617842363R
        '
        'Bang_chu
        '
        Me.Bang_chu.Name = "Bang_chu"
        Me.Bang_chu.Weight = 0.7374520512185464R
        '
        'Diem_chu
        '
        Me.Diem_chu.Name = "Diem_chu"
        Me.Diem_chu.Text = " "
        Me.Diem_chu.Weight = 0.420537408370839R
        '
        'Ghi_chu
        '
        Me.Ghi_chu.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Ghi_chu.Name = "Ghi_chu"
        Me.Ghi_chu.StylePriority.UseFont = False
        Me.Ghi_chu.Weight = 0.4058012816435188R
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 28.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 23.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_phong_ban, Me.Tieu_de2, Me.Tieu_de4, Me.Tieu_de3, Me.Tieu_de1, Me.XrLabel2, Me.XrLabel1, Me.XrLine1, Me.Tieu_de_ten_truong, Me.XrLine2, Me.Tieu_de6, Me.Tieu_de7, Me.Tieu_de5, Me.Tieu_de_ten_bo})
        Me.ReportHeader.HeightF = 134.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Tieu_de_phong_ban
        '
        Me.Tieu_de_phong_ban.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_phong_ban.LocationFloat = New DevExpress.Utils.PointFloat(4.346005!, 23.0!)
        Me.Tieu_de_phong_ban.Name = "Tieu_de_phong_ban"
        Me.Tieu_de_phong_ban.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_phong_ban.SizeF = New System.Drawing.SizeF(373.6246!, 23.0!)
        Me.Tieu_de_phong_ban.StylePriority.UseFont = False
        Me.Tieu_de_phong_ban.StylePriority.UseTextAlignment = False
        Me.Tieu_de_phong_ban.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de2
        '
        Me.Tieu_de2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tieu_de2.LocationFloat = New DevExpress.Utils.PointFloat(4.971027!, 85.6666!)
        Me.Tieu_de2.Name = "Tieu_de2"
        Me.Tieu_de2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de2.SizeF = New System.Drawing.SizeF(771.3624!, 22.99998!)
        Me.Tieu_de2.StylePriority.UseFont = False
        Me.Tieu_de2.StylePriority.UseTextAlignment = False
        Me.Tieu_de2.Text = "Tieu_de2"
        Me.Tieu_de2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de4
        '
        Me.Tieu_de4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de4.LocationFloat = New DevExpress.Utils.PointFloat(628.8751!, 57.45831!)
        Me.Tieu_de4.Name = "Tieu_de4"
        Me.Tieu_de4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de4.SizeF = New System.Drawing.SizeF(128.125!, 23.0!)
        Me.Tieu_de4.StylePriority.UseFont = False
        Me.Tieu_de4.StylePriority.UseTextAlignment = False
        Me.Tieu_de4.Text = "Tieu_de4"
        Me.Tieu_de4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Tieu_de4.Visible = False
        '
        'Tieu_de3
        '
        Me.Tieu_de3.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Tieu_de3.LocationFloat = New DevExpress.Utils.PointFloat(4.971027!, 108.6666!)
        Me.Tieu_de3.Name = "Tieu_de3"
        Me.Tieu_de3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de3.SizeF = New System.Drawing.SizeF(771.3624!, 22.99998!)
        Me.Tieu_de3.StylePriority.UseFont = False
        Me.Tieu_de3.StylePriority.UseTextAlignment = False
        Me.Tieu_de3.Text = "Tieu_de3"
        Me.Tieu_de3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de1
        '
        Me.Tieu_de1.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de1.LocationFloat = New DevExpress.Utils.PointFloat(4.971027!, 57.45833!)
        Me.Tieu_de1.Name = "Tieu_de1"
        Me.Tieu_de1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de1.SizeF = New System.Drawing.SizeF(757.0001!, 28.20832!)
        Me.Tieu_de1.StylePriority.UseFont = False
        Me.Tieu_de1.StylePriority.UseTextAlignment = False
        Me.Tieu_de1.Text = "PHIẾU GHI ĐIỂM TỔNG HỢP KẾT QUẢ HỌC PHẦN"
        Me.Tieu_de1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel2
        '
        Me.XrLabel2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(398.3832!, 25.0!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(373.9293!, 23.0!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Độc lập - Tự do - Hạnh phúc"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel1
        '
        Me.XrLabel1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(398.3833!, 0.0!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(373.9292!, 23.0!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "CỘNG HÒA XÃ HỘI CHỦ NGHĨA VIỆT NAM"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLine1
        '
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(494.9875!, 37.5!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(180.7208!, 23.0!)
        '
        'Tieu_de_ten_truong
        '
        Me.Tieu_de_ten_truong.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Tieu_de_ten_truong.LocationFloat = New DevExpress.Utils.PointFloat(4.346005!, 0.0!)
        Me.Tieu_de_ten_truong.Name = "Tieu_de_ten_truong"
        Me.Tieu_de_ten_truong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_truong.SizeF = New System.Drawing.SizeF(373.6246!, 23.0!)
        Me.Tieu_de_ten_truong.StylePriority.UseFont = False
        Me.Tieu_de_ten_truong.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_truong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLine2
        '
        Me.XrLine2.LocationFloat = New DevExpress.Utils.PointFloat(120.3768!, 35.5!)
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.SizeF = New System.Drawing.SizeF(141.5629!, 23.0!)
        '
        'Tieu_de6
        '
        Me.Tieu_de6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de6.LocationFloat = New DevExpress.Utils.PointFloat(628.875!, 57.45834!)
        Me.Tieu_de6.Name = "Tieu_de6"
        Me.Tieu_de6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de6.SizeF = New System.Drawing.SizeF(128.125!, 22.99998!)
        Me.Tieu_de6.StylePriority.UseFont = False
        Me.Tieu_de6.StylePriority.UseTextAlignment = False
        Me.Tieu_de6.Text = "Tieu_de6"
        Me.Tieu_de6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Tieu_de6.Visible = False
        '
        'Tieu_de7
        '
        Me.Tieu_de7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de7.LocationFloat = New DevExpress.Utils.PointFloat(628.875!, 57.45834!)
        Me.Tieu_de7.Name = "Tieu_de7"
        Me.Tieu_de7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de7.SizeF = New System.Drawing.SizeF(128.125!, 22.99998!)
        Me.Tieu_de7.StylePriority.UseFont = False
        Me.Tieu_de7.StylePriority.UseTextAlignment = False
        Me.Tieu_de7.Text = "Tieu_de7"
        Me.Tieu_de7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Tieu_de7.Visible = False
        '
        'Tieu_de5
        '
        Me.Tieu_de5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de5.LocationFloat = New DevExpress.Utils.PointFloat(628.875!, 57.45833!)
        Me.Tieu_de5.Name = "Tieu_de5"
        Me.Tieu_de5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de5.SizeF = New System.Drawing.SizeF(128.125!, 23.0!)
        Me.Tieu_de5.StylePriority.UseFont = False
        Me.Tieu_de5.StylePriority.UseTextAlignment = False
        Me.Tieu_de5.Text = "Tieu_de5"
        Me.Tieu_de5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Tieu_de5.Visible = False
        '
        'Tieu_de_ten_bo
        '
        Me.Tieu_de_ten_bo.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Tieu_de_ten_bo.LocationFloat = New DevExpress.Utils.PointFloat(4.346005!, 0.0!)
        Me.Tieu_de_ten_bo.Name = "Tieu_de_ten_bo"
        Me.Tieu_de_ten_bo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_bo.SizeF = New System.Drawing.SizeF(373.6246!, 23.0!)
        Me.Tieu_de_ten_bo.StylePriority.UseFont = False
        Me.Tieu_de_ten_bo.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ten_bo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_ten_bo.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable1})
        Me.PageHeader.HeightF = 75.00003!
        Me.PageHeader.Name = "PageHeader"
        '
        'XrTable1
        '
        Me.XrTable1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable1.Font = New System.Drawing.Font("Times New Roman", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(5.000003!, 1.000023!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(771.3334!, 74.00001!)
        Me.XrTable1.StylePriority.UseBorders = False
        Me.XrTable1.StylePriority.UseFont = False
        Me.XrTable1.StylePriority.UseTextAlignment = False
        Me.XrTable1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell3, Me.Ten_lop1, Me.XrTableCell6, Me.XrTableCell8, Me.XrTableCell18, Me.XrTableCell5})
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Text = "TT"
        Me.XrTableCell1.Weight = 0.2949300266021923R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Text = "Mã SV"
        Me.XrTableCell2.Weight = 0.763352242408615R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "Họ và tên"
        Me.XrTableCell3.Weight = 1.5981301430822064R
        '
        'Ten_lop1
        '
        Me.Ten_lop1.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.Ten_lop1.Name = "Ten_lop1"
        Me.Ten_lop1.StylePriority.UseBorders = False
        Me.Ten_lop1.Text = "Lớp"
        Me.Ten_lop1.Weight = 0.6640197966524678R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable3})
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.Weight = 2.213571631665956R
        '
        'XrTable3
        '
        Me.XrTable3.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable3.Font = New System.Drawing.Font("Times New Roman", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.XrTable3.LocationFloat = New DevExpress.Utils.PointFloat(5.76973E-05!, 0.0!)
        Me.XrTable3.Name = "XrTable3"
        Me.XrTable3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3, Me.XrTableRow5})
        Me.XrTable3.SizeF = New System.Drawing.SizeF(227.8208!, 73.99998!)
        Me.XrTable3.StylePriority.UseBorders = False
        Me.XrTable3.StylePriority.UseFont = False
        Me.XrTable3.StylePriority.UseTextAlignment = False
        Me.XrTable3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.HeadLabel, Me.XrTableCell4})
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'HeadLabel
        '
        Me.HeadLabel.Name = "HeadLabel"
        Me.HeadLabel.Text = "Điểm thành phần"
        Me.HeadLabel.Weight = 1.4354660073446575R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Text = "ĐT. Học phần"
        Me.XrTableCell4.Weight = 1.4354660073446575R
        '
        'XrTableRow5
        '
        Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.FootLabelTP, Me.FootLabelThi})
        Me.XrTableRow5.Name = "XrTableRow5"
        Me.XrTableRow5.Weight = 1.0R
        '
        'FootLabelTP
        '
        Me.FootLabelTP.Font = New System.Drawing.Font("Times New Roman", 6.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.FootLabelTP.Name = "FootLabelTP"
        Me.FootLabelTP.StylePriority.UseFont = False
        Me.FootLabelTP.Text = "%TP"
        Me.FootLabelTP.Weight = 1.4354665120530403R
        '
        'FootLabelThi
        '
        Me.FootLabelThi.Font = New System.Drawing.Font("Times New Roman", 6.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.FootLabelThi.Name = "FootLabelThi"
        Me.FootLabelThi.StylePriority.UseFont = False
        Me.FootLabelThi.Text = "% Thi"
        Me.FootLabelThi.Weight = 1.4354655026362746R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable4})
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Weight = 1.1593253573857676R
        '
        'XrTable4
        '
        Me.XrTable4.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable4.Font = New System.Drawing.Font("Times New Roman", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.XrTable4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable4.Name = "XrTable4"
        Me.XrTable4.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow4, Me.XrTableRow6})
        Me.XrTable4.SizeF = New System.Drawing.SizeF(119.3178!, 73.99995!)
        Me.XrTable4.StylePriority.UseBorders = False
        Me.XrTable4.StylePriority.UseFont = False
        Me.XrTable4.StylePriority.UseTextAlignment = False
        Me.XrTable4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell7})
        Me.XrTableRow4.Name = "XrTableRow4"
        Me.XrTableRow4.Weight = 1.0R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "Điểm học phần"
        Me.XrTableCell7.Weight = 2.3846474032246707R
        '
        'XrTableRow6
        '
        Me.XrTableRow6.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell10, Me.XrTableCell11})
        Me.XrTableRow6.Name = "XrTableRow6"
        Me.XrTableRow6.Weight = 1.0R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Font = New System.Drawing.Font("Times New Roman", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.StylePriority.UseFont = False
        Me.XrTableCell10.Text = "Điểm số"
        Me.XrTableCell10.Weight = 0.9139759296865125R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Font = New System.Drawing.Font("Times New Roman", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.StylePriority.UseFont = False
        Me.XrTableCell11.Text = "Điểm chữ"
        Me.XrTableCell11.Weight = 1.4706714735381579R
        '
        'XrTableCell18
        '
        Me.XrTableCell18.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell18.Name = "XrTableCell18"
        Me.XrTableCell18.StylePriority.UseBorders = False
        Me.XrTableCell18.Text = "Điểm chữ"
        Me.XrTableCell18.Weight = 0.4077238251266229R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Text = "Ghi chú"
        Me.XrTableCell5.Weight = 0.3934386745452787R
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel15, Me.Khong_DKDT, Me.Khong_ly_do, Me.XrLabel12, Me.Co_ly_do, Me.XrLabel10, Me.Vang_mat, Me.Tong_so, Me.XrLabel5, Me.XrLabel3, Me.XrTable5, Me.XrLabel7, Me.XrLabel8, Me.XrLabel4, Me.XrLabel6, Me.Tieu_de_phong_ban1, Me.XrLabel23, Me.So_sinh_vien_no, Me.Ket_qua_diem_hp, Me.Tong_SV, Me.Tieu_de_noi_ky, Me.Tieu_de_nguoi_ky2, Me.Tieu_de_nguoi_ky1, Me.Tieu_de_nguoi_ky3, Me.Tieu_de_chuc_danh2, Me.Tieu_de_ngay_ky, Me.Tieu_de_nguoi_ky4, Me.Tieu_de_chuc_danh4, Me.Tieu_de_chuc_danh1, Me.Tieu_de_chuc_danh3})
        Me.ReportFooter.HeightF = 321.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'XrLabel15
        '
        Me.XrLabel15.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel15.LocationFloat = New DevExpress.Utils.PointFloat(568.2466!, 26.04167!)
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel15.SizeF = New System.Drawing.SizeF(110.1642!, 22.99999!)
        Me.XrLabel15.StylePriority.UseFont = False
        Me.XrLabel15.StylePriority.UseTextAlignment = False
        Me.XrLabel15.Text = "Không được thi:"
        Me.XrLabel15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Khong_DKDT
        '
        Me.Khong_DKDT.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Khong_DKDT.LocationFloat = New DevExpress.Utils.PointFloat(678.4107!, 26.04167!)
        Me.Khong_DKDT.Name = "Khong_DKDT"
        Me.Khong_DKDT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Khong_DKDT.SizeF = New System.Drawing.SizeF(44.48343!, 22.99998!)
        Me.Khong_DKDT.StylePriority.UseFont = False
        Me.Khong_DKDT.StylePriority.UseTextAlignment = False
        Me.Khong_DKDT.Text = "30"
        Me.Khong_DKDT.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Khong_ly_do
        '
        Me.Khong_ly_do.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Khong_ly_do.LocationFloat = New DevExpress.Utils.PointFloat(494.9875!, 26.04167!)
        Me.Khong_ly_do.Name = "Khong_ly_do"
        Me.Khong_ly_do.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Khong_ly_do.SizeF = New System.Drawing.SizeF(44.48343!, 22.99998!)
        Me.Khong_ly_do.StylePriority.UseFont = False
        Me.Khong_ly_do.StylePriority.UseTextAlignment = False
        Me.Khong_ly_do.Text = "30"
        Me.Khong_ly_do.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel12
        '
        Me.XrLabel12.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel12.LocationFloat = New DevExpress.Utils.PointFloat(402.0811!, 26.04167!)
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel12.SizeF = New System.Drawing.SizeF(92.90634!, 22.99999!)
        Me.XrLabel12.StylePriority.UseFont = False
        Me.XrLabel12.StylePriority.UseTextAlignment = False
        Me.XrLabel12.Text = "Không lý do:"
        Me.XrLabel12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Co_ly_do
        '
        Me.Co_ly_do.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Co_ly_do.LocationFloat = New DevExpress.Utils.PointFloat(292.8362!, 26.04167!)
        Me.Co_ly_do.Name = "Co_ly_do"
        Me.Co_ly_do.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Co_ly_do.SizeF = New System.Drawing.SizeF(44.48343!, 22.99998!)
        Me.Co_ly_do.StylePriority.UseFont = False
        Me.Co_ly_do.StylePriority.UseTextAlignment = False
        Me.Co_ly_do.Text = "30"
        Me.Co_ly_do.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel10
        '
        Me.XrLabel10.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(224.8706!, 26.04167!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(67.96559!, 22.99999!)
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UseTextAlignment = False
        Me.XrLabel10.Text = "Có lý do:"
        Me.XrLabel10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Vang_mat
        '
        Me.Vang_mat.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Vang_mat.LocationFloat = New DevExpress.Utils.PointFloat(113.9185!, 26.04167!)
        Me.Vang_mat.Name = "Vang_mat"
        Me.Vang_mat.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Vang_mat.SizeF = New System.Drawing.SizeF(44.48343!, 22.99998!)
        Me.Vang_mat.StylePriority.UseFont = False
        Me.Vang_mat.StylePriority.UseTextAlignment = False
        Me.Vang_mat.Text = "30"
        Me.Vang_mat.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tong_so
        '
        Me.Tong_so.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tong_so.LocationFloat = New DevExpress.Utils.PointFloat(303.4348!, 3.041681!)
        Me.Tong_so.Name = "Tong_so"
        Me.Tong_so.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tong_so.SizeF = New System.Drawing.SizeF(44.48343!, 22.99998!)
        Me.Tong_so.StylePriority.UseFont = False
        Me.Tong_so.StylePriority.UseTextAlignment = False
        Me.Tong_so.Text = "30"
        Me.Tong_so.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel5
        '
        Me.XrLabel5.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(35.3542!, 26.04167!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(78.56423!, 22.99999!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "Vắng mặt:"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel3
        '
        Me.XrLabel3.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(35.3542!, 3.041676!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(268.0806!, 22.99999!)
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Tổng số Sinh viên tham gia thi học phần:"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTable5
        '
        Me.XrTable5.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable5.Font = New System.Drawing.Font("Times New Roman", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.XrTable5.LocationFloat = New DevExpress.Utils.PointFloat(35.3542!, 60.0834!)
        Me.XrTable5.Name = "XrTable5"
        Me.XrTable5.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow7, Me.XrTableRow8, Me.XrTableRow9})
        Me.XrTable5.SizeF = New System.Drawing.SizeF(700.4864!, 67.24996!)
        Me.XrTable5.StylePriority.UseBorders = False
        Me.XrTable5.StylePriority.UseFont = False
        Me.XrTable5.StylePriority.UseTextAlignment = False
        Me.XrTable5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell20, Me.XrTableCell15, Me.XrTableCell38, Me.XrTableCell22, Me.XrTableCell9, Me.XrTableCell24, Me.XrTableCell37, Me.XrTableCell16, Me.XrTableCell36, Me.XrTableCell26, Me.XrTableCell46, Me.XrTableCell12})
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Weight = 1.0R
        '
        'XrTableCell20
        '
        Me.XrTableCell20.Name = "XrTableCell20"
        Me.XrTableCell20.Text = "Điểm"
        Me.XrTableCell20.Weight = 0.2556400669911844R
        '
        'XrTableCell15
        '
        Me.XrTableCell15.Name = "XrTableCell15"
        Me.XrTableCell15.Text = "0"
        Me.XrTableCell15.Weight = 0.15266530259499192R
        '
        'XrTableCell38
        '
        Me.XrTableCell38.Name = "XrTableCell38"
        Me.XrTableCell38.Text = "<=1"
        Me.XrTableCell38.Weight = 0.15266530259499198R
        '
        'XrTableCell22
        '
        Me.XrTableCell22.Name = "XrTableCell22"
        Me.XrTableCell22.Text = "<=2"
        Me.XrTableCell22.Weight = 0.15266530259499198R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Text = "<=3"
        Me.XrTableCell9.Weight = 0.15266529615132962R
        '
        'XrTableCell24
        '
        Me.XrTableCell24.Name = "XrTableCell24"
        Me.XrTableCell24.Text = "<=4"
        Me.XrTableCell24.Weight = 0.15266530903865427R
        '
        'XrTableCell37
        '
        Me.XrTableCell37.Name = "XrTableCell37"
        Me.XrTableCell37.Text = "<=5"
        Me.XrTableCell37.Weight = 0.15266529615132962R
        '
        'XrTableCell16
        '
        Me.XrTableCell16.Name = "XrTableCell16"
        Me.XrTableCell16.Text = "<=6"
        Me.XrTableCell16.Weight = 0.15266532097660807R
        '
        'XrTableCell36
        '
        Me.XrTableCell36.Name = "XrTableCell36"
        Me.XrTableCell36.Text = "<=7"
        Me.XrTableCell36.Weight = 0.15266530903865416R
        '
        'XrTableCell26
        '
        Me.XrTableCell26.Name = "XrTableCell26"
        Me.XrTableCell26.Text = "<=8"
        Me.XrTableCell26.Weight = 0.15266530903865427R
        '
        'XrTableCell46
        '
        Me.XrTableCell46.Name = "XrTableCell46"
        Me.XrTableCell46.Text = "<=9"
        Me.XrTableCell46.Weight = 0.15266531926677718R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.Text = "<=10"
        Me.XrTableCell12.Weight = 0.1591722711965729R
        '
        'XrTableRow8
        '
        Me.XrTableRow8.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell21, Me.So_0, Me.So_1, Me.So_2, Me.So_3, Me.So_4, Me.So_5, Me.So_6, Me.So_7, Me.So_8, Me.So_9, Me.So_10})
        Me.XrTableRow8.Name = "XrTableRow8"
        Me.XrTableRow8.Weight = 1.0R
        '
        'XrTableCell21
        '
        Me.XrTableCell21.Name = "XrTableCell21"
        Me.XrTableCell21.Text = "Số"
        Me.XrTableCell21.Weight = 0.25564016834300185R
        '
        'So_0
        '
        Me.So_0.Name = "So_0"
        Me.So_0.Weight = 0.15266530369632536R
        '
        'So_1
        '
        Me.So_1.Name = "So_1"
        Me.So_1.Weight = 0.15266530314565863R
        '
        'So_2
        '
        Me.So_2.Name = "So_2"
        Me.So_2.Weight = 0.1526653031456587R
        '
        'So_3
        '
        Me.So_3.Name = "So_3"
        Me.So_3.Weight = 0.152665317200353R
        '
        'So_4
        '
        Me.So_4.Name = "So_4"
        Me.So_4.Weight = 0.15266531248223503R
        '
        'So_5
        '
        Me.So_5.Name = "So_5"
        Me.So_5.Weight = 0.1526653177797776R
        '
        'So_6
        '
        Me.So_6.Name = "So_6"
        Me.So_6.Weight = 0.15266533880755506R
        '
        'So_7
        '
        Me.So_7.Name = "So_7"
        Me.So_7.Weight = 0.15266526243296996R
        '
        'So_8
        '
        Me.So_8.Name = "So_8"
        Me.So_8.Weight = 0.1526652693383962R
        '
        'So_9
        '
        Me.So_9.Name = "So_9"
        Me.So_9.Weight = 0.15266526516014767R
        '
        'So_10
        '
        Me.So_10.Name = "So_10"
        Me.So_10.Weight = 0.1591722441026617R
        '
        'XrTableRow9
        '
        Me.XrTableRow9.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell28, Me.Ty_le0, Me.Ty_le1, Me.Ty_le2, Me.Ty_le3, Me.Ty_le4, Me.Ty_le5, Me.Ty_le6, Me.Ty_le7, Me.Ty_le8, Me.Ty_le9, Me.Ty_le10})
        Me.XrTableRow9.Name = "XrTableRow9"
        Me.XrTableRow9.Weight = 1.0R
        '
        'XrTableCell28
        '
        Me.XrTableCell28.Name = "XrTableCell28"
        Me.XrTableCell28.Text = "%"
        Me.XrTableCell28.Weight = 0.25564016834300185R
        '
        'Ty_le0
        '
        Me.Ty_le0.Name = "Ty_le0"
        Me.Ty_le0.Weight = 0.15266530369632533R
        '
        'Ty_le1
        '
        Me.Ty_le1.Name = "Ty_le1"
        Me.Ty_le1.Weight = 0.15266530314565863R
        '
        'Ty_le2
        '
        Me.Ty_le2.Name = "Ty_le2"
        Me.Ty_le2.Weight = 0.15266530314565865R
        '
        'Ty_le3
        '
        Me.Ty_le3.Name = "Ty_le3"
        Me.Ty_le3.Weight = 0.15266529725266303R
        '
        'Ty_le4
        '
        Me.Ty_le4.Name = "Ty_le4"
        Me.Ty_le4.Weight = 0.1526653327625992R
        '
        'Ty_le5
        '
        Me.Ty_le5.Name = "Ty_le5"
        Me.Ty_le5.Weight = 0.15266530848798765R
        '
        'Ty_le6
        '
        Me.Ty_le6.Name = "Ty_le6"
        Me.Ty_le6.Weight = 0.15266533331326576R
        '
        'Ty_le7
        '
        Me.Ty_le7.Name = "Ty_le7"
        Me.Ty_le7.Weight = 0.15266530848798765R
        '
        'Ty_le8
        '
        Me.Ty_le8.Name = "Ty_le8"
        Me.Ty_le8.Weight = 0.15266530848798754R
        '
        'Ty_le9
        '
        Me.Ty_le9.Name = "Ty_le9"
        Me.Ty_le9.Weight = 0.15266529294146147R
        '
        'Ty_le10
        '
        Me.Ty_le10.Name = "Ty_le10"
        Me.Ty_le10.Weight = 0.15917214557014403R
        '
        'XrLabel7
        '
        Me.XrLabel7.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(2.625847!, 240.3333!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(226.0233!, 22.99997!)
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "CÁN BỘ CHẤM THI 2"
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel8
        '
        Me.XrLabel8.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Italic)
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 263.3333!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(182.2917!, 23.0!)
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "(Ký, ghi rõ họ tên)"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel4
        '
        Me.XrLabel4.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(2.625847!, 157.3334!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(226.0233!, 22.99995!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "CÁN BỘ CHẤM THI 1"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel6
        '
        Me.XrLabel6.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Italic)
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(24.49169!, 180.3334!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(182.2917!, 22.99995!)
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "(Ký, ghi rõ họ tên)"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de_phong_ban1
        '
        Me.Tieu_de_phong_ban1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_phong_ban1.LocationFloat = New DevExpress.Utils.PointFloat(98.28342!, 134.3335!)
        Me.Tieu_de_phong_ban1.Name = "Tieu_de_phong_ban1"
        Me.Tieu_de_phong_ban1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_phong_ban1.SizeF = New System.Drawing.SizeF(60.11852!, 22.99998!)
        Me.Tieu_de_phong_ban1.StylePriority.UseFont = False
        Me.Tieu_de_phong_ban1.StylePriority.UseTextAlignment = False
        Me.Tieu_de_phong_ban1.Text = "TRƯỞNG KHOA/ BỘ MÔN"
        Me.Tieu_de_phong_ban1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_phong_ban1.Visible = False
        '
        'XrLabel23
        '
        Me.XrLabel23.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.XrLabel23.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3334!)
        Me.XrLabel23.Name = "XrLabel23"
        Me.XrLabel23.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel23.SizeF = New System.Drawing.SizeF(2.083313!, 23.0!)
        Me.XrLabel23.StylePriority.UseFont = False
        Me.XrLabel23.StylePriority.UseTextAlignment = False
        Me.XrLabel23.Text = "Số sinh viên không dự thi:"
        Me.XrLabel23.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrLabel23.Visible = False
        '
        'So_sinh_vien_no
        '
        Me.So_sinh_vien_no.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.So_sinh_vien_no.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3335!)
        Me.So_sinh_vien_no.Name = "So_sinh_vien_no"
        Me.So_sinh_vien_no.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.So_sinh_vien_no.SizeF = New System.Drawing.SizeF(2.083344!, 22.99998!)
        Me.So_sinh_vien_no.StylePriority.UseFont = False
        Me.So_sinh_vien_no.StylePriority.UseTextAlignment = False
        Me.So_sinh_vien_no.Text = "Số sinh viên điểm tổng kết học phần không đạt yêu cầu:"
        Me.So_sinh_vien_no.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.So_sinh_vien_no.Visible = False
        '
        'Ket_qua_diem_hp
        '
        Me.Ket_qua_diem_hp.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Ket_qua_diem_hp.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3335!)
        Me.Ket_qua_diem_hp.Name = "Ket_qua_diem_hp"
        Me.Ket_qua_diem_hp.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ket_qua_diem_hp.SizeF = New System.Drawing.SizeF(2.083344!, 22.99999!)
        Me.Ket_qua_diem_hp.StylePriority.UseFont = False
        Me.Ket_qua_diem_hp.StylePriority.UseTextAlignment = False
        Me.Ket_qua_diem_hp.Text = "Số sinh viên điểm tổng kết học phần đạt yêu cầu:"
        Me.Ket_qua_diem_hp.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Ket_qua_diem_hp.Visible = False
        '
        'Tong_SV
        '
        Me.Tong_SV.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.Tong_SV.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3335!)
        Me.Tong_SV.Name = "Tong_SV"
        Me.Tong_SV.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tong_SV.SizeF = New System.Drawing.SizeF(2.083344!, 22.99999!)
        Me.Tong_SV.StylePriority.UseFont = False
        Me.Tong_SV.StylePriority.UseTextAlignment = False
        Me.Tong_SV.Text = "Số sinh viên dự thi:"
        Me.Tong_SV.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Tong_SV.Visible = False
        '
        'Tieu_de_noi_ky
        '
        Me.Tieu_de_noi_ky.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Italic)
        Me.Tieu_de_noi_ky.LocationFloat = New DevExpress.Utils.PointFloat(436.1958!, 134.3334!)
        Me.Tieu_de_noi_ky.Name = "Tieu_de_noi_ky"
        Me.Tieu_de_noi_ky.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_noi_ky.SizeF = New System.Drawing.SizeF(100.5126!, 22.99999!)
        Me.Tieu_de_noi_ky.StylePriority.UseFont = False
        Me.Tieu_de_noi_ky.StylePriority.UseTextAlignment = False
        Me.Tieu_de_noi_ky.Text = "Tieu_de_noi_ky"
        Me.Tieu_de_noi_ky.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'Tieu_de_nguoi_ky2
        '
        Me.Tieu_de_nguoi_ky2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_nguoi_ky2.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3335!)
        Me.Tieu_de_nguoi_ky2.Name = "Tieu_de_nguoi_ky2"
        Me.Tieu_de_nguoi_ky2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_nguoi_ky2.SizeF = New System.Drawing.SizeF(2.083344!, 22.99995!)
        Me.Tieu_de_nguoi_ky2.StylePriority.UseFont = False
        Me.Tieu_de_nguoi_ky2.StylePriority.UseTextAlignment = False
        Me.Tieu_de_nguoi_ky2.Text = "Tieu_de_nguoi_ky2"
        Me.Tieu_de_nguoi_ky2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_nguoi_ky2.Visible = False
        '
        'Tieu_de_nguoi_ky1
        '
        Me.Tieu_de_nguoi_ky1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_nguoi_ky1.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3334!)
        Me.Tieu_de_nguoi_ky1.Name = "Tieu_de_nguoi_ky1"
        Me.Tieu_de_nguoi_ky1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_nguoi_ky1.SizeF = New System.Drawing.SizeF(2.083344!, 22.99998!)
        Me.Tieu_de_nguoi_ky1.StylePriority.UseFont = False
        Me.Tieu_de_nguoi_ky1.StylePriority.UseTextAlignment = False
        Me.Tieu_de_nguoi_ky1.Text = "Tieu_de_nguoi_ky1"
        Me.Tieu_de_nguoi_ky1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_nguoi_ky1.Visible = False
        '
        'Tieu_de_nguoi_ky3
        '
        Me.Tieu_de_nguoi_ky3.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_nguoi_ky3.LocationFloat = New DevExpress.Utils.PointFloat(383.9648!, 240.3333!)
        Me.Tieu_de_nguoi_ky3.Name = "Tieu_de_nguoi_ky3"
        Me.Tieu_de_nguoi_ky3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_nguoi_ky3.SizeF = New System.Drawing.SizeF(373.6601!, 22.99996!)
        Me.Tieu_de_nguoi_ky3.StylePriority.UseFont = False
        Me.Tieu_de_nguoi_ky3.StylePriority.UseTextAlignment = False
        Me.Tieu_de_nguoi_ky3.Text = "Tieu_de_nguoi_ky3"
        Me.Tieu_de_nguoi_ky3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_nguoi_ky3.Visible = False
        '
        'Tieu_de_chuc_danh2
        '
        Me.Tieu_de_chuc_danh2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_chuc_danh2.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3334!)
        Me.Tieu_de_chuc_danh2.Name = "Tieu_de_chuc_danh2"
        Me.Tieu_de_chuc_danh2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_chuc_danh2.SizeF = New System.Drawing.SizeF(2.083344!, 22.99998!)
        Me.Tieu_de_chuc_danh2.StylePriority.UseFont = False
        Me.Tieu_de_chuc_danh2.StylePriority.UseTextAlignment = False
        Me.Tieu_de_chuc_danh2.Text = "Tieu_de_chuc_danh2"
        Me.Tieu_de_chuc_danh2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_chuc_danh2.Visible = False
        '
        'Tieu_de_ngay_ky
        '
        Me.Tieu_de_ngay_ky.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Italic)
        Me.Tieu_de_ngay_ky.LocationFloat = New DevExpress.Utils.PointFloat(536.7084!, 134.3334!)
        Me.Tieu_de_ngay_ky.Name = "Tieu_de_ngay_ky"
        Me.Tieu_de_ngay_ky.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ngay_ky.SizeF = New System.Drawing.SizeF(220.9166!, 22.99998!)
        Me.Tieu_de_ngay_ky.StylePriority.UseFont = False
        Me.Tieu_de_ngay_ky.StylePriority.UseTextAlignment = False
        Me.Tieu_de_ngay_ky.Text = "Tieu_de_ngay_ky"
        Me.Tieu_de_ngay_ky.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieu_de_nguoi_ky4
        '
        Me.Tieu_de_nguoi_ky4.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_nguoi_ky4.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3335!)
        Me.Tieu_de_nguoi_ky4.Name = "Tieu_de_nguoi_ky4"
        Me.Tieu_de_nguoi_ky4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_nguoi_ky4.SizeF = New System.Drawing.SizeF(2.083344!, 22.99995!)
        Me.Tieu_de_nguoi_ky4.StylePriority.UseFont = False
        Me.Tieu_de_nguoi_ky4.StylePriority.UseTextAlignment = False
        Me.Tieu_de_nguoi_ky4.Text = "Tieu_de_nguoi_ky4"
        Me.Tieu_de_nguoi_ky4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_nguoi_ky4.Visible = False
        '
        'Tieu_de_chuc_danh4
        '
        Me.Tieu_de_chuc_danh4.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_chuc_danh4.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3334!)
        Me.Tieu_de_chuc_danh4.Name = "Tieu_de_chuc_danh4"
        Me.Tieu_de_chuc_danh4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_chuc_danh4.SizeF = New System.Drawing.SizeF(2.083344!, 23.0!)
        Me.Tieu_de_chuc_danh4.StylePriority.UseFont = False
        Me.Tieu_de_chuc_danh4.StylePriority.UseTextAlignment = False
        Me.Tieu_de_chuc_danh4.Text = "Tieu_de_chuc_danh4"
        Me.Tieu_de_chuc_danh4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_chuc_danh4.Visible = False
        '
        'Tieu_de_chuc_danh1
        '
        Me.Tieu_de_chuc_danh1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_chuc_danh1.LocationFloat = New DevExpress.Utils.PointFloat(24.49163!, 134.3334!)
        Me.Tieu_de_chuc_danh1.Name = "Tieu_de_chuc_danh1"
        Me.Tieu_de_chuc_danh1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_chuc_danh1.SizeF = New System.Drawing.SizeF(2.083344!, 23.0!)
        Me.Tieu_de_chuc_danh1.StylePriority.UseFont = False
        Me.Tieu_de_chuc_danh1.StylePriority.UseTextAlignment = False
        Me.Tieu_de_chuc_danh1.Text = "Tieu_de_chuc_danh1"
        Me.Tieu_de_chuc_danh1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_chuc_danh1.Visible = False
        '
        'Tieu_de_chuc_danh3
        '
        Me.Tieu_de_chuc_danh3.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Tieu_de_chuc_danh3.LocationFloat = New DevExpress.Utils.PointFloat(383.9648!, 157.3334!)
        Me.Tieu_de_chuc_danh3.Name = "Tieu_de_chuc_danh3"
        Me.Tieu_de_chuc_danh3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_chuc_danh3.SizeF = New System.Drawing.SizeF(373.6602!, 22.99998!)
        Me.Tieu_de_chuc_danh3.StylePriority.UseFont = False
        Me.Tieu_de_chuc_danh3.StylePriority.UseTextAlignment = False
        Me.Tieu_de_chuc_danh3.Text = "PHÓ TRƯỞNG PHÒNG"
        Me.Tieu_de_chuc_danh3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'FormattingRule1
        '
        Me.FormattingRule1.Formatting.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.FormattingRule1.Name = "FormattingRule1"
        '
        'rpt_EDU_MARK_BangDiemTongHopMonHoc_Nhom
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.PageHeader, Me.ReportFooter})
        Me.FormattingRuleSheet.AddRange(New DevExpress.XtraReports.UI.FormattingRule() {Me.FormattingRule1})
        Me.Margins = New System.Drawing.Printing.Margins(22, 24, 28, 23)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "10.1"
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
