Imports CalviNo
Imports ESSConnect
Imports DevExpress.XtraReports.UI

Namespace Reports
    ''' <summary>The reports' own rules, on rows the tests make, read from the preview's text.</summary>
    <Collection("GiaoDien")>
    Public Class BaoCaoTests
        ''' <summary>
        ''' This runs before every Fact, since xUnit constructs the class per test. It calls
        ''' Start.KhoiTao, sets mdlMsg.TuDongTraLoi to MsgBoxResult.Ok and turns
        ''' XtraReport.ShowWindows off before any report or form is built.
        ''' </summary>
        Public Sub New()
            Start.KhoiTao()
            mdlMsg.TuDongTraLoi = MsgBoxResult.Ok
            XtraReport.ShowWindows = False
        End Sub

        ''' <summary>A table from "Cot[:Type],…" and its rows.</summary>
        Private Shared Function Bang(ByVal cot As String, ByVal ParamArray dong()() As Object) As DataTable
            Dim dt As New DataTable
            ' Each comma-separated item becomes a column. An optional ':Type' suffix is resolved
            ' as System.<Type>, so 'TBCMH:Double' gives a Double column and plain 'Ten' a String
            ' column.
            For Each c As String In cot.Split(","c)
                Dim p() As String = c.Split(":"c)
                ' Suffixes are System type names; the tests use Double, Int32, Boolean and
                ' DateTime.
                dt.Columns.Add(p(0), If(p.Length > 1, Type.GetType("System." & p(1)), GetType(String)))
            Next
            ' Each ParamArray element is one row in column order. A shorter array leaves the
            ' remaining cells empty, and with no rows the table is schema only.
            For Each d() As Object In dong
                dt.Rows.Add(d)
            Next
            Return dt
        End Function

        Private Shared Function Dong(ByVal van_ban As String, ByVal bat_dau As String) As String
            ' The text is split on CRLF and the first line starting with the prefix is returned.
            ' First throws when no line matches, which fails the calling test.
            Return van_ban.Split({vbCrLf}, StringSplitOptions.None).First(Function(l) l.StartsWith(bat_dau))
        End Function

        <Fact>
        Public Sub BangDiemTongHop_DemTheoKhoangDiem_VaVangMat()
            Dim dt As DataTable = Bang("Ma_sv,Ho_dem,Ten,Ten_lop,Diem_chu,Diem_thi:Double,TBCMH:Double,TBCMH_Chu,Ghi_chu,CC:Double",
                                       {"SV1", "Lê", "An", "L1", "F", 0.0, 0.0, "Không", "V", 0.0},
                                       {"SV2", "Trần", "Bình", "L1", "F", 1.0, 0.5, "Không năm", "", 5.0},
                                       {"SV3", "Ngô", "Chi", "L1", "C", 5.0, 5.0, "Năm", "P", 6.0},
                                       {"SV4", "Hồ", "Dũng", "L1", "A", 9.0, 9.5, "Chín năm", "K", 9.0})
            ' One component column, CC, flagged Chuyen_can. The exam list has the same schema but
            ' no rows, so CC is the only extra mark column.
            Dim dvTP As DataView = Bang("Nhom:Int32,Chuyen_can:Boolean,Ky_hieu,Ten_nhom,Ty_le_nhom:Int32", {1, True, "CC", "Chuyên cần", 10}).DefaultView
            Dim dvThi As DataView = Bang("Nhom:Int32,Chuyen_can:Boolean,Ky_hieu,Ten_nhom,Ty_le_nhom:Int32").DefaultView
            Dim rpt As New TorvoLor.rpt_EDU_MARK_BangDiemTongHopMonHoc("BỘ", "TRƯỜNG", "PHÒNG ĐÀO TẠO", "", "", "", "", "", "", "", "", "Nơi ký", "BẢNG ĐIỂM TỔNG HỢP",
                                                                      dvColTP:=dvTP, dvColThi:=dvThi)
            rpt.DataSource = dt
            ' binding comes after DataSource is set and before CreateDocument. Every report test
            ' here that calls it keeps that order.
            rpt.binding()
            rpt.CreateDocument()
            Dim van_ban As String = rpt.DocumentText
            ' The printed order differs from the table's: CC 5.0, Diem_thi 1.0, TBCMH 0.5,
            ' TBCMH_Chu, then Diem_chu F.
            Assert.Contains("2 | SV2 | Trần | Bình | L1 | 5.0 | 1.0 | 0.5 | Không năm | F", van_ban)
            ' 0 alone is band 0; 0.5 is in (0,1]; 5 in (4,5]; 9.5 in (9,10].
            Assert.Equal("Số | 1 | 1 | 0 | 0 | 0 | 1 | 0 | 0 | 0 | 0 | 1", Dong(van_ban, "Số |"))
            ' Each percentage is a band count over the four rows: 1/4 gives 25 and 0/4 gives 0.
            Assert.Equal("% | 25 | 25 | 0 | 0 | 0 | 25 | 0 | 0 | 0 | 0 | 25", Dong(van_ban, "% |"))
            ' The Ghi_chu values are V, empty, P and K. From these the summary expects two
            ' absences split one and one, and one in the last count.
            Assert.Contains("Vắng mặt:  2  Có lý do:  1  Không lý do:  1  Không được thi:  1", van_ban)
        End Sub

        <Fact>
        Public Sub BangDiemTongHop_MoiNhomMotCot_KhiNhomLapLaiTruocNhomSau()
            ' There is one student with two component marks (Nhom1 6.0, Nhom2 8.0) and two exam
            ' marks (Nhom_thi1 5.0, Nhom_thi2 9.0).
            Dim dt As DataTable = Bang("Ma_sv,Ho_dem,Ten,Ten_lop,Diem_chu,Diem_thi:Double,TBCMH:Double,TBCMH_Chu,Ghi_chu,Nhom1:Double,Nhom2:Double,Nhom_thi1:Double,Nhom_thi2:Double",
                                       {"SV1", "Lê", "An", "L1", "B", 7.0, 7.0, "Bảy", "", 6.0, 8.0, 5.0, 9.0})
            ' Two rows of group 1 come before the only row of group 2, in both lists.
            Dim dvTP As DataView = Bang("Nhom:Int32,Chuyen_can:Boolean,Ky_hieu,Ten_nhom,Ty_le_nhom:Int32",
                                        {1, False, "KT1", "Kiểm tra", 20}, {1, False, "KT2", "Kiểm tra", 20}, {2, False, "BT", "Bài tập", 10}).DefaultView
            Dim dvThi As DataView = Bang("Nhom:Int32,Chuyen_can:Boolean,Ky_hieu,Ten_nhom,Ty_le_nhom:Int32",
                                         {1, False, "T1", "Thi viết", 40}, {1, False, "T2", "Thi viết", 40}, {2, False, "VD", "Vấn đáp", 30}).DefaultView
            Dim rpt As New TorvoLor.rpt_EDU_MARK_BangDiemTongHopMonHoc("BỘ", "TRƯỜNG", "PHÒNG ĐÀO TẠO", "", "", "", "", "", "", "", "", "Nơi ký", "BẢNG ĐIỂM TỔNG HỢP",
                                                                      dvColTP:=dvTP, dvColThi:=dvThi)
            rpt.DataSource = dt
            rpt.binding()
            rpt.CreateDocument()
            ' Each group gets its own column: Nhom1, Nhom2, then Diem_thi followed by Nhom_thi1, Nhom_thi2.
            Assert.Contains("1 | SV1 | Lê | An | L1 | 6.0 8.0 | 7.0 5.0 9.0 | 7.0 |", rpt.DocumentText)
        End Sub

        <Fact>
        Public Sub TORSATRA_TongSoVaVangMat_TrenDanhSachSinhVien()
            Dim dt As DataTable = Bang("Ma_sv,Ho_dem,Ten,Ten_lop,Diem_chu,Diem_thi:Double,TBCMH:Double,TBCMH_Chu,Ghi_chu,CC:Double",
                                       {"T1", "Lê", "An", "L1", "F", 0.0, 0.0, "Không", "V", 0.0},
                                       {"T2", "Trần", "Bình", "L1", "B", 7.0, 7.0, "Bảy", "", 5.0})
            ' This report takes a single list of mark columns, passed as dvCol.
            Dim dvCol As DataView = Bang("Nhom:Int32,Chuyen_can:Boolean,Ky_hieu,Ten_nhom,Ty_le_nhom:Int32", {1, True, "CC", "Chuyên cần", 10}).DefaultView
            Dim rpt As New TorvoLor.rpt_TORSATRA_MARK_BangDiemTongHopMonHoc("BỘ", "TRƯỜNG", "PHÒNG", "", "", "", "", "", "", "", "", "Nơi", "BẢNG ĐIỂM", dvCol:=dvCol)
            ' DataSource is a DataView here, whereas the EDU report above was given the DataTable
            ' itself.
            rpt.DataSource = dt.DefaultView
            rpt.binding()
            rpt.CreateDocument()
            ' Two student rows give a total of 2. The one row with Ghi_chu V gives one absence,
            ' counted without reason.
            Assert.Contains("thi học phần:  2" & vbCrLf & "Vắng mặt:  1  Có lý do:  0  Không lý do:  1", rpt.DocumentText)
            ' A second document (print after preview) numbers its rows from 1 again.
            rpt.CreateDocument()
            ' The leading CRLF anchors the match at a line start, so text such as '21 | T1' cannot
            ' satisfy it.
            Assert.Contains(vbCrLf & "1 | T1 | Lê", rpt.DocumentText)
        End Sub

        <Fact>
        Public Sub BangDiemTotNghiep_NC_MonHocDanhSo()
            ' Ngay_sinh is a String column holding an ISO date, and the numeric summary fields are
            ' strings too.
            Dim chinh As DataTable = Bang("Ma_sv,Ho_ten,Ngay_sinh,Gioi_tinh,Khoa_hoc,Ten_lop,Ten_he,Ten_nganh,Chuyen_nganh,TBCHT_TK,Tong_so_TC_TK,TBCHT_DA,TBCHT10,Xep_loai,Ten_de_tai,Ghi_chu_tot_nghiep",
                                          {"N9", "Phạm Chín", "2001-03-05", "Nam", "K1", "L1", "ĐH", "CNTT", "PM", "3.1", "120", "8", "7.5", "Khá", "Đề tài X", ""})
            ' The rows fill only the first one or two Ky columns; the rest are left empty.
            Dim mon As DataTable = Bang("Ten_mon,So_hoc_trinh,Diem_so,TBCMH,Diem_chu,Ky1_1,Ky2_1,Ky1_2,Ky2_2,Ky1_3,Ky2_3,Ky1_4,Ky2_4,Ky1_5,Ky2_5",
                                        {"Toán A1", "3", "3", "8", "B+", "8.0"}, {"Vật lý", "2", "2", "6", "C", "", "6.0"})
            Dim rpt As New TorvoLor.rpt_TORSATRA_BangDiemTotNghiep_Full_NC("BỘ", "TRƯỜNG", "", "", "", "", "", "", "", "", "", "Quy Nhơn", "BẢNG ĐIỂM", dtMain:=chinh)
            ' SetupDatasource takes the subject rows, while the student header comes from dtMain.
            rpt.SetupDatasource(mon.DefaultView)
            rpt.CreateDocument()
            ' The ISO string 2001-03-05 must print day first as 05/03/2001.
            Assert.Contains("Ngày sinh:  05/03/2001", rpt.DocumentText)
            Assert.Contains("1 | Toán A1 | 3.0 | 8.0 |", rpt.DocumentText)
            ' So_hoc_trinh '2' prints as 2.0. The cells that follow match Ky1_1 and Ky2_1: Vật lý
            ' has an empty Ky1_1, then 6.0.
            Assert.Contains(vbCrLf & "2 | Vật lý | 2.0 |  | 6.0 |", rpt.DocumentText)
            Assert.Contains("THƯ KÝ KHOA", rpt.DocumentText)
        End Sub

        <Fact>
        Public Sub BangDiemTotNghiep_NC_DiemTongHop_CoSoThapPhan()
            ' The summary fields are Double here, and Ngay_sinh is empty.
            Dim chinh As DataTable = Bang("Ma_sv,Ho_ten,Ngay_sinh,Gioi_tinh,Khoa_hoc,Ten_lop,Ten_he,Ten_nganh,Chuyen_nganh,TBCHT_TK:Double,Tong_so_TC_TK:Double,TBCHT_DA:Double,TBCHT10:Double,Xep_loai,Ten_de_tai,Ghi_chu_tot_nghiep",
                                          {"N8", "Phạm Tám", "", "Nam", "K1", "L1", "ĐH", "CNTT", "PM", 3.1, 120.0, 8.0, 7.5, "Khá", "Đề tài Y", ""})
            Dim rpt As New TorvoLor.rpt_TORSATRA_BangDiemTotNghiep_Full_NC("BỘ", "TRƯỜNG", "", "", "", "", "", "", "", "", "", "Quy Nhơn", "BẢNG ĐIỂM", dtMain:=chinh)
            ' The subject view is schema only, so just the summary fields are under check.
            rpt.SetupDatasource(Bang("Ten_mon,So_hoc_trinh,Diem_so,TBCMH,Diem_chu").DefaultView)
            rpt.CreateDocument()
            ' Tong_so_TC_TK 120 prints with one decimal as 120.0, and TBCHT_TK 3.1 with two as
            ' 3.10.
            Assert.Contains("Tổng số tín chỉ | 120.0 | TBC toàn khóa | 3.10", rpt.DocumentText)
            ' TBCHT_DA 8 and TBCHT10 7.5 also print with two decimals, as 8.00 and 7.50.
            Assert.Contains("Điểm đồ án/khóa luận:  8.00  TBC hệ 10:  7.50", rpt.DocumentText)
        End Sub

        <Fact>
        Public Sub SoThuTu_BatDauTuMot_KhiTaoLaiBaoCao()
            Dim dt As DataTable = Bang("Ma_sv,Ho_dem,Ten,Ten_lop,Diem_chu,Diem_thi:Double,TBCMH:Double,TBCMH_Chu,Ghi_chu", {"K1", "Lê", "An", "L1", "B", 7.0, 7.0, "Bảy", ""}, {"K2", "Trần", "Bình", "L1", "C", 5.0, 5.0, "Năm", ""})
            Dim rpt As New TorvoLor.rpt_EDU_MARK_BangDiemTongHopMonHoc_KhongThanhPhan("BỘ", "TRƯỜNG", "", "", "", "", "", "", "", "", "", "Nơi", "BẢNG ĐIỂM")
            rpt.DataSource = dt
            rpt.binding()
            ' A second document (print after preview) numbers its rows from 1 again.
            rpt.CreateDocument()
            ' The second CreateDocument is the case under check. Without a restart the two rows
            ' would be numbered 3 and 4, so K1 must still print as 1.
            rpt.CreateDocument()
            Assert.Contains(vbCrLf & "1 | K1 | Lê", rpt.DocumentText)
            ' The same restart is checked on a second report class, whose last argument is False.
            Dim kq As New TorvoLor.rpt_VELREREX_MARK_KetQuanDanhGiaHocPhan("BỘ GIÁO DỤC", "TRƯỜNG", "PHÒNG", "", "", "", "", "", "", "", "", "Nơi", "KẾT QUẢ", "", False)
            kq.DataSource = dt
            kq.binding()
            kq.CreateDocument()
            kq.CreateDocument()
            Assert.Contains(vbCrLf & "1 | K1 | Lê", kq.DocumentText)
            ' The first constructor string must be the very first text of the document.
            Assert.StartsWith("BỘ GIÁO DỤC", kq.DocumentText)
        End Sub

        <Fact>
        Public Sub Wellerio_HangTieuDeThuHai_ChiKhiCoTieuDe8Den10()
            ' ReportModel is shared static state. Init clears it, and HeaderTable then gets an STT
            ' cell with no column and a Họ tên cell bound to Ho_ten.
            TorvoLor.ReportModel.Init()
            TorvoLor.ReportModel.HeaderTable.Add("STT", New TorvoLor.CellReport("STT", 30, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All))
            TorvoLor.ReportModel.HeaderTable.Add("Ho_ten", New TorvoLor.CellReport("Họ tên", 150, "Ho_ten", "", DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All))
            Dim dv As DataView = Bang("Ho_ten", {"Nguyễn A"}, {"Trần B"}).DefaultView
            Dim rpt As New TorvoLor.Garvilin_Report_WELLERIO(dv, , , , , "DANH SÁCH", "Khoa X", "Lớp Y", "Nơi 4", "Ngày 5", "Chức 6", "Người 7", "", "", "")
            rpt.CreateDocument()
            Dim van_ban As String = rpt.DocumentText
            ' The strings after the title lay out in two lines: those labelled X, 4 and 6 go on
            ' one line, and Y, 5 and 7 on the next. With the last three empty, no third line is
            ' added.
            Assert.Contains("Khoa X  Nơi 4  Chức 6" & vbCrLf & "Lớp Y  Ngày 5  Người 7" & vbCrLf & "STT | Họ tên" & vbCrLf & "1 | Nguyễn A" & vbCrLf & "2 | Trần B", van_ban)
            ' Without the last three strings, PageHeader prints on all pages.
            Assert.Equal(DevExpress.XtraReports.UI.PrintOnPages.AllPages, rpt.PageHeader.PrintOn)

            dv = Bang("Ho_ten").DefaultView
            For i As Integer = 1 To 42
                dv.Table.Rows.Add("SV" & i)
            Next
            ' Only Khoa X, Lớp Y and the strings labelled 8 and 10 are set. The rows are not
            ' asserted here, only the header.
            rpt = New TorvoLor.Garvilin_Report_WELLERIO(dv, , , , , "DANH SÁCH", "Khoa X", "Lớp Y", "", "", "", "", "Nơi 8", "", "Chức 10")
            rpt.CreateDocument()
            Assert.Contains("Lớp Y" & vbCrLf & "Nơi 8  Chức 10", rpt.DocumentText)
            ' Once any of the last three strings is set, an extra line 'Nơi 8  Chức 10' follows
            ' Lớp Y and PageHeader switches to NotWithReportFooter.
            Assert.Equal(DevExpress.XtraReports.UI.PrintOnPages.NotWithReportFooter, rpt.PageHeader.PrintOn)
        End Sub

        <Fact>
        Public Sub F1_DynamicReport_TieuDe_VaLuuTieuDe()
            Dim grc As New DevExpress.XtraGrid.GridControl
            Dim grv As New DevExpress.XtraGrid.Views.Grid.GridView
            grc.MainView = grv
            grc.ViewCollection.Add(grv)
            ' The grid has three columns, one of them hidden, so the report's column choice
            ' follows Visible rather than the data source's columns.
            grv.Columns.AddRange({New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = "Ma_sv", .Caption = "Mã SV", .Visible = True},
                                  New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = "Ho_ten", .Caption = "Họ và tên", .Visible = True},
                                  New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = "An", .Caption = "Ẩn", .Visible = False}})
            grc.DataSource = Bang("Ma_sv,Ho_ten,An", {"D01", "Đỗ Văn Một", "x"}, {"D02", "Đỗ Văn Hai", "y"}).DefaultView
            ' This saves the user's current SYS_BaoCaoTieuDe row, if any, so that Finally can put
            ' it back.
            Dim cu As DataTable = Connect.Query("SELECT * FROM SYS_BaoCaoTieuDe WHERE ID_dv = ? AND UserID = ?", gobjUser.ID_dv, gobjUser.UserID)
            Try
                Dim rpt As New rpt_DynamicReport(grc, "DANH SÁCH CẢNH BÁO")
                ' The parameter is changed before CreateDocument. The asserts below expect the new
                ' value both in the table and in ReportModel.Tieu_de_ten_bo.
                rpt.pTieu_de_ten_bo.Value = "BỘ THỬ F1"
                rpt.CreateDocument()
                Dim van_ban As String = rpt.DocumentText
                Assert.Contains("DANH SÁCH CẢNH BÁO", van_ban)
                ' Only visible columns print, after a leading STT column and in grid order; the
                ' hidden column's caption Ẩn must be absent.
                Assert.Contains("STT | Mã SV | Họ và tên" & vbCrLf & "1 | D01 | Đỗ Văn Một" & vbCrLf & "2 | D02 | Đỗ Văn Hai", van_ban)
                Assert.DoesNotContain("Ẩn", van_ban)
                ' The place-of-signing line is gTieu_de_noi_ki followed directly by
                ' GetReportDate().
                Assert.Contains(gTieu_de_noi_ki & GetReportDate(), van_ban)
                ' Submitting the parameters saves the edited titles for the user.
                Assert.Equal("BỘ THỬ F1", Connect.Scalar("SELECT Tieu_de_ten_bo FROM SYS_BaoCaoTieuDe WHERE ID_dv = ? AND UserID = ?", gobjUser.ID_dv, gobjUser.UserID))
                Assert.Equal("BỘ THỬ F1", TorvoLor.ReportModel.Tieu_de_ten_bo)
            Finally
                ' The row written by the test is deleted first. The saved row, if there was one,
                ' is then written back with every title column; with none saved, the user is left
                ' with no row.
                Connect.ExecuteSql("DELETE FROM SYS_BaoCaoTieuDe WHERE ID_dv = ? AND UserID = ?", gobjUser.ID_dv, gobjUser.UserID)
                If cu.Rows.Count > 0 Then
                    Dim r As DataRow = cu.Rows(0)
                    Call New ESS.Bussines.DanhMuc_Bussines().UpdateTieuDe_BaoCao(gobjUser.ID_dv, gobjUser.UserID, r("Tieu_de_ten_bo").ToString, r("Tieu_de_ten_truong").ToString,
                        r("Tieu_de_chuc_danh1").ToString, r("Tieu_de_chuc_danh2").ToString, r("Tieu_de_chuc_danh3").ToString, r("Tieu_de_chuc_danh4").ToString,
                        r("Tieu_de_nguoi_ky1").ToString, r("Tieu_de_nguoi_ky2").ToString, r("Tieu_de_nguoi_ky3").ToString, r("Tieu_de_nguoi_ky4").ToString, r("Tieu_de_noi_ky").ToString)
                End If
                ' ReportModel is reloaded from the database, so later tests see the restored
                ' titles instead of BỘ THỬ F1.
                TorvoLor.ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
            End Try
        End Sub

        <Fact>
        Public Sub ThongKeXetLenLop_CongTheoKhoa()
            ' There are 4 text columns, plus a value and an XL column for each of SL, PT, KPT, HPT
            ' over k = 1 to 5 (40). Adding 12 HT/CB/TH columns makes 56.
            Dim cot As String = "Ten_he,Khoa_hoc,Ten_lop,So_sv_lop:Int32"
            For Each c As String In {"SL", "PT", "KPT", "HPT"}
                For k As Integer = 1 To 5
                    cot &= "," & c & k & ":Double,XL" & c & k & ":Double"
                Next
            Next
            For Each p As String In {"HT", "CB", "TH"}
                For Each c As String In {"SL", "PT", "KPT", "HPT"}
                    cot &= "," & p & c & ":Double"
                Next
            Next
            Dim dt As DataTable = Bang(cot)
            ' Each tuple is Ten_he, Khoa_hoc, Ten_lop, class size, and the level-1 count.
            For Each lop In {New Object() {"ĐH", "K45", "K45A", 20, 2}, New Object() {"ĐH", "K45", "K45B", 10, 1}, New Object() {"ĐH", "K46", "K46A", 8, 0}}
                Dim r As DataRow = dt.NewRow
                r("Ten_he") = lop(0) : r("Khoa_hoc") = lop(1) : r("Ten_lop") = lop(2) : r("So_sv_lop") = lop(3)
                For Each c As DataColumn In dt.Columns
                    ' Every Double column starts at 0, so no cell stays DBNull; only level 1 and
                    ' TH get other values.
                    If c.DataType Is GetType(Double) Then r(c) = 0
                Next
                ' PT1 is the count over the class size. 2/20 = 0.1 and 1/10 = 0.1 both print as
                ' 10.00%, and 0/8 gives 0.
                r("SL1") = lop(4) : r("XLSL1") = lop(4) : r("PT1") = lop(4) / lop(3) : r("XLPT1") = lop(4) / lop(3)
                ' THPT is 1 over the class size, so K45A gives 1/20 = 5.00%, the end of its line.
                r("THSL") = 1 : r("THPT") = 1 / lop(3)
                dt.Rows.Add(r)
            Next
            Dim frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptMark_ThongKeXetLenLop_TheoKhoaHoc_Lop", dt.DefaultView, "THỐNG KÊ XẾP LOẠI", "HỌC KỲ 1", "", "", "", "", "", False)
            frm.ShowDialog(False, Nothing)
            ' After the dialog, frm.Reports holds exactly one report of the expected class; its
            ' text is read through XtraReport.LastDocumentText.
            Assert.IsType(Of TorvoLor.rptMark_ThongKeXetLenLop_TheoKhoaHoc_Lop)(frm.Reports.Single)
            Dim van_ban As String = XtraReport.LastDocumentText
            Assert.Contains("THỐNG KÊ XẾP LOẠI" & vbCrLf & "HỌC KỲ 1", van_ban)
            Assert.StartsWith("K45A | 20 | 2 | 10.00% |", Dong(van_ban, "K45A"))
            Assert.EndsWith("| 1 | 5.00%", Dong(van_ban, "K45A"))
            Assert.StartsWith("K45B | 10 | 1 | 10.00% |", Dong(van_ban, "K45B"))
            ' One group per cohort, each with its own totals.
            Assert.Contains("Khóa: | K46" & vbCrLf & "K46A | 8 |", van_ban)
            ' The K45 cohort total is 20 + 10 = 30, K46 alone gives 8, and the grand total adds
            ' all three classes, 38.
            Assert.StartsWith("Tổng khóa | 30 |", Dong(van_ban, "Tổng khóa"))
            Assert.Contains(vbCrLf & "Tổng khóa | 8 |", van_ban)
            Assert.StartsWith("TỔNG SỐ SINH VIÊN | 38 |", Dong(van_ban, "TỔNG SỐ SINH VIÊN"))
        End Sub

        ''' <summary>The review screen on one class holding one reviewed student per warning level 0 to 4.</summary>
        Private Function ManHinhXetLenLop(ByVal d As C.DuLieuC) As frmEDU_XetLenLop_New
            Dim x As New ESS.Bussines.DanhSachXetLenLop_Bussines
            For lan As Integer = 0 To 4
                ' Five students, W0 to W4, are inserted with the loop counter in several
                ' arguments. W1 therefore carries 20 - 1 = 19 and 'Lần 1', both of which the
                ' printed list shows.
                x.Insert_XetLenLop_KhiTongHop(d.SinhVien("W" & lan), 2, "2019-2020", lan, "Lần " & lan, 20 - lan, 2.0, 12, 1.5, 1, "", "", 0, "", 1.5, 0, 0, 1, 4, lan, 12, 0, "")
            Next
            Dim f As New frmEDU_XetLenLop_New
            f.Show()
            ' A breadth-first walk visits every node of the class tree. A leaf whose '#'-split Tag
            ' has a fourth field equal to d.ID_lop is checked and selected.
            Dim q As New Queue(Of TreeNode)(f.trvLop.trvLop.Nodes.Cast(Of TreeNode))
            While q.Count > 0
                Dim n As TreeNode = q.Dequeue
                Dim tag() As String = Split(CStr(n.Tag), "#")
                ' tag.Length > 3 keeps tag(3) from being read on tags with fewer fields.
                If n.Nodes.Count = 0 AndAlso tag.Length > 3 AndAlso tag(3) = d.ID_lop.ToString Then
                    n.Checked = True
                    f.trvLop.trvLop.SelectedNode = n
                End If
                For Each c As TreeNode In n.Nodes : q.Enqueue(c) : Next
            End While
            ' Term 2 and year 2019-2020 match the inserted rows. cmdZ is clicked only after the
            ' class and term are set.
            f.cmbHoc_ky.Text = "2" : f.cmbNam_hoc.Text = "2019-2020"
            f.cmdZ.PerformClick()
            Return f
        End Function

        <Fact>
        Public Sub DanhSachCanhBao_TheoMucCanhBao()
            Dim d As New C.DuLieuC
            Dim f As frmEDU_XetLenLop_New = ManHinhXetLenLop(d)
            ' The first row of grvDanhSach_CB1 is focused before printing.
            f.grvDanhSach_CB1.FocusedRowHandle = 0
            f.btnPrint_CanhBao1.PerformClick()
            Dim van_ban As String = XtraReport.LastDocumentText
            ' Only W1 appears in this list, numbered 1, with 19 and 'Lần 1'.
            Assert.Contains("1 | " & d.Ma & "W1 | Trần W1 | 06/05/2001 | Lớp " & d.Ma & " | 19 | 2.00 | 1 | Lần 1", van_ban)
            Assert.DoesNotContain(d.Ma & "W2", van_ban)
            Assert.Contains("Tổng số: 1 sinh viên", van_ban)
            ' The second print lists two students, W4 numbered second.
            f.cmdPrint_CanhBao3.PerformClick()
            Assert.Contains("BUỘC THÔI HỌC", XtraReport.LastDocumentText)
            Assert.Contains("2 | " & d.Ma & "W4", XtraReport.LastDocumentText)
            Assert.Contains("Tổng số: 2 sinh viên", XtraReport.LastDocumentText)
            ' This closes the form that ManHinhXetLenLop showed.
            f.Close()
        End Sub

        <Fact>
        Public Sub TongHopCanhBao_TheoLop_CongTong()
            Dim d As New C.DuLieuC
            Dim f As frmEDU_XetLenLop_New = ManHinhXetLenLop(d)
            f.cmdPrint2.PerformClick()
            Dim van_ban As String = XtraReport.LastDocumentText
            Assert.Contains("THỐNG KÊ DANH SÁCH XÉT CẢNH BÁO ĐẾN HỌC KỲ 2 NĂM HỌC 2019-2020", van_ban)
            ' All five students are in one class, split 1, 1, 1 and 2, so Tổng cộng repeats the
            ' class row exactly.
            Assert.Contains("Lớp " & d.Ma & " | 5 | 1 | 1 | 1 | 2" & vbCrLf & "Tổng cộng | 5 | 1 | 1 | 1 | 2", van_ban)
            f.Close()
        End Sub

        <Fact>
        Public Sub ThongKeDangKyTinChi_CongTheoLop()
            ' L2's row is listed before L1's in the view.
            Dim dv As DataView = Bang("Ten_he,Ten_khoa,Khoa_hoc,Ten_lop,Ma_sv,Ho_ten,Ngay_sinh:DateTime,So_hoc_phan:Int32,so_tin_chi:Int32,so_tin_chi_hoc_di:Int32,so_tin_chi_hoc_lai:Int32,so_tin_chi_chua_duyet:Int32",
                                      {"ĐH", "CNTT", "K1", "L2", "P3", "Bình", #1/2/2003#, 2, 6, 6, 0, 0},
                                      {"ĐH", "CNTT", "K1", "L1", "P1", "An", #1/1/2003#, 3, 9, 6, 3, 0},
                                      {"ĐH", "CNTT", "K1", "L1", "P2", "Chi", #1/3/2003#, 1, 3, 3, 0, 1}).DefaultView
            Dim rpt As New TorvoLor.rptPLAN_ThongKeSinhVienDangKyTinChi("BỘ", "TRƯỜNG", "", "", "", "", "", "", "", "", "Nơi", "THỐNG KÊ ĐĂNG KÝ")
            rpt.DataSource = dv
            rpt.binding()
            rpt.CreateDocument()
            ' L1 still prints before L2. Its Cộng lớp sums the two students: 9 + 3 = 12, 6 + 3 =
            ' 9, 3 + 0 = 3 and 0 + 1 = 1. Dates print day first, so 1/3/2003 shows as 03/01/2003.
            Assert.Contains("Lớp: | L1" & vbCrLf & "1 | P1 | An | 01/01/2003 | 3 | 9 | 6 | 3 | 0" & vbCrLf & "2 | P2 | Chi | 03/01/2003 | 1 | 3 | 3 | 0 | 1" & vbCrLf & "Cộng lớp | 12 | 9 | 3 | 1" & vbCrLf & "Lớp: | L2", rpt.DocumentText)
            ' Adding L2 to L1 gives 12 + 6 = 18 and 9 + 6 = 15, while 3 and 1 stay unchanged.
            Assert.Contains("Cộng khóa | 18 | 15 | 3 | 1", rpt.DocumentText)
        End Sub
    End Class
End Namespace
