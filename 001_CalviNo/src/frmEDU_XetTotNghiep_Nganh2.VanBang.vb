' Drives a graduation form whose grid is bound to a DataView of candidates, where the boolean
' "Chon" column marks the rows each action works on. Handlers print a transcript per checked
' student, print certificate lists and their copies, set round 1 or 2, generate sequential
' certificate and register numbers, save the Lock flag and print a summary. Most handlers read the
' grid's DataView, loop over checked rows, save each row through a business object, then rebind
' the grid or reload it with trvLop1_Select. The field clsDSXetTN is shared: the numbering and
' lock handlers call through it, and the summary handler replaces it with a new instance.
Imports DevExpress.XtraReports.UI
Imports ESS.Bussines

Partial Public Class frmEDU_XetTotNghiep_Nganh2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared business object. The numbering handlers and the lock handler save rows through it,
    ''' and cmdTongHop_XetTN_ItemClick assigns a fresh instance to it.
    ''' </summary>
    Dim clsDSXetTN As DanhSachTotNghiep_Bussines

    Friend WithEvents txtTu_so_so_hieu As System.Windows.Forms.TextBox
    Friend WithEvents grcTotNghiep As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvTotNghiep As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Chon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtTienTo_SoHieu As System.Windows.Forms.TextBox
    Friend WithEvents txtTien_to_SoVaoSo As System.Windows.Forms.TextBox
    Friend WithEvents txtTu_So_SoVaoSo As System.Windows.Forms.TextBox
    Friend WithEvents txtDo_dai_So_van_bang As System.Windows.Forms.TextBox
    Friend WithEvents txtDo_dai_So_hieu As System.Windows.Forms.TextBox
    Friend WithEvents Lock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents trvLop1 As CalviNo.TreeViewChuyenNganh_Nganh2

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            ' The tree must have a positive ID_chuyen_nganh selected. Zero or a negative value
            ' shows the message and returns before anything is printed.
            If trvLop1.ID_chuyen_nganh <= 0 Then
                Thongbao("Bạn phải chọn đến chuyên ngành đào tạo !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Dim mBaoCao As New BaoCao()
            ' DataSource is used directly as a DataView. Any other kind of source raises an error
            ' that the Catch block reports.
            Dim dtvSV As DataView = grcTotNghiep.DataSource
            ' Any error stops the remaining students and is reported; those already printed stay
            ' printed.
            For i As Integer = 0 To dtvSV.Count - 1
                Dim clsKQ_XTN As Diem_Bussines
                ' A new Diem_Bussines is built for every row, and it receives mID_dt before the
                ' next line refreshes it from the tree. So the first row uses whatever mID_dt held
                ' before the click.
                clsKQ_XTN = New Diem_Bussines(trvLop1.ID_he, gobjUser.ID_dv, gobjUser.ID_Bomon, 0, "", dsID_lop_TN, mID_dt, mdtDanhSachSinhVien_TN)
                mID_dt = trvLop1.ID_dt
                ' Chon is converted to Boolean. A DBNull in that cell throws, which ends the loop
                ' through the Catch block.
                If dtvSV(i)("Chon") Then
                    Dim dtDiem As DataTable = clsKQ_XTN.BangDiemSinhVienToanKhoa_TotNghiep(dtvSV(i)("ID_SV"), 0, "", False)
                    ' Columns.Add with only a name creates String columns, so the numeric values
                    ' written below are stored as text.
                    dtDiem.Columns.Add("Tieu_de_ten_bo")
                    dtDiem.Columns.Add("Tieu_de_Ten_truong")
                    dtDiem.Columns.Add("Tieu_de_chuc_danh3")
                    dtDiem.Columns.Add("Tieu_de_chuc_danh4")
                    dtDiem.Columns.Add("Tieu_de_nguoi_ky3")
                    dtDiem.Columns.Add("Tieu_de_nguoi_ky4")
                    dtDiem.Columns.Add("Ma_sv")
                    dtDiem.Columns.Add("Ho_ten")
                    dtDiem.Columns.Add("Ngay_sinh")
                    dtDiem.Columns.Add("Ten_he")
                    dtDiem.Columns.Add("Ten_khoa")
                    dtDiem.Columns.Add("Khoa_hoc")
                    dtDiem.Columns.Add("Ten_nganh")
                    dtDiem.Columns.Add("Chuyen_nganh")
                    dtDiem.Columns.Add("Ten_tinh")
                    dtDiem.Columns.Add("Ten_lop")
                    dtDiem.Columns.Add("Nien_khoa")
                    dtDiem.Columns.Add("TBCHT")
                    dtDiem.Columns.Add("XEP_LOAI")

                    dtDiem.Columns.Add("TBC_RL")
                    dtDiem.Columns.Add("Xep_loai_RL")
                    Dim Diem_RL_Bus As New DiemRenLuyen_Bussines("0")
                    ' The whole summary table is fetched again for each checked student and
                    ' searched row by row. If ID_SV matches several rows, the last one wins. If it
                    ' matches none, the values stay 0 and "".
                    Dim rs As DataTable = Diem_RL_Bus.TongHop_DiemRenLuyenKhoa
                    Dim i_TBC_RL As Integer = 0
                    Dim s_Xep_loai_RL As String = ""
                    For rl As Integer = 0 To rs.Rows.Count - 1
                        If rs.Rows(rl)("ID_SV") = dtvSV(i)("ID_SV") Then
                            ' The implicit conversion to Integer rounds half to even, so 7.5
                            ' becomes 8 and 6.5 becomes 6.
                            i_TBC_RL = rs.Rows(rl)("Tong_diem")
                            s_Xep_loai_RL = rs.Rows(rl)("Xep_loai")
                        End If
                    Next

                    Dim clsTieuDe As BaoCaoTieuDe_Bussines
                    clsTieuDe = New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)

                    ' The heading values and the student's grid fields are copied onto every
                    ' transcript row, so the report can bind all of them from one table. An empty
                    ' dtDiem produces a report with no rows.
                    For j As Integer = 0 To dtDiem.Rows.Count - 1
                        dtDiem.Rows(j)("Tieu_de_ten_bo") = clsTieuDe.ESSBaoCaoTieuDe.Tieu_de_ten_bo
                        dtDiem.Rows(j)("Tieu_de_Ten_truong") = clsTieuDe.ESSBaoCaoTieuDe.Tieu_de_Ten_truong
                        dtDiem.Rows(j)("Tieu_de_chuc_danh3") = clsTieuDe.ESSBaoCaoTieuDe.Tieu_de_chuc_danh3
                        dtDiem.Rows(j)("Tieu_de_chuc_danh4") = clsTieuDe.ESSBaoCaoTieuDe.Tieu_de_chuc_danh4
                        dtDiem.Rows(j)("Tieu_de_nguoi_ky3") = clsTieuDe.ESSBaoCaoTieuDe.Tieu_de_nguoi_ky3
                        dtDiem.Rows(j)("Tieu_de_nguoi_ky4") = clsTieuDe.ESSBaoCaoTieuDe.Tieu_de_nguoi_ky4

                        dtDiem.Rows(j)("Ma_sv") = dtvSV(i)("Ma_sv").ToString()
                        dtDiem.Rows(j)("Ho_ten") = dtvSV(i)("Ho_ten").ToString()
                        dtDiem.Rows(j)("Ngay_sinh") = dtvSV(i)("Ngay_sinh").ToString().Trim
                        dtDiem.Rows(j)("Ten_he") = dtvSV(i)("Ten_he").ToString()
                        dtDiem.Rows(j)("Ten_khoa") = dtvSV(i)("Ten_khoa").ToString()
                        dtDiem.Rows(j)("Khoa_hoc") = dtvSV(i)("Khoa_hoc").ToString()
                        dtDiem.Rows(j)("Ten_nganh") = dtvSV(i)("Ten_nganh").ToString()
                        dtDiem.Rows(j)("Chuyen_nganh") = dtvSV(i)("Chuyen_nganh").ToString()
                        dtDiem.Rows(j)("Ten_tinh") = dtvSV(i)("Ten_tinh").ToString()
                        dtDiem.Rows(j)("Ten_lop") = dtvSV(i)("Ten_lop").ToString()
                        dtDiem.Rows(j)("Nien_khoa") = dtvSV(i)("Nien_khoa").ToString()

                        dtDiem.Rows(j)("TBCHT") = dtvSV(i)("TBCHT").ToString()
                        ' The grid's XEP_hang column fills the report's XEP_LOAI column.
                        dtDiem.Rows(j)("XEP_LOAI") = dtvSV(i)("XEP_hang").ToString()
                        dtDiem.Rows(j)("TBC_RL") = i_TBC_RL
                        dtDiem.Rows(j)("Xep_loai_RL") = s_Xep_loai_RL

                    Next
                    Dim dataview As DataView = dtDiem.DefaultView
                    Dim tenBangDiem = "BẢNG ĐIỂM"
                    ' The report receives the table in its constructor and also its DefaultView
                    ' through SetupDatasource.
                    Dim bcBangDiem As New rpt_BangDiemTotNghiep_Full(tenBangDiem, dtDiem, "", "", "")

                    bcBangDiem.SetupDatasource(dataview)
                    Hide_PrintXtraReport(bcBangDiem)
                    ' Each checked student gets a separate print job.
                    bcBangDiem.Print()
                End If
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnInBang_TN_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInBang_TN.ItemClick
        ' The grid selection only decides whether the handler runs at all. Which students are
        ' printed depends on Chon.
        If grvTotNghiep.GetSelectedRows.Length = 0 Then Exit Sub
        '
        Dim dtvDSSinhVienTotNghiep As DataView = grvTotNghiep.DataSource
        ' The filter is set on the grid's own view and stays in place afterwards. The grid then
        ' shows only checked rows, and later handlers that read this view see only those rows.
        dtvDSSinhVienTotNghiep.RowFilter = "Chon='True'"
        If dtvDSSinhVienTotNghiep.Count = 0 Then Exit Sub
        '
        Dim bcDSTotNghiep As New rptBangTotNghiep(dtvDSSinhVienTotNghiep)
        PrintXtraReport(bcDSTotNghiep)
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If grvTotNghiep.GetSelectedRows.Length = 0 Then Exit Sub
        Dim clsCapNhat_DSTotNghiep As New DanhMuc_Bussines
        Dim dtvSV As DataView = grvTotNghiep.DataSource
        For i As Integer = 0 To dtvSV.Count - 1
            If dtvSV(i)("Chon") Then
                ' Only the student's record for this row's programme gets round 1. CInt throws if
                ' ID_SV is not numeric.
                clsCapNhat_DSTotNghiep.Execute("Update Mark_DanhSachTotNghiep Set Lan_thu=1 WHERE ID_SV=" & CInt(dtvSV(i)("ID_SV")) & " AND ID_dt=" & CInt(dtvSV(i)("ID_dt")))
            End If
        Next
        ' Reloads the grid so the stored Lan_thu values appear.
        trvLop1_Select()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If grvTotNghiep.GetSelectedRows.Length = 0 Then Exit Sub
        Dim clsCapNhat_DSTotNghiep As New DanhMuc_Bussines
        Dim dtvSV As DataView = grvTotNghiep.DataSource
        For i As Integer = 0 To dtvSV.Count - 1
            If dtvSV(i)("Chon") Then
                ' Works like the round-1 handler but stores round 2, again matched on the row's
                ' ID_SV and ID_dt.
                clsCapNhat_DSTotNghiep.Execute("Update Mark_DanhSachTotNghiep Set Lan_thu=2 WHERE ID_SV=" & CInt(dtvSV(i)("ID_SV")) & " AND ID_dt=" & CInt(dtvSV(i)("ID_dt")))
            End If
        Next
        ' Reloads the grid to show the change.
        trvLop1_Select()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInBangTN_Sao.ItemClick
        If grvTotNghiep.GetSelectedRows.Length = 0 Then Exit Sub
        '
        Dim dtvDSSinhVienTotNghiep As DataView = grvTotNghiep.DataSource
        ' Sets the same lasting filter on the grid's view as the original-certificate print.
        dtvDSSinhVienTotNghiep.RowFilter = "Chon='True'"
        If dtvDSSinhVienTotNghiep.Count = 0 Then Exit Sub
        '
        Dim bcDSTotNghiep_BanSao As New rptBangTotNghiep_BanSao(dtvDSSinhVienTotNghiep)
        PrintXtraReport(bcDSTotNghiep_BanSao)
    End Sub

    Private Sub btnLap_so_vb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLap_so_vb.Click
        Try
            ' Both the length and the start number must be non-empty and numeric. The prefix field
            ' is not checked and may be empty.
            If txtDo_dai_So_hieu.Text = "" Or (txtDo_dai_So_hieu.Text.Trim() <> "" AndAlso Not IsNumeric(txtDo_dai_So_hieu.Text.Trim())) Or txtTu_so_so_hieu.Text = "" Or (txtTu_so_so_hieu.Text.Trim() <> "" AndAlso Not IsNumeric(txtTu_so_so_hieu.Text.Trim())) Then
                Thongbao("Hãy nhập tiền tố và số hiệu bắt đầu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim So_them As String = txtTu_so_so_hieu.Text
            Dim do_dai_so_hieu As Integer = txtDo_dai_So_hieu.Text.Trim
            Dim dtDS As DataView = grvTotNghiep.DataSource
            Dim So_vb As String = ""

            ' So_them is a String, and VB converts it for the arithmetic and back again. For
            ' example, "12" - 1 is stored as "11". Each checked row adds one before the value is
            ' used, so the first checked row gets the start number. With start 12 and rows A and C
            ' checked, A gets 12 and C gets 13. Unchecked rows use no number.
            So_them = So_them - 1

            Dim clsXL As New TochucThi_Bussines
            For Each row As DataRowView In dtDS
                If row("Chon") Then
                    So_them = So_them + 1
                    ' The padded number and the length are passed to CatSoVanBang, and its result
                    ' is placed after the trimmed prefix.
                    So_vb = "0000" & So_them.ToString
                    row("So_hieu") = txtTienTo_SoHieu.Text.Trim & clsXL.CatSoVanBang(So_vb, do_dai_so_hieu)
                    ' Each row is saved as soon as it is numbered. If an error occurs partway,
                    ' rows numbered earlier stay saved and visible.
                    clsDSXetTN.CapNhat_SoHieu(row("So_hieu"), row("ID_SV"), row("ID_dt"))
                End If
            Next
            ' Rebinds the same view so the grid shows the new So_hieu values.
            grcTotNghiep.DataSource = dtDS
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_SoVaoSo.Click
        Try
            If txtDo_dai_So_van_bang.Text = "" Or (txtDo_dai_So_van_bang.Text.Trim() <> "" AndAlso Not IsNumeric(txtDo_dai_So_van_bang.Text.Trim())) Or txtTu_So_SoVaoSo.Text = "" Or (txtTu_So_SoVaoSo.Text.Trim() <> "" AndAlso Not IsNumeric(txtTu_So_SoVaoSo.Text.Trim())) Then
                Thongbao("Hãy nhập tiền tố và số vào sổ bắt đầu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' Numbering uses the same decrement-then-increment pattern as the certificate numbers,
            ' so the first checked row gets the start value.
            Dim So_them As String = txtTu_So_SoVaoSo.Text
            Dim dtDS As DataView = grvTotNghiep.DataSource
            Dim do_dai_vao_so As Integer = txtDo_dai_So_van_bang.Text.Trim
            Dim So_vao_so As String = ""

            So_them = So_them - 1

            Dim clsXL As New TochucThi_Bussines
            For Each row As DataRowView In dtDS
                If row("Chon") Then
                    So_them = So_them + 1
                    So_vao_so = "0000" & So_them.ToString
                    ' The register prefix is optional, like the certificate prefix. The length
                    ' comes from txtDo_dai_So_van_bang.
                    row("So_vao_so") = txtTien_to_SoVaoSo.Text.Trim & clsXL.CatSoVanBang(So_vao_so, do_dai_vao_so)
                    ' Saves each row right away, matched on ID_SV and ID_dt.
                    clsDSXetTN.CapNhat_SoVaoSo(row("So_vao_so"), row("ID_SV"), row("ID_dt"))
                End If
            Next
            grcTotNghiep.DataSource = dtDS
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            ' Only a missing data source is caught here. An empty view still prints.
            If grcTotNghiep.DataSource Is Nothing Then Exit Sub
            Dim dtvTotNghiep As DataView = grcTotNghiep.DataSource
            Dim ss As String = "DANH SÁCH CẤP PHÁT BẰNG NGÀNH 2"
            ' Prints the whole bound view rather than only checked rows. Any RowFilter left by an
            ' earlier print handler still applies.
            Dim bc As New TorvoLor.rptDanhSachPhatBangTN(dtvTotNghiep, ss)

            PrintXtraReport(bc)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Try
            Dim dtvDS_SV As DataView = grvTotNghiep.DataSource
            For Each row As DataRowView In dtvDS_SV
                If row("Chon") Then
                    ' Saves the row's current Lock value for each checked student.
                    clsDSXetTN.CapNhat_KHoa(row("ID_SV"), row("Lock"), row("ID_dt"))
                End If
            Next

            ' Rebinds the same view after saving.
            grcTotNghiep.DataSource = dtvDS_SV

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdTongHop_XetTN_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTongHop_XetTN.ItemClick
        ' Replaces the shared business object, so the numbering and lock handlers use this new
        ' instance from then on.
        clsDSXetTN = New DanhSachTotNghiep_Bussines
        ' The summary table's DefaultView becomes the report's data.
        Dim dtGroup As DataView = clsDSXetTN.Mark_TotNghiep_ThongKe.DefaultView
        Dim rpt As New rptMark_ThongKe_TotNghiep(dtGroup)
        PrintXtraReport(rpt)
    End Sub

    Private Sub cmdPrint_BangTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint_BangTN.Click
        Dim frm As New frmEDU_InBangChungChi
        ' Opens the dialog modally. The handler resumes only after the dialog closes.
        frm.ShowDialog()
    End Sub
End Class
