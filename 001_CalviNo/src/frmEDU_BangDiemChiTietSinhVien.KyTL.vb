Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Transcript by term with the accumulated average, as frmEDU_ChuyenDiemChuyenNganh prints it:
    ''' per term the term average, the accumulated average (best mark of each subject passed so
    ''' far) and the conduct score, then the whole-course averages on every row.
    ''' </summary>
    Private Sub cmdPrint_BD_Ky_TL_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BD_Ky_TL.ItemClick
        Try
            ' Printing goes ahead when there is either a resolved student id or a non-empty grid.
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                ' ThongTin_Diem and ThongTin_Ky are written below but never added here, so the
                ' returned table must already have them; otherwise the Catch shows the error.
                Dim dt As DataTable = clsDiem.HienThi_ChiTietBangDiemSinhVien_TheoKy(ID_sv)
                dt.Columns.Add("TT", GetType(Integer))
                dt.Columns.Add("Left_Right", GetType(String))
                dt.Columns.Add("TBC_TL", GetType(Double))
                dt.Columns.Add("TBC_TK", GetType(Double))
                dt.Columns.Add("Xep_loai", GetType(String))
                ' Only rows with Khong_tinh_TBCHT false and a Diem_so_max present count in the
                ' averages; the other rows are still printed and labelled.
                Dim rows As List(Of DataRow) = dt.Rows.Cast(Of DataRow).Where(Function(r) Not CBool(r("Khong_tinh_TBCHT")) AndAlso r("Diem_so_max").ToString <> "").ToList
                ' Key fields make Distinct compare term and year by value, giving one entry per
                ' term; the ordinal sort on Nam_hoc needs year strings that sort in time order as
                ' text.
                Dim cacKy = dt.Rows.Cast(Of DataRow).Select(Function(r) New With {Key .Hoc_ky = CInt(r("Hoc_ky_thi")), Key .Nam_hoc = r("Nam_hoc_thi").ToString}).Distinct _
                    .OrderBy(Function(k) k.Nam_hoc, StringComparer.Ordinal).ThenBy(Function(k) k.Hoc_ky).ToList
                ' Credit-weighted average of the 4-point marks (Diem_so_max) of the rows.
                Dim TrungBinh = Function(ds As IEnumerable(Of DataRow)) As Double
                                    Dim tc As Double = ds.Sum(Function(r) CDbl(r("So_hoc_trinh")))
                                    ' No credits gives 0. For example, marks 3 and 2 on 3 and 2
                                    ' credits give (9 + 4) / 5 = 2.6; the 0.000001 nudge makes
                                    ' exact midpoints round up.
                                    Return If(tc = 0, 0, Math.Round(ds.Sum(Function(r) CDbl(r("Diem_so_max")) * CDbl(r("So_hoc_trinh"))) / tc + 0.000001, 2))
                                End Function
                ' Best mark of each subject among the rows, passed subjects only (at least 1).
                Dim TichLuy = Function(ds As IEnumerable(Of DataRow)) ds.GroupBy(Function(r) CInt(r("ID_mon"))).Select(Function(g) g.OrderByDescending(Function(r) CDbl(r("TBCMH_Max"))).First).Where(Function(r) CDbl(r("Diem_so_max")) >= 1)
                For i As Integer = 0 To cacKy.Count - 1
                    Dim ky = cacKy(i)
                    Dim laKy As Func(Of DataRow, Boolean) = Function(r) CInt(r("Hoc_ky_thi")) = ky.Hoc_ky AndAlso r("Nam_hoc_thi").ToString = ky.Nam_hoc
                    ' Covers this term and every earlier one, so the accumulated average shown for
                    ' a term includes everything up to it.
                    Dim denKy As Func(Of DataRow, Boolean) = Function(r) String.CompareOrdinal(r("Nam_hoc_thi").ToString, ky.Nam_hoc) < 0 OrElse (r("Nam_hoc_thi").ToString = ky.Nam_hoc AndAlso CInt(r("Hoc_ky_thi")) <= ky.Hoc_ky)
                    ' Searches all rows of the term, including those left out of the averages;
                    ' when none has a conduct score, the label shows 0.
                    Dim drl As DataRow = dt.Rows.Cast(Of DataRow).LastOrDefault(Function(r) laKy(r) AndAlso r("Tong_Diem_RL").ToString <> "")
                    ' The term average keeps every counted row of the term, retakes and fails
                    ' included, while the accumulated part keeps only each subject's best passing
                    ' mark so far.
                    Dim ThongTin_Diem As String = "ĐTB Kỳ: " & TrungBinh(rows.Where(laKy)) & "    ĐTBTL: " & TrungBinh(TichLuy(rows.Where(denKy))) & "   ĐRL kỳ: " & If(drl Is Nothing, "0", drl("Tong_Diem_RL").ToString)
                    For Each r As DataRow In dt.Rows.Cast(Of DataRow).Where(laKy)
                        r("ThongTin_Diem") = ThongTin_Diem
                        r("ThongTin_Ky") = "Học kỳ: " & ky.Hoc_ky & "  -  Năm học: " & ky.Nam_hoc
                        ' Count / 2 is a Double, so with 5 terms the first 3 go left.
                        r("Left_Right") = If(i < cacKy.Count / 2, "L", "R")
                        ' Both whole-course values come out the same on every row, though they are
                        ' recomputed for each one.
                        r("TBC_TL") = TrungBinh(TichLuy(rows))
                        r("TBC_TK") = TrungBinh(rows)
                        r("Xep_loai") = ""
                    Next
                Next
                Dim dvThongTin As DataView = dt.DefaultView
                ' TT follows this printed order.
                dvThongTin.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                For i As Integer = 0 To dvThongTin.Count - 1
                    dvThongTin(i)("TT") = i + 1
                Next
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_TheoKy", dvThongTin, "KẾT QUẢ HỌC TẬP", "", "", "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using
            End If
        Catch ex As Exception
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
