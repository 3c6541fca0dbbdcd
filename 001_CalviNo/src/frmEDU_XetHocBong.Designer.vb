Partial Public Class frmEDU_XetHocBong

    ''' <summary>
    ''' The layout of the controls frmEDU_XetHocBong declares: the choice of term, fund,
    ''' programme, faculty and allocation with the review options (GroupBox1), the allocation's
    ''' money (GroupBox2), the list options, the result grid and the buttons; the prints are in
    ''' PopupMenu1 under cmdPrintList.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProvider1 = New ErrorProvider(Me.components)
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components) With {.Form = Me}
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl

        ' Choice of the allocation and review options
        Me.GroupBox1 = New GroupBox With {.Text = "Đối tượng xét", .Location = New Point(6, 2), .Size = New Size(760, 110), .BackColor = Color.Transparent}
        Me.lblHoc_ky = Nhan("Học kỳ:", 6, 20, 60)
        Me.cmbHoc_ky = HopChon(68, 20, 60)
        Me.lblNam_hoc = Nhan("Năm học:", 130, 20, 65)
        Me.cmbNam_hoc = HopChon(197, 20, 100)
        Me.lblQuy_hb = Nhan("Quỹ HB:", 300, 20, 60)
        Me.cmbID_quy = HopChon(362, 20, 170)
        Me.lblHe = Nhan("Hệ:", 535, 20, 40)
        Me.cmbID_he = HopChon(577, 20, 175)
        Me.Label3 = Nhan("Khoa:", 6, 48, 60)
        Me.cmbID_khoa = HopChon(68, 48, 229)
        Me.Label2 = Nhan("Phân bổ:", 300, 48, 60)
        Me.cmbID_phan_bo = HopChon(362, 48, 390)
        Me.radThang4 = New RadioButton With {.Text = "Thang điểm 4", .Location = New Point(10, 78), .Size = New Size(110, 22), .Checked = True}
        Me.RadioButton1 = New RadioButton With {.Text = "Thang điểm 10", .Location = New Point(122, 78), .Size = New Size(115, 22)}
        Me.Label1 = Nhan("TBCHT từ (4/10):", 238, 78, 110)
        Me.txtTBCHT4 = New TextBox With {.Location = New Point(350, 78), .Size = New Size(40, 22)}
        Me.txtTBCHT10 = New TextBox With {.Location = New Point(392, 78), .Size = New Size(40, 22)}
        Me.Label4 = Nhan("TBC khen thưởng / số TC:", 432, 78, 160)
        Me.txtTBC_KhenThuong = New TextBox With {.Location = New Point(594, 78), .Size = New Size(40, 22)}
        Me.txtSo_tin_chi_dat = New TextBox With {.Location = New Point(636, 78), .Size = New Size(40, 22)}
        Me.chkXet_Xuat_Tien = New CheckBox With {.Text = "Theo xuất", .Location = New Point(680, 78), .Size = New Size(78, 22)}
        Me.chkTH_All_HP = New CheckBox With {.Text = "Tất cả HP", .Location = New Point(680, 100), .Size = New Size(78, 10), .Visible = False}
        Me.GroupBox1.Controls.AddRange(New Control() {lblHoc_ky, cmbHoc_ky, lblNam_hoc, cmbNam_hoc, lblQuy_hb, cmbID_quy, lblHe, cmbID_he, Label3, cmbID_khoa,
                                                      Label2, cmbID_phan_bo, radThang4, RadioButton1, Label1, txtTBCHT4, txtTBCHT10, Label4, txtTBC_KhenThuong,
                                                      txtSo_tin_chi_dat, chkXet_Xuat_Tien, chkTH_All_HP})

        ' Money of the allocation
        Me.GroupBox2 = New GroupBox With {.Text = "Quỹ phân bổ", .Location = New Point(770, 2), .Size = New Size(300, 138), .BackColor = Color.Transparent}
        Me.lblTong_sotien = Nhan("Tổng số xuất:", 6, 18, 140)
        Me.txtTong_soxuat = So(150, 18)
        Me.lblSotien_chi = Nhan("Tổng tiền HB học tập:", 6, 41, 140)
        Me.txtSotien_chi = So(150, 41)
        Me.lblSotien_con = Nhan("Còn lại:", 6, 64, 140)
        Me.txtSoxuat_con = So(150, 64)
        Me.lblSo_svHB = Nhan("Số SV nhận HB:", 6, 87, 140)
        Me.txtSo_sv = So(150, 87)
        Me.lblTien_trocap = Nhan("Tiền trợ cấp:", 6, 110, 140)
        Me.txtTien_trocap = So(150, 110)
        Me.GroupBox2.Controls.AddRange(New Control() {lblTong_sotien, txtTong_soxuat, lblSotien_chi, txtSotien_chi, lblSotien_con, txtSoxuat_con,
                                                      lblSo_svHB, txtSo_sv, lblTien_trocap, txtTien_trocap})

        ' Which list the grid shows
        Dim pnlDanhSach As New Panel With {.Location = New Point(6, 114), .Size = New Size(760, 26), .BackColor = Color.Transparent}
        Me.optChua_xet = New RadioButton With {.Text = "Chưa đạt", .Location = New Point(4, 2), .Size = New Size(90, 22)}
        Me.opt_DuDK = New RadioButton With {.Text = "Đủ điều kiện", .Location = New Point(96, 2), .Size = New Size(110, 22)}
        Me.optDa_xet = New RadioButton With {.Text = "Được nhận HB", .Location = New Point(208, 2), .Size = New Size(120, 22)}
        Me.radDanhHieu = New RadioButton With {.Text = "Danh hiệu", .Location = New Point(330, 2), .Size = New Size(100, 22)}
        Me.optBo_sung = New RadioButton With {.Text = "Bổ sung", .Location = New Point(432, 2), .Size = New Size(90, 22)}
        Me.lblTong_so = Nhan("Tổng số SV:", 530, 2, 90)
        Me.lblNum_sv = Nhan("0", 622, 2, 60)
        pnlDanhSach.Controls.AddRange(New Control() {optChua_xet, opt_DuDK, optDa_xet, radDanhHieu, optBo_sung, lblTong_so, lblNum_sv})

        ' Result grid
        Me.grdView = New DataGridView With {.Location = New Point(6, 144), .Size = New Size(1064, 380), .AutoGenerateColumns = False, .AllowUserToAddRows = False,
                                            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        Me.Chon = New DataGridViewCheckBoxColumn With {.Name = "Chon", .HeaderText = "Chọn", .Width = 40}
        Me.Ma_sv = CotLuoi("Ma_sv", "Mã SV")
        Me.Ho_ten = CotLuoi("Ho_ten", "Họ tên")
        Me.Ngay_sinh = CotLuoi("Ngay_sinh", "Ngày sinh")
        Me.Ngay_sinh.DefaultCellStyle.Format = "dd/MM/yyyy"
        Me.Ten_lop = CotLuoi("Ten_lop", "Lớp")
        Me.Ma_dt = CotLuoi("Ma_dt", "Mã ĐT")
        Me.Xep_loai_HT = CotLuoi("Xep_loai_HT", "XL học tập")
        Me.Xep_loai_RL = CotLuoi("Xep_loai_RL", "XL rèn luyện")
        Me.Xep_loai_HB = CotLuoi("Xep_loai_HB", "XL học bổng")
        Me.TBCHT = CotLuoi("TBCHT", "TBCHT (4)")
        Me.TBCHT10 = CotLuoi("TBCHT10", "TBCHT (10)")
        Me.Diem_thuong = CotLuoi("Diem_thuong", "Điểm thưởng")
        Me.TBCHT_HB = CotLuoi("TBCHT_HB", "TBC HB (4)")
        Me.TBCHT10_HB = CotLuoi("TBCHT10_HB", "TBC HB (10)")
        Me.Tong_diem_rl = CotLuoi("Tong_diem_rl", "Điểm RL")
        Me.Dat_tien_do = New DataGridViewCheckBoxColumn With {.Name = "Dat_tien_do", .DataPropertyName = "Dat_tien_do", .HeaderText = "Đạt tiến độ", .ReadOnly = True}
        Me.Xu_ly_ky_luat = CotLuoi("Xu_ly_ky_luat", "Kỷ luật")
        Me.So_mon_no = CotLuoi("So_mon_no", "Số môn nợ")
        Me.So_mon_duoi_C = CotLuoi("So_mon_duoi_C", "Số môn dưới C")
        Me.Tong_so_tin_chi_dk = CotLuoi("Tong_so_tin_chi_dk", "Số TC đăng ký")
        Me.So_tc_tichluy = CotLuoi("So_tc_tichluy", "Số TC tích luỹ")
        Me.So_tien = CotLuoi("So_tien", "Số tiền/tháng")
        Me.HB_CS = CotLuoi("HB_CS", "HB chính sách")
        Me.Tong_tien = CotLuoi("Tong_tien", "Tổng tiền")
        Me.Khong_dat_mon_chung_chi = New DataGridViewCheckBoxColumn With {.Name = "Khong_dat_mon_chung_chi", .DataPropertyName = "Khong_dat_mon_chung_chi",
                                                                          .HeaderText = "Không đạt môn chứng chỉ", .ReadOnly = True}
        Me.grdView.Columns.AddRange(New DataGridViewColumn() {Chon, Ma_sv, Ho_ten, Ngay_sinh, Ten_lop, Ma_dt, Xep_loai_HT, Xep_loai_RL, Xep_loai_HB, TBCHT, TBCHT10,
                                                              Diem_thuong, TBCHT_HB, TBCHT10_HB, Tong_diem_rl, Dat_tien_do, Xu_ly_ky_luat, So_mon_no, So_mon_duoi_C,
                                                              Tong_so_tin_chi_dk, So_tc_tichluy, So_tien, HB_CS, Tong_tien, Khong_dat_mon_chung_chi})

        ' Prints
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components) With {.Manager = Me.BarManager1}
        Me.cmdPrint_ds2 = MucIn("Danh sách sinh viên đề nghị xét học bổng")
        Me.cmdPrint_DanhSach1 = MucIn("Danh sách sinh viên được hưởng học bổng (theo khoa)")
        Me.BarButtonItem2 = MucIn("Danh sách sinh viên được hưởng học bổng (theo hệ)")
        Me.BarButtonItem3 = MucIn("Danh sách sinh viên được hưởng học bổng (toàn trường)")
        Me.BarButtonItem4 = MucIn("Danh sách sinh viên được hưởng học bổng (các hệ của khoa)")
        Me.cmdPrint_ds1 = MucIn("Danh sách sinh viên đủ tiêu chuẩn xét học bổng")
        Me.cmdPrint_List_HB_Du = MucIn("Danh sách sinh viên đủ tiêu chuẩn (hết xuất)")
        Me.cmdPrint_DSHB = MucIn("Danh sách sinh viên nhận học bổng")
        Me.cmdPrint_ds_thidua = MucIn("Danh sách sinh viên xét thi đua khen thưởng")
        Me.cmdPrint_THSL = MucIn("Tổng hợp số liệu xét học bổng")
        Me.cmdPrint_ds3 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DonXinNghiHocDaiNgay = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DonMienGiamHP = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DonXinNghiHoc1Nam = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_PhieuThayDoiLienLac = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DonXiCapTheSV = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DonXinHocTiep = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_GiayGioiThieu = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_GiayXacNhan = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DonXacNhan = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DanhSach2 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DanhSach3 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DanhSach4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem

        ' Buttons
        Me.cmdLoaiHB = Nut("Loại quỹ", 6)
        Me.cmdQuyHB = Nut("Quỹ HB", 96)
        Me.cmdPhanBoHB = Nut("Phân bổ", 186)
        Me.cmdPhanLoaiHB = Nut("Mức HB", 276)
        Me.cmdProcess = Nut("Xét HB", 420)
        Me.cmdXetHB = Nut("Xét tất cả", 510)
        Me.cmdXoa = Nut("Xoá SV", 600)
        Me.cmdPrintList = New DevExpress.XtraEditors.DropDownButton With {.Text = "In", .Location = New Point(690, 530), .Size = New Size(85, 28),
                                                                         .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left, .DropDownControl = Me.PopupMenu1}
        Me.cmdExport = Nut("Xuất Excel", 780)
        Me.cmdClose = Nut("Thoát", 985)
        Me.cmdClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.MarqueeProgressBarControl1 = New DevExpress.XtraEditors.MarqueeProgressBarControl With {.Location = New Point(870, 534), .Size = New Size(100, 20), .Visible = False}

        Me.Text = "XÉT HỌC BỔNG"
        Me.KeyPreview = True
        Me.ClientSize = New Size(1076, 564)
        Me.Controls.AddRange(New Control() {GroupBox1, GroupBox2, pnlDanhSach, grdView, cmdLoaiHB, cmdQuyHB, cmdPhanBoHB, cmdPhanLoaiHB, cmdProcess, cmdXetHB,
                                            cmdXoa, cmdPrintList, cmdExport, cmdClose, MarqueeProgressBarControl1})
    End Sub

    Private Function Nhan(ByVal Text As String, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer) As Label
        Return New Label With {.Text = Text, .Location = New Point(X, Y), .Size = New Size(W, 22), .TextAlign = ContentAlignment.MiddleRight, .BackColor = Color.Transparent}
    End Function

    Private Function HopChon(ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer) As ComboBox
        Return New ComboBox With {.Location = New Point(X, Y), .Size = New Size(W, 24), .DropDownStyle = ComboBoxStyle.DropDownList}
    End Function

    Private Function So(ByVal X As Integer, ByVal Y As Integer) As TextBox
        Return New TextBox With {.Location = New Point(X, Y), .Size = New Size(140, 22), .ReadOnly = True, .TextAlign = HorizontalAlignment.Right}
    End Function

    Private Function CotLuoi(ByVal Ten As String, ByVal Tieu_de As String) As DataGridViewTextBoxColumn
        Return New DataGridViewTextBoxColumn With {.Name = Ten, .DataPropertyName = Ten, .HeaderText = Tieu_de, .ReadOnly = True}
    End Function

    Private Function MucIn(ByVal Caption As String) As DevExpress.XtraBars.BarButtonItem
        Dim item As New DevExpress.XtraBars.BarButtonItem With {.Caption = Caption, .Manager = Me.BarManager1}
        Me.PopupMenu1.LinksPersistInfo.Add(New DevExpress.XtraBars.LinkPersistInfo(item))
        Return item
    End Function

    Private Function Nut(ByVal Text As String, ByVal X As Integer) As DevExpress.XtraEditors.SimpleButton
        Return New DevExpress.XtraEditors.SimpleButton With {.Text = Text, .Location = New Point(X, 530), .Size = New Size(85, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
    End Function
End Class
