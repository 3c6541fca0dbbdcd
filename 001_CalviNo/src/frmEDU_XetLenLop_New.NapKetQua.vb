' Runs the form that lists students for academic-result warnings over the classes ticked in the
' class tree, for one semester and school year. On load it builds a four-level warning lookup
' table that the result grid later uses, and it fills the semester and year combos. The tree
' selection handler copies the chosen program, intake and major into fields and reloads the list
' of students still studying. The load button checks the ticked classes, semester and year before
' filling the grid. Export and the two print buttons query the business classes again with the
' same inputs and send the rows to Excel or to a report.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports ESS.Bussines
Imports ESS.Objects
Imports System.Data
Imports CalmeNia
Partial Public Class frmEDU_XetLenLop_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load must run before Load_KetQuaXet, which binds mdtMuc_canh_bao to the lookup editor; rows
    ''' 0 to 3 give the names for the level values in the result grid.
    ''' </summary>
    Private Sub frmEDU_XetLenLop_New_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        trvLop.HienThi_ESSTreeView(-1)
        mdtMuc_canh_bao.Columns.Add("Muc_canh_bao", GetType(Integer))
        mdtMuc_canh_bao.Columns.Add("Ten_canh_bao", GetType(String))
        Dim dr0 As DataRow = mdtMuc_canh_bao.NewRow
        dr0("Muc_canh_bao") = 0
        dr0("Ten_canh_bao") = "Bình thường"
        mdtMuc_canh_bao.Rows.Add(dr0)

        Dim dr1 As DataRow = mdtMuc_canh_bao.NewRow
        dr1("Muc_canh_bao") = 1
        dr1("Ten_canh_bao") = "Cảnh báo 1"
        mdtMuc_canh_bao.Rows.Add(dr1)

        Dim dr2 As DataRow = mdtMuc_canh_bao.NewRow
        dr2("Muc_canh_bao") = 2
        dr2("Ten_canh_bao") = "Cảnh báo 2"
        mdtMuc_canh_bao.Rows.Add(dr2)

        Dim dr3 As DataRow = mdtMuc_canh_bao.NewRow
        dr3("Muc_canh_bao") = 3
        dr3("Ten_canh_bao") = "Thôi học"
        mdtMuc_canh_bao.Rows.Add(dr3)
        ' AcceptChanges marks the four rows as Unchanged, so the lookup holds no pending
        ' additions.
        mdtMuc_canh_bao.AcceptChanges()

        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        SetQuyenTruyCap(Nothing, cmdZ, cmdAddQD, Nothing)

    End Sub

    Private Sub frmEDU_XetLenLop_New_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The angle of 90 makes the gradient run top to bottom across the whole form size; the
        ' brush is disposed after filling so its GDI handle is freed on every repaint.
        Dim linearBrush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), mdlCommon.gBgColor1, mdlCommon.gBgColor2, 90)
        e.Graphics.FillRectangle(linearBrush, 0, 0, Me.Width, Me.Height)
        linearBrush.Dispose()
    End Sub


    ''' <summary>
    ''' The class list is only replaced when the tree returns one, so a node without classes keeps
    ''' the previous mdtDanhSachSinhVien; any failure is shown as a message and not raised.
    ''' </summary>
    Private Sub trvLop_Select() Handles trvLop.TreeNodeSelected_
        Try
            mID_he = trvLop.ID_he
            mKhoa_hoc = trvLop.Khoa_hoc
            mID_chuyen_nganh = trvLop.ID_chuyen_nganh
            If trvLop.ID_lop_list IsNot Nothing Then
                dsID_lop = trvLop.ID_lop_list
                Dim clsDanhSachSinhVien As DanhSachSinhVien_Bussines = New DanhSachSinhVien_Bussines(dsID_lop, False)
                mdtDanhSachSinhVien = clsDanhSachSinhVien.Danh_sach_sinh_vien_Dang_Hoc()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a two-row table of decision types, values 1 and 2, and passes it to FillCombo.
    ''' </summary>
    Private Sub FillLoai_QD(ByVal cmb As ComboBox)
        Dim _myTable As DataTable = New DataTable()
        _myTable.Columns.Add("Loai_QD", GetType(Integer))
        _myTable.Columns.Add("Ten_loai", GetType(String))

        Dim _myRow As DataRow
        _myRow = _myTable.NewRow()
        _myRow("Loai_QD") = 1
        _myRow("Ten_loai") = "Ngừng học"
        _myTable.Rows.Add(_myRow)

        _myRow = _myTable.NewRow()
        _myRow("Loai_QD") = 2
        _myRow("Ten_loai") = "Thôi học-Xóa tên"
        _myTable.Rows.Add(_myRow)

        FillCombo(cmb, _myTable)
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' CInt throws on an empty or non-numeric semester; the Catch shows the message, and
            ' Finally restores the cursor on every path.
            Dim nHocKy As Integer = CInt(cmbHoc_ky.Text)
            Dim nNamHoc As String = cmbNam_hoc.Text
            Dim sTieuDe As String = "THỐNG KÊ DANH SÁCH SINH VIÊN BỊ CẢNH BÁO KQHT HỌC KỲ " & CStr(nHocKy) & "  NĂM HỌC " & nNamHoc
            Dim sHD As String = ""
            clsDSXetLenLop = New DanhSachXetLenLop_Bussines
            ' This local dsID_lop hides the form field of the same name, so export uses the ticked
            ' classes, not the ones from the last tree selection.
            Dim dsID_lop As String = trvLop.ID_lop_list_checked
            If dsID_lop.Length = 0 Then
                Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim dvCanhBao As DataView = clsDSXetLenLop.TongHop_CanhBao_3Muc(dsID_lop, 0, 0, 0, CInt(cmbHoc_ky.Text), cmbNam_hoc.Text, 1, 1).DefaultView
            ' Only rows whose Ly_do_ky_xet equals the empty string pass; rows that carry a reason,
            ' and rows where it is null, are left out.
            dvCanhBao.RowFilter = "Ly_do_ky_xet=''"
            ' ToTable copies the filtered rows, so the grid holds its own table and not the
            ' filtered view.
            grvExportGrid.DataSource = dvCanhBao.ToTable.DefaultView
            FormatDataView()
            ' Zero rows after the filter means nothing is exported and the user is asked to
            ' summarize again.
            If grvExportGrid.Rows.Count > 0 Then
                Dim exc As New ESSUtility.ExportCommon
                Dim SheetName As String = ""
                exc.ExportFromDataGridViewToExcel(grvExportGrid, Nothing, 1, 1, "Arial", 10)
            Else
                Thongbao("Không có nội dung Export! Bạn hãy tổng hợp lại", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZ.Click
        Try
            ' An empty string from Get_ID_lop_checked means no class is ticked.
            If trvLop.Get_ID_lop_checked = "" Then
                Thongbao("Bạn phải tích chọn danh sách lớp cần tổng hợp!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            Else
                ' The values are trimmed here, so a semester or year made only of spaces is
                ' rejected before Load_KetQuaXet, whose own check does not trim.
                If cmbNam_hoc.Text.Trim() <> "" And cmbHoc_ky.Text.Trim() <> "" Then
                    Load_KetQuaXet()
                Else
                    Thongbao("Bạn hãy chọn học kỳ và năm học !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If

            End If
        Catch ex As Exception
            Thongbao("Lỗi xảy ra: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the ticked-class and combo checks so it holds its preconditions even when called
    ''' from elsewhere.
    ''' </summary>
    Private Sub Load_KetQuaXet()
        If trvLop.Get_ID_lop_checked = "" Then
            Thongbao("Bạn phải tích chọn danh sách lớp cần tổng hợp!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        If cmbHoc_ky.Text <> "" And cmbNam_hoc.Text <> "" Then
            Dim clsDS_Check As Diem_Bussines = New Diem_Bussines()
            Dim condition As String = "WHERE 1=1"
            If trvLop.ID_he > 0 Then
                condition &= " AND ID_he=" & trvLop.ID_he
            End If
            If trvLop.Khoa_hoc > 0 Then
                condition &= "  AND Khoa_hoc=" & trvLop.Khoa_hoc
            End If
            If trvLop.ID_chuyen_nganh > 0 Then
                condition &= "  AND ID_chuyen_nganh=" & trvLop.ID_chuyen_nganh
            End If
            If trvLop.ID_Lop > 0 Then
                condition &= " AND a.ID_Lop=" & trvLop.ID_Lop
            End If
            ' DefaultView.ToTable gives a copy, so the columns added next do not change the table
            ' the business class returned.
            Dim dt As DataTable = clsDS_Check.HienThi_DanhSach_XetLenLop_DaXet(CInt(cmbHoc_ky.Text), cmbNam_hoc.Text, trvLop.ID_lop_list_checked).DefaultView.ToTable
            ' Chon starts False on every row, and Lan_canh_bao_ky starts as a copy of
            ' Muc_canh_bao_ky; a row at level 2 starts with Lan_canh_bao_ky 2, which the lookup
            ' names "Cảnh báo 2".
            dt.Columns.Add("Chon", GetType(Boolean))
            dt.Columns.Add("Lan_canh_bao_ky", GetType(Integer))
            For i As Integer = 0 To dt.Rows.Count - 1
                dt.Rows(i).Item("Chon") = False
                dt.Rows(i).Item("Lan_canh_bao_ky") = dt.Rows(i).Item("Muc_canh_bao_ky")
            Next

            ' RowCount is read after binding, so the caption shows the total of the new data.
            grcDanhSach_Lan1.DataSource = dt.Copy.DefaultView
            lueMuc_canh_bao.DataSource = mdtMuc_canh_bao
            grvDanhSach_CB1.ViewCaption = "DANH SÁCH SINH VIÊN XÉT KẾT QUẢ HỌC TẬP: TỔNG " & grvDanhSach_CB1.RowCount & " SINH VIÊN"

        End If


    End Sub

    Private Sub cmdPrint1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_CanhBao3.ItemClick
        Try
            ' Printing needs at least one selected row, but the report then gets the whole bound
            ' view, not just the selected rows.
            If grvDanhSach_CB1.GetSelectedRows.Length = 0 Then
                Return
            Else

                ' Assumes the grid source is a DataView, as Load_KetQuaXet binds; any other source
                ' makes the cast fail and the Catch shows the error.
                Dim _view As DataView = grvDanhSach_CB1.DataSource
                Dim rptView As New rptMark_DanhSach_ThoiHoc(_view)
                PrintXtraReport(rptView, False)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrint2_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint2.ItemClick
        Try
            If trvLop.Get_ID_lop_checked <> "" Then
                ' The title uses the raw combo texts, so it matches the semester and year sent to
                ' TongHop_LanCanhBao_Lop.
                Dim sTieude As String = "THỐNG KÊ DANH SÁCH XÉT CẢNH BÁO" & " ĐẾN HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text
                Dim sHD As String = ""
                Dim clsDanhSachXetLenLop As DanhSachXetLenLop_Bussines = New DanhSachXetLenLop_Bussines()
                ' CInt throws on an empty semester. The Catch below then ends the click with
                ' the error message.
                Dim _view As DataView = clsDanhSachXetLenLop.TongHop_LanCanhBao_Lop(CInt(cmbHoc_ky.Text), cmbNam_hoc.Text, trvLop.Get_ID_lop_checked).DefaultView
                Dim rptView As New rptTongHopKetQuaCanhBao_TheoLop(_view, sTieude, sHD)
                PrintXtraReport(rptView, False)
            Else
                Thongbao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
