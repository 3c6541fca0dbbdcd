' Lets a user pick an exam and room in the trvPhongThi tree, list that exam's students by bag
' (túi), generate bag and số phách assignments for checked students, save edited numbers, delete a
' bag and print bag sheets. A tree selection runs HienThi_ESSDataGridView, which copies the tree's
' values into the m* fields, rebuilds clsTCThi and refills the bag combo. Later handlers read
' those fields and clsTCThi, so a tree selection must come first. Changing the bag combo rebinds
' the grid. Each bar-item print loops over the exam's bags, builds one layout table per bag plus
' matching heading lists, and hands them to lorlaVia_ReportView together.
Imports System.Windows.Forms
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.XtraEditors


Public Class frmEDU_ToChucThi_DongTuiTuDong_TheoPhong


#Region "Common declare"
    ''' <summary>
    ''' Exam id of the current tree selection. A value of 0 makes the print handlers exit and
    ''' HienThi_ESSDataGridView clear the grid. It is rewritten by HienThi_ESSDataGridView and by
    ''' the three cross-check print handlers, so every other handler works on whichever exam was
    ''' loaded last.
    ''' </summary>
    Private mID_thi As Integer = 0
    ''' <summary>
    ''' Room id taken from the tree. cmdUpdate_Click sends this one value with every checked row it
    ''' saves.
    ''' </summary>
    Private mID_phong_thi As Integer = 0
    ''' <summary>
    ''' Session, term and year are copied from the tree. cmdPrint_DiemSoChu_Click and
    ''' cmdPrint_Full_Click write them into the header columns of the first report row.
    ''' </summary>
    Private mLan_thi As Integer = 0
    Private mDot_thi As Integer = 0
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mTen_mon As String = ""
    Private mID_khoa As Integer = 0
    Private mTen_khoa As String = ""
    ''' <summary>
    ''' Exam date as text, refreshed from the first row of DanhSachMonToChucThi just before those
    ''' two prints. If a later query returns no rows, the previous value stays.
    ''' </summary>
    Private mNgay_thi As String = ""
    Private mTen_phong As String = ""
    ''' <summary>
    ''' Set True only in the Load handler. HienThi_ESSDataGridView and the bag combo handler exit
    ''' while it is False, so events raised while the form is still being built do nothing.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Business object bound to the current exam. It is replaced on each tree selection, in several
    ''' print handlers and after bags are generated. Before any selection it is the parameterless
    ''' instance created here, and cmdDelete_Click, cmdUpdate_Click and the bar-item prints use
    ''' whichever instance is current.
    ''' </summary>
    Private clsTCThi As TochucThi_Bussines = New TochucThi_Bussines
    Private mdtDanhSachSinhVien As DataTable = New DataTable
#End Region

#Region "Control events"

    ''' <summary>
    ''' Opens the Loader gate first so the tree and combo handlers start reacting, then passes
    ''' cmdLap_phach and cmdXoa_tui to SetQuyenTruyCap.
    ''' </summary>
    Private Sub lorlaVia_ToChucThiDongTui_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Loader = True
            Call SetQuyenTruyCap(Nothing, cmdLap_phach, Nothing, cmdXoa_tui)
        Catch ex As Exception
            ' A failure during load is shown as an information message. Loader is already True by
            ' then if SetQuyenTruyCap was the call that failed.
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub lorlaVia_ToChucThiDongTui_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Fills the whole form with a gradient from gBgColor1 to gBgColor2 at 90 degrees, which
        ' runs top to bottom. The brush is disposed after each paint.
        Dim mGrBrush As System.Drawing.Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(mGrBrush, 0, 0, Me.Width, Me.Height)
        mGrBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Tree selection is the entry point: it reloads all selection state through
    ''' HienThi_ESSDataGridView. cmdSave_Phong_Click also calls it to rebind the grid.
    ''' </summary>
    Private Sub trvPhongThi_Select() Handles trvPhongThi.TreeNodeSelected_
        Call HienThi_ESSDataGridView()
    End Sub
  
    Private Sub cmbTui_thi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTui_thi.SelectedIndexChanged
        ' Reuses mID_thi from the last tree selection rather than re-reading the tree, so this
        ' only changes which bag of the same exam is shown.
        If Loader = False Then Exit Sub
        If mID_thi > 0 Then
            ' A fresh business object is built for the current exam before the lists are queried.
            clsTCThi = New TochucThi_Bussines(mID_thi, False)
            Dim dtTui As DataTable = clsTCThi.DanhSachTuiThi(mID_thi)
            ' With a bag chosen, the grid shows that bag's students through DefaultView. With
            ' index -1, for example after the Delete key, it shows DanhSachSinhVienDongTuiThi for
            ' the exam, bound as returned.
            If cmbTui_thi.SelectedIndex >= 0 Then
                grcDanhSachThiChon.DataSource = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, cmbTui_thi.SelectedValue).DefaultView
                ' The caption count is read from the grid view after rebinding, so it reflects the
                ' rows the view now holds.
                grvDanhSachThiChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSachThiChon.RowCount
            Else
                grcDanhSachThiChon.DataSource = clsTCThi.DanhSachSinhVienDongTuiThi(mID_thi)
                grvDanhSachThiChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSachThiChon.RowCount
            End If
        Else
            ' No exam selected: the grid is emptied and the caption shows 0.
            grcDanhSachThiChon.DataSource = Nothing
            grvDanhSachThiChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " + "0"
        End If
    End Sub
 
    ''' <summary>
    ''' Chọn tất cả sinh viên
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkAll2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll2.CheckedChanged, radKhongNoiTiep.CheckedChanged
        ' Also wired to radKhongNoiTiep, so switching that option re-applies the chkAll2 state to
        ' every row. It walks the DataView rather than the table, so only rows passing the current
        ' RowFilter get Chon set. A Nothing source does nothing.
        Dim dv As DataView = grvDanhSachThiChon.DataSource
        Dim i As Integer
        If dv Is Nothing Then

        Else
            For i = 0 To dv.Count - 1
                ' Writes the checkbox state itself rather than toggling, so repeated events leave
                ' every visible row with the same value.
                dv.Item(i).Item("Chon") = chkAll2.Checked
            Next
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when txtSophach_tu holds numeric text. On empty or non-numeric input it
    ''' shows the same message, focuses the box and falls out of the function, which then returns
    ''' False. IsNumeric also accepts decimals such as 12.5, which cmdSave_Phong_Click converts with
    ''' CInt (12.5 becomes 12 under banker's rounding).
    ''' </summary>
    Private Function CheckValidate() As Boolean
        If txtSophach_tu.Text.Trim() = "" Then
            Call Thongbao("Hãy nhập số phách là số nguyên được bắt đầu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtSophach_tu.Focus()
        ElseIf Not IsNumeric(txtSophach_tu.Text.Trim()) Then
            Call Thongbao("Hãy nhập số phách là số nguyên được bắt đầu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtSophach_tu.Focus()
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Prints the grid's list with header data. It needs a selected bag and a non-zero exam id;
    ''' otherwise nothing happens. The Catch is empty, so any exception ends the handler without a
    ''' message.
    ''' </summary>
    Private Sub cmdPrint_DiemSoChu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint_DiemSoChu.Click
        Try
            If cmbTui_thi.SelectedIndex >= 0 AndAlso mID_thi > 0 Then
                clsTCThi = New TochucThi_Bussines(mID_thi)
                Dim dtTchi As DataTable = clsTCThi.DanhSachMonToChucThi()
                If dtTchi.Rows.Count > 0 Then
                    ' Only the first subject row's date is used.
                    mNgay_thi = dtTchi.Rows(0).Item("Ngay_thi")
                End If
                ' DataView.Table is the whole underlying table, so this copy ignores any RowFilter
                ' or sort on the grid's view.
                Dim dt As DataTable = grvDanhSachThiChon.DataSource.Table.Copy()
                ' The eight header columns are added as strings and filled only on row 0, which is
                ' where the report reads them. An empty list gets the columns but no values.
                dt.Columns.Add("Tieu_de_ten_bo")
                dt.Columns.Add("Tieu_de_Ten_truong")
                dt.Columns.Add("Lan_thi")
                dt.Columns.Add("Ten_khoa")
                dt.Columns.Add("Hoc_ky")
                dt.Columns.Add("Nam_hoc")
                dt.Columns.Add("Ten_mon")
                dt.Columns.Add("Ngay_thi")
                If dt.Rows.Count > 0 Then
                    Dim clsDM As BaoCaoTieuDe_Bussines = New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
                    ' Both title fields come from ESSBaoCaoTieuDe for eLoaiBaoCao.Diem. The
                    ' business object is built from the current user's ID_dv and UserID, and
                    ' ESSBaoCaoTieuDe is called once per field.
                    dt.Rows(0)("Tieu_de_ten_bo") = clsDM.ESSBaoCaoTieuDe(Lib_Common.eLoaiBaoCao.Diem).Tieu_de_ten_bo
                    dt.Rows(0)("Tieu_de_Ten_truong") = clsDM.ESSBaoCaoTieuDe(Lib_Common.eLoaiBaoCao.Diem).Tieu_de_Ten_truong
                    dt.Rows(0)("Lan_thi") = mLan_thi
                    dt.Rows(0)("Ten_khoa") = mTen_khoa
                    dt.Rows(0)("Hoc_ky") = mHoc_ky
                    dt.Rows(0)("Nam_hoc") = mNam_hoc
                    dt.Rows(0)("Ten_mon") = mTen_mon
                    ' The date is reformatted to dd/MM/yyyy. CDate throws if mNgay_thi is not a
                    ' date string, and the empty Catch hides that.
                    dt.Rows(0)("Ngay_thi") = Format(CDate(mNgay_thi), "dd/MM/yyyy")
                End If

                Dim objFRm As New lorlaVia_XemBaoCao
                ' Report key PhachSinhVien_KiemTra1. cmdPrint_Full_Click builds the same table for
                ' PhachSinhVien_KiemTra.
                objFRm.ShowDialog_RFix("PhachSinhVien_KiemTra1", dt)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same preconditions as cmdPrint_DiemSoChu_Click, but it passes a plain table copy with no
    ''' header columns to PhachSinhVien_KiemTra2. Errors are swallowed.
    ''' </summary>
    Private Sub cmdPrin_HoiPhach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrin_HoiPhach.Click
        Try
            If cmbTui_thi.SelectedIndex >= 0 AndAlso mID_thi > 0 Then
                Dim dv As DataView = grvDanhSachThiChon.DataSource
                ' Copies the whole underlying table, not just the rows visible through the view.
                Dim dt As DataTable = dv.Table.Copy()

                Dim objFRm As New lorlaVia_XemBaoCao
                objFRm.ShowDialog_RFix("PhachSinhVien_KiemTra2", dt)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same table preparation as cmdPrint_DiemSoChu_Click; only the report key differs.
    ''' </summary>
    Private Sub cmdPrint_Full_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint_Full.Click
        Try
            If cmbTui_thi.SelectedIndex >= 0 AndAlso mID_thi > 0 Then
                clsTCThi = New TochucThi_Bussines(mID_thi)
                Dim dtTchi As DataTable = clsTCThi.DanhSachMonToChucThi()
                If dtTchi.Rows.Count > 0 Then
                    mNgay_thi = dtTchi.Rows(0).Item("Ngay_thi")
                End If
                Dim dv As DataView = grvDanhSachThiChon.DataSource
                Dim dt As DataTable = dv.Table.Copy()
                dt.Columns.Add("Tieu_de_ten_bo")
                dt.Columns.Add("Tieu_de_Ten_truong")
                dt.Columns.Add("Lan_thi")
                dt.Columns.Add("Ten_khoa")
                dt.Columns.Add("Hoc_ky")
                dt.Columns.Add("Nam_hoc")
                dt.Columns.Add("Ten_mon")
                dt.Columns.Add("Ngay_thi")
                If dt.Rows.Count > 0 Then
                    Dim clsDM As BaoCaoTieuDe_Bussines = New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
                    dt.Rows(0)("Tieu_de_ten_bo") = clsDM.ESSBaoCaoTieuDe(Lib_Common.eLoaiBaoCao.Diem).Tieu_de_ten_bo
                    dt.Rows(0)("Tieu_de_Ten_truong") = clsDM.ESSBaoCaoTieuDe(Lib_Common.eLoaiBaoCao.Diem).Tieu_de_Ten_truong
                    dt.Rows(0)("Lan_thi") = mLan_thi
                    dt.Rows(0)("Ten_khoa") = mTen_khoa
                    dt.Rows(0)("Hoc_ky") = mHoc_ky
                    dt.Rows(0)("Nam_hoc") = mNam_hoc
                    dt.Rows(0)("Ten_mon") = mTen_mon
                    dt.Rows(0)("Ngay_thi") = Format(CDate(mNgay_thi), "dd/MM/yyyy")
                End If
                Dim objFRm As New lorlaVia_XemBaoCao
                objFRm.ShowDialog_RFix("PhachSinhVien_KiemTra", dt)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cross-check print. It re-reads session, term, year, exam and room from the tree, overwriting
    ''' the shared fields other handlers use. It then opens lorlaVia_XemBaoCao with main report
    ''' SoBD_Phach_Main and sub-report SoBD_Phach. The two handlers below differ only in the
    ''' sub-report key (SoBD_Phach_Diem and SoBD_Diem); the last one does not refresh mID_phong_thi.
    ''' </summary>
    Private Sub cmdPrint_DoiChieu_PhachSBD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint_DoiChieu_PhachSBD.Click
        ' The cursor is restored after the Try block, so it comes back whether the call succeeds
        ' or the Catch shows the error.
        Me.Cursor = Cursors.WaitCursor
        Try
            mHoc_ky = trvPhongThi.Hoc_ky
            mNam_hoc = trvPhongThi.Nam_hoc
            mLan_thi = trvPhongThi.Lan_thi
            mID_thi = trvPhongThi.ID_thi
            mID_phong_thi = trvPhongThi.ID_phong_thi
            If mID_thi > 0 Then
                Dim ID_dv As String = gobjUser.ID_dv
                Dim ID_lop As String = ""
                ' clsTCThi is replaced here and handed to the viewer along with the subject table
                ' and the term and year.
                clsTCThi = New TochucThi_Bussines(mID_thi, False)
                Dim dtTchi As DataTable = clsTCThi.DanhSachMonToChucThi()
                ' The title, term, year and session columns are added empty and passed to
                ' lorlaVia_XemBaoCao that way.
                dtTchi.Columns.Add("Tieu_de_ten_bo")
                dtTchi.Columns.Add("Tieu_de_Ten_truong")
                dtTchi.Columns.Add("Hoc_ky", GetType(Integer))
                dtTchi.Columns.Add("Nam_hoc", GetType(String))
                dtTchi.Columns.Add("Ten_ca", GetType(String))
                Dim objFRm As New lorlaVia_XemBaoCao()
                objFRm.ShowDialog(dtTchi, mID_thi, clsTCThi, mHoc_ky, mNam_hoc, "SoBD_Phach_Main", "SoBD_Phach")
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as cmdPrint_DoiChieu_PhachSBD_Click with sub-report SoBD_Phach_Diem.
    ''' </summary>
    Private Sub cmdPrint_DoiChieu_PhachSBDDiem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint_DoiChieu_PhachSBDDiem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            mHoc_ky = trvPhongThi.Hoc_ky
            mNam_hoc = trvPhongThi.Nam_hoc
            mLan_thi = trvPhongThi.Lan_thi
            mID_thi = trvPhongThi.ID_thi
            mID_phong_thi = trvPhongThi.ID_phong_thi
            If mID_thi > 0 Then
                Dim ID_dv As String = gobjUser.ID_dv
                Dim ID_lop As String = ""
                clsTCThi = New TochucThi_Bussines(mID_thi, False)
                Dim dtTchi As DataTable = clsTCThi.DanhSachMonToChucThi()
                dtTchi.Columns.Add("Tieu_de_ten_bo")
                dtTchi.Columns.Add("Tieu_de_Ten_truong")
                dtTchi.Columns.Add("Hoc_ky", GetType(Integer))
                dtTchi.Columns.Add("Nam_hoc", GetType(String))
                dtTchi.Columns.Add("Ten_ca", GetType(String))
                Dim objFRm As New lorlaVia_XemBaoCao()
                objFRm.ShowDialog(dtTchi, mID_thi, clsTCThi, mHoc_ky, mNam_hoc, "SoBD_Phach_Main", "SoBD_Phach_Diem")
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow with sub-report SoBD_Diem. This handler leaves mID_phong_thi as it was.
    ''' </summary>
    Private Sub cmdPrint_SBDDiem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint_SBDDiem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            mHoc_ky = trvPhongThi.Hoc_ky
            mNam_hoc = trvPhongThi.Nam_hoc
            mLan_thi = trvPhongThi.Lan_thi
            mID_thi = trvPhongThi.ID_thi
            If mID_thi > 0 Then
                Dim ID_dv As String = gobjUser.ID_dv
                Dim ID_lop As String = ""
                clsTCThi = New TochucThi_Bussines(mID_thi, False)
                Dim dtTchi As DataTable = clsTCThi.DanhSachMonToChucThi()
                dtTchi.Columns.Add("Tieu_de_ten_bo")
                dtTchi.Columns.Add("Tieu_de_Ten_truong")
                dtTchi.Columns.Add("Hoc_ky", GetType(Integer))
                dtTchi.Columns.Add("Nam_hoc", GetType(String))
                dtTchi.Columns.Add("Ten_ca", GetType(String))
                Dim objFRm As New lorlaVia_XemBaoCao()
                objFRm.ShowDialog(dtTchi, mID_thi, clsTCThi, mHoc_ky, mNam_hoc, "SoBD_Phach_Main", "SoBD_Diem")

            End If
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

 
#End Region

#Region "Common funtion"

    ''' <summary>
    ''' Hiển thị danh sách sinh viên trên ESSDataGridView
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub HienThi_ESSDataGridView()
        ' Copies nine tree values into the shared fields. The save, delete and print handlers
        ' depend on these having been set here.
        If Loader = False Then Exit Sub
        mID_thi = trvPhongThi.ID_thi
        mID_phong_thi = trvPhongThi.ID_phong_thi
        mLan_thi = trvPhongThi.Lan_thi
        mHoc_ky = trvPhongThi.Hoc_ky
        mNam_hoc = trvPhongThi.Nam_hoc
        mTen_mon = trvPhongThi.Ten_mon
        mTen_phong = trvPhongThi.Phong_thi
        mTen_khoa = trvPhongThi.Ten_khoa
        mID_khoa = trvPhongThi.ID_khoa
        ' With no exam id the grid is cleared and the count shown as 0.
        If mID_thi > 0 Then
            ' Rebuilt for the newly selected exam so that later handlers query that exam.
            clsTCThi = New TochucThi_Bussines(mID_thi, False)
            Dim dtTui As DataTable = clsTCThi.DanhSachTuiThi(mID_thi)
            ' Refills the bag combo for this exam. The branch below then binds the grid by the
            ' same rule as cmbTui_thi_SelectedIndexChanged, using whatever index the combo holds
            ' after FillCombo.
            Call FillCombo(cmbTui_thi, dtTui)
            If cmbTui_thi.SelectedIndex >= 0 Then
                grcDanhSachThiChon.DataSource = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, cmbTui_thi.SelectedValue).DefaultView
                grvDanhSachThiChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSachThiChon.RowCount
            Else
                grcDanhSachThiChon.DataSource = clsTCThi.DanhSachSinhVienDongTuiThi(mID_thi)
                grvDanhSachThiChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSachThiChon.RowCount
            End If
        Else
            grcDanhSachThiChon.DataSource = Nothing
            grvDanhSachThiChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " + "0"
        End If
    End Sub

    ''' <summary>
    ''' Xóa dải phách
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Requires a bag to be selected. The confirmation is a Yes/No box with the critical icon.
        Try

            If cmbTui_thi.SelectedIndex >= 0 Then
                If Thongbao("Chắc chắn bạn muốn xoá túi thi này không?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    ' Deletes the selected bag of mID_thi through the current clsTCThi, then
                    ' re-queries the same bag number so the grid shows what remains. The combo is
                    ' not refilled here, so the bag number stays in its list.
                    clsTCThi.XoaTuiThi(mID_thi, cmbTui_thi.SelectedValue)
                    grcDanhSachThiChon.DataSource = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, cmbTui_thi.SelectedValue).DefaultView
                    grvDanhSachThiChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " + grvDanhSachThiChon.RowCount.ToString()
                    Call Thongbao("Đã xoá xong túi thi", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Call Thongbao("Bạn phải chọn túi để xoá sinh viên.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

 
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the So_phach typed into each checked row. Rows come from the DataView, so rows hidden
    ''' by a filter are skipped.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            Dim dv As DataView = grvDanhSachThiChon.DataSource
            If dv IsNot Nothing Then
                Dim chk As Boolean = False
                For i = 0 To dv.Count - 1
                    ' A DBNull or non-Boolean Chon makes CType throw. The Catch then shows the
                    ' message, but rows before it have already been saved.
                    If CType(dv.Item(i).Item("Chon"), Boolean) = True Then
                        ' Each call sends the row's ID_sv and So_phach text, the shared
                        ' mID_phong_thi and the combo's current SelectedValue as the bag.
                        clsTCThi.CapNhat_ESSTochucThiChiTiet_SoPhach(mID_thi, CType(dv.Item(i).Item("ID_sv"), Integer), mID_phong_thi, dv.Item(i).Item("So_phach").ToString(), cmbTui_thi.SelectedValue)
                        chk = True
                    End If
                Next
                ' chk records whether any row was saved, which chooses between the success message
                ' and the prompt to select students.
                If chk = True Then
                    Call Thongbao("Cập nhật Số phách thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

                Else
                    Call Thongbao("Bạn hãy chọn Sinh viên để Cập nhật Số phách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If

            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Score sheet per bag. For every bag except bag 0 it builds a three-column table of So_phach
    ''' values, with two blank cells per entry, and sends all bags at once to one report. It exits
    ''' at once when no exam is selected.
    ''' </summary>
    Private Sub cmdPrint_PTH_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_PTH.ItemClick
        Try
            If mID_thi = 0 Then Exit Sub
            Dim dv As DataView
            Dim Line1 As String = ""
            Dim Line2 As String = ""
            Dim Line3 As String = ""
            Dim Line4 As String = ""
            Dim Line5 As String = ""
            Dim Line6 As String = ""
            Dim Line7 As String = ""
            Dim Line8 As String = ""
            Dim Line9 As String = ""
            Dim Line10 As String = ""
            ' arrTable and the seven heading lists get one entry per bag in the same order, so
            ' index k of each list describes the same bag. Line5 to Line7 stay empty in this
            ' printout.
            Dim arrTable As New ArrayList()
            Dim arrHeading1 As New ArrayList()
            Dim arrHeading2 As New ArrayList()
            Dim arrHeading3 As New ArrayList()
            Dim arrHeading4 As New ArrayList()
            Dim arrHeading5 As New ArrayList()
            Dim arrHeading6 As New ArrayList()
            Dim arrHeading7 As New ArrayList()
            ' Uses the current clsTCThi, so the bags come from the exam it was last built for.
            Dim dtTuiThi As DataTable = clsTCThi.DanhSachTuiThi(mID_thi)

            ' The date comes from MARK_ToChucThi_TC for this ID_thi. mID_thi is an Integer, so
            ' only digits are concatenated into the query. With no row, the date stays empty in
            ' the headings.
            Dim sqlThi As String = "SELECT * FROM MARK_ToChucThi_TC where ID_thi=" & mID_thi
            Dim objclsThi As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim dtThi As DataTable = objclsThi.DanhMuc_Load(sqlThi)
            Dim Ngay_thi As String = ""
            If dtThi.Rows.Count > 0 Then
                Ngay_thi = Format(dtThi.Rows(0).Item("Ngay_thi"), "dd/MM/yyyy")
            End If

            For i1 As Integer = 0 To dtTuiThi.Rows.Count - 1
                ' Bag number 0 is skipped in every bag printout of this form.
                If dtTuiThi.Rows(i1).Item("Tui_so") = 0 Then Continue For
                Dim dt As DataTable = New DataTable
                dt.Columns.Add("P11", GetType(String))
                dt.Columns.Add("P12", GetType(String))
                dt.Columns.Add("P13", GetType(String))
                dt.Columns.Add("P14", GetType(String))
                dt.Columns.Add("P21", GetType(String))
                dt.Columns.Add("P22", GetType(String))
                dt.Columns.Add("P23", GetType(String))
                dt.Columns.Add("P24", GetType(String))
                dt.Columns.Add("P31", GetType(String))
                dt.Columns.Add("P32", GetType(String))
                dt.Columns.Add("P33", GetType(String))
                dt.Columns.Add("P34", GetType(String))
                ' Each bag's students are queried separately through the current clsTCThi.
                dv = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, dtTuiThi.Rows(i1).Item("Tui_so")).DefaultView
                ' Sorted by So_phach so that each column reads in ascending order.
                dv.Sort = "So_phach"

                Try
                    Dim dr As DataRow
                    ' iRemain is the ceiling of count/3, the height of each column. With 7
                    ' students iRemain = 2 + 1 = 3: row 0 holds items 0, 3 and 6, row 1 holds 1
                    ' and 4, and row 2 holds 2 and 5. The serial printed is index + 1.
                    Dim iRemain As Integer = dv.Count \ 3
                    If dv.Count Mod 3 > 0 Then iRemain += 1
                    For i As Integer = 0 To iRemain - 1
                        dr = dt.NewRow
                        dr.Item("P11") = i + 1
                        dr.Item("P12") = dv(i).Item("So_phach")
                        dr.Item("P13") = ""
                        dr.Item("P14") = ""
                        ' The second and third columns are filled only while their index is below
                        ' the count. When the second is past the end, the P3x cells are never
                        ' assigned and stay DBNull rather than empty strings. For example, with
                        ' one student iRemain is 1 and index 1 is past the end.
                        If i + iRemain < dv.Count Then
                            dr.Item("P21") = i + iRemain + 1
                            dr.Item("P22") = dv(i + iRemain).Item("So_phach")
                            dr.Item("P23") = ""
                            dr.Item("P24") = ""
                            If (i + 2 * iRemain) < dv.Count Then
                                dr.Item("P31") = i + 2 * iRemain + 1
                                dr.Item("P32") = dv(i + 2 * iRemain).Item("So_phach")
                                dr.Item("P33") = ""
                                dr.Item("P34") = ""
                            Else
                                dr.Item("P31") = ""
                                dr.Item("P32") = ""
                                dr.Item("P33") = ""
                                dr.Item("P34") = ""
                            End If
                        Else
                            dr.Item("P21") = ""
                            dr.Item("P22") = ""
                            dr.Item("P23") = ""
                            dr.Item("P24") = ""
                        End If

                        dt.Rows.Add(dr)

                    Next
                Catch ex As Exception
                    ' An error inside one bag is shown and the loop goes on. That bag's partly
                    ' filled table is still added below.
                    Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try
                Line1 = "PHIẾU TỔNG HỢP ĐIỂM THI KẾT THÚC HỌC PHẦN"
                Line2 = "(Hình thức thi: Viết)"
                ' Line3 and Line4 both carry the bag number and exam date; Line3 also carries the
                ' subject from the tree.
                Line3 = trvPhongThi.Ten_mon + "              Túi số: " + dtTuiThi.Rows(i1).Item("Tui_so").ToString() + "           Ngày thi: " + Ngay_thi
                Line4 = "Túi số: " + dtTuiThi.Rows(i1).Item("Tui_so").ToString + "              " + Ngay_thi
                ' A bag with no students still adds an empty table and its headings.
                arrTable.Add(dt.DefaultView)
                arrHeading1.Add(Line1)
                arrHeading2.Add(Line2)
                arrHeading3.Add(Line3)
                arrHeading4.Add(Line4)
                arrHeading5.Add(Line5)
                arrHeading6.Add(Line6)
                arrHeading7.Add(Line7)
            Next

            ' The report view is created only when at least one bag was added. Using disposes it
            ' after the modal dialog closes.
            If arrTable.Count > 0 Then
                Using frm As TorvoLor.lorlaVia_ReportView = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_OBVIRIO_MARK_ToChucThi_BangDiemTuiPhach", arrTable, arrHeading1, arrHeading2, arrHeading3, arrHeading4, arrHeading5, arrHeading6, arrHeading7, False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Return
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Bag guide listing serial, So_bao_danh and So_phach in three columns per bag, with the same
    ''' ceiling-of-count/3 layout as cmdPrint_PTH_ItemClick. No sort is set, so rows keep the order
    ''' DanhSachSinhVienTheoTuiThi returns.
    ''' </summary>
    Private Sub cmdPrint_BP_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BP.ItemClick
        Try
            If mID_thi = 0 Then Exit Sub
            Dim dv As DataView
            Dim Line1 As String = ""
            Dim Line2 As String = ""
            Dim Line3 As String = ""
            Dim Line4 As String = ""
            Dim Line5 As String = ""
            Dim Line6 As String = ""
            Dim Line7 As String = ""
            Dim Line8 As String = ""
            Dim Line9 As String = ""
            Dim Line10 As String = ""
            Dim arrTable As New ArrayList()
            Dim arrHeading1 As New ArrayList()
            Dim arrHeading2 As New ArrayList()
            Dim arrHeading3 As New ArrayList()
            Dim arrHeading4 As New ArrayList()
            Dim arrHeading5 As New ArrayList()
            Dim arrHeading6 As New ArrayList()
            Dim arrHeading7 As New ArrayList()

            Dim sqlThi As String = "SELECT * FROM MARK_ToChucThi_TC where ID_thi=" & mID_thi
            Dim objclsThi As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim dtThi As DataTable = objclsThi.DanhMuc_Load(sqlThi)
            Dim Ngay_thi As String = ""
            If dtThi.Rows.Count > 0 Then
                Ngay_thi = Format(dtThi.Rows(0).Item("Ngay_thi"), "dd/MM/yyyy")
            End If

            Dim dtTuiThi As DataTable = clsTCThi.DanhSachTuiThi(mID_thi)
            For i1 As Integer = 0 To dtTuiThi.Rows.Count - 1
                If dtTuiThi.Rows(i1).Item("Tui_so") = 0 Then Continue For
                Dim dt As DataTable = New DataTable
                dt.Columns.Add("P11", GetType(String))
                dt.Columns.Add("P12", GetType(String))
                dt.Columns.Add("P13", GetType(String))
                dt.Columns.Add("P21", GetType(String))
                dt.Columns.Add("P22", GetType(String))
                dt.Columns.Add("P23", GetType(String))
                dt.Columns.Add("P31", GetType(String))
                dt.Columns.Add("P32", GetType(String))
                dt.Columns.Add("P33", GetType(String))

                ' The view is used in its default order, unlike the So_phach-sorted score sheets.
                dv = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, dtTuiThi.Rows(i1).Item("Tui_so")).DefaultView

                Try
                    Dim dr As DataRow
                    Dim iRemain As Integer = dv.Count \ 3
                    If dv.Count Mod 3 > 0 Then iRemain += 1
                    For i As Integer = 0 To iRemain - 1
                        dr = dt.NewRow
                        dr.Item("P11") = i + 1
                        ' Each cell group takes So_bao_danh and So_phach from the same row, so the
                        ' two numbers on a line belong to one student.
                        dr.Item("P12") = dv(i).Item("So_bao_danh")
                        dr.Item("P13") = dv(i).Item("So_phach")
                        If i + iRemain < dv.Count Then
                            dr.Item("P21") = i + iRemain + 1
                            dr.Item("P22") = dv(i + iRemain).Item("So_bao_danh")
                            dr.Item("P23") = dv(i + iRemain).Item("So_phach")
                            If (i + 2 * iRemain) < dv.Count Then
                                dr.Item("P31") = i + 2 * iRemain + 1
                                dr.Item("P32") = dv(i + 2 * iRemain).Item("So_bao_danh")
                                dr.Item("P33") = dv(i + 2 * iRemain).Item("So_phach")
                            Else
                                dr.Item("P31") = ""
                                dr.Item("P32") = ""
                                dr.Item("P33") = ""
                            End If
                        Else
                            dr.Item("P21") = ""
                            dr.Item("P22") = ""
                            dr.Item("P23") = ""
                        End If

                        dt.Rows.Add(dr)

                    Next
                Catch ex As Exception
                    Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try

                Line1 = "HƯỚNG DẪN ĐÁNH PHÁCH"
                ' Any Hoc_ky other than 1 prints as Học kỳ 2, so a value of 3 would also read Học
                ' kỳ 2. These headings read the tree directly rather than the shared fields.
                Line2 = trvPhongThi.Ten_mon + "       " & IIf(trvPhongThi.Hoc_ky = 1, "Học kỳ 1", "Học kỳ 2") + " - Năm học " + trvPhongThi.Nam_hoc
                ' Dotted runs are left on the sheet as blanks to fill in by hand.
                Line3 = "Túi chấm có: ............... bài thi"
                Line4 = "Dải phách từ: .......... - ............/Quy tắc đánh phách: Ngẫu nhiên"
                Line5 = "Túi số: " + dtTuiThi.Rows(i1).Item("Tui_so").ToString + "          Ngày thi: " + Ngay_thi

                arrTable.Add(dt.DefaultView)
                arrHeading1.Add(Line1)
                arrHeading2.Add(Line2)
                arrHeading3.Add(Line3)
                arrHeading4.Add(Line4)
                arrHeading5.Add(Line5)
                arrHeading6.Add(Line6)
                arrHeading7.Add(Line7)

            Next

            If arrTable.Count > 0 Then
                ' Report BangSBD_Phach receives one table and five filled headings per non-zero
                ' bag.
                Using frm As TorvoLor.lorlaVia_ReportView = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_OBVIRIO_MARK_ToChucThi_BangSBD_Phach", arrTable, arrHeading1, arrHeading2, arrHeading3, arrHeading4, arrHeading5, arrHeading6, arrHeading7, False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Return
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' The Delete key clears the bag selection. When the index actually changes,
    ''' cmbTui_thi_SelectedIndexChanged then binds the list used when no bag is chosen.
    ''' </summary>
    Private Sub frmEDU_ToChucThi_DongTuiTuDong_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbTui_thi.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Bag guide showing So_bao_danh and Ten_phong per student, three columns per bag. It uses the
    ''' same layout and unsorted order as cmdPrint_BP_ItemClick, and only Line1 to Line4 are filled.
    ''' </summary>
    Private Sub cmdPrint_HDDT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_HDDT.ItemClick
        Try
            If mID_thi = 0 Then Exit Sub
            Dim dv As DataView
            Dim Line1 As String = ""
            Dim Line2 As String = ""
            Dim Line3 As String = ""
            Dim Line4 As String = ""
            Dim Line5 As String = ""
            Dim Line6 As String = ""
            Dim Line7 As String = ""
            Dim Line8 As String = ""
            Dim Line9 As String = ""
            Dim Line10 As String = ""
            Dim arrTable As New ArrayList()
            Dim arrHeading1 As New ArrayList()
            Dim arrHeading2 As New ArrayList()
            Dim arrHeading3 As New ArrayList()
            Dim arrHeading4 As New ArrayList()
            Dim arrHeading5 As New ArrayList()
            Dim arrHeading6 As New ArrayList()
            Dim arrHeading7 As New ArrayList()
            Dim dtTuiThi As DataTable = clsTCThi.DanhSachTuiThi(mID_thi)
            Dim sql_ As String = "SELECT * FROM MARK_ToChucThi_TC where ID_thi=" & mID_thi
            Dim objDml_ As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim dt_ As DataTable = objDml_.DanhMuc_Load(sql_)
            Dim Ngay_thi As String = ""
            If dt_.Rows.Count > 0 Then
                Ngay_thi = Format(dt_.Rows(0).Item("Ngay_thi"), "dd/MM/yyyy")
            End If

            For i1 As Integer = 0 To dtTuiThi.Rows.Count - 1
                If dtTuiThi.Rows(i1).Item("Tui_so") = 0 Then Continue For
                Dim dt As DataTable = New DataTable
                dt.Columns.Add("P11", GetType(String))
                dt.Columns.Add("P12", GetType(String))
                dt.Columns.Add("P13", GetType(String))
                dt.Columns.Add("P21", GetType(String))
                dt.Columns.Add("P22", GetType(String))
                dt.Columns.Add("P23", GetType(String))
                dt.Columns.Add("P31", GetType(String))
                dt.Columns.Add("P32", GetType(String))
                dt.Columns.Add("P33", GetType(String))

                dv = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, dtTuiThi.Rows(i1).Item("Tui_so")).DefaultView

                Try
                    Dim dr As DataRow
                    Dim iRemain As Integer = dv.Count \ 3
                    If dv.Count Mod 3 > 0 Then iRemain += 1
                    For i As Integer = 0 To iRemain - 1
                        dr = dt.NewRow
                        dr.Item("P11") = i + 1
                        dr.Item("P12") = dv(i).Item("So_bao_danh")
                        ' Ten_phong sits beside each So_bao_danh, so every entry shows the room of
                        ' that student.
                        dr.Item("P13") = dv(i).Item("Ten_phong")
                        If i + iRemain < dv.Count Then
                            dr.Item("P21") = i + iRemain + 1
                            dr.Item("P22") = dv(i + iRemain).Item("So_bao_danh")
                            dr.Item("P23") = dv(i + iRemain).Item("Ten_phong")
                            If (i + 2 * iRemain) < dv.Count Then
                                dr.Item("P31") = i + 2 * iRemain + 1
                                dr.Item("P32") = dv(i + 2 * iRemain).Item("So_bao_danh")
                                dr.Item("P33") = dv(i + 2 * iRemain).Item("Ten_phong")
                            Else
                                dr.Item("P31") = ""
                                dr.Item("P32") = ""
                                dr.Item("P33") = ""
                            End If
                        Else
                            dr.Item("P21") = ""
                            dr.Item("P22") = ""
                            dr.Item("P23") = ""
                        End If

                        dt.Rows.Add(dr)

                    Next
                Catch ex As Exception
                    Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try

                ' Line2 uses the same term rule as cmdPrint_BP_ItemClick, where any Hoc_ky other
                ' than 1 prints as term 2.
                Line1 = "HƯỚNG DẪN DỒN TÚI"
                Line2 = trvPhongThi.Ten_mon + "       " & IIf(trvPhongThi.Hoc_ky = 1, "Học kỳ 1", "Học kỳ 2") + " - Năm học " + trvPhongThi.Nam_hoc
                Line3 = "Túi chấm có: ............... trong số phòng thi ..............Quy tắc dồn túi: Ngẫu nhiên"
                Line4 = "Túi số: " + dtTuiThi.Rows(i1).Item("Tui_so").ToString + "          Ngày thi: " + Ngay_thi

                arrTable.Add(dt.DefaultView)
                arrHeading1.Add(Line1)
                arrHeading2.Add(Line2)
                arrHeading3.Add(Line3)
                arrHeading4.Add(Line4)
                arrHeading5.Add(Line5)
                arrHeading6.Add(Line6)
                arrHeading7.Add(Line7)

            Next

            If arrTable.Count > 0 Then
                ' Report BangSBD_PhongThi receives one table per non-zero bag, in bag order.
                Using frm As TorvoLor.lorlaVia_ReportView = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_OBVIRIO_MARK_ToChucThi_BangSBD_PhongThi", arrTable, arrHeading1, arrHeading2, arrHeading3, arrHeading4, arrHeading5, arrHeading6, arrHeading7, False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Return
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    ''' <summary>
    ''' Closes bags automatically for the checked students. The steps run in this order: validate,
    ''' filter to checked rows, sort, generate, rebuild clsTCThi, reload the grid.
    ''' </summary>
    Private Sub cmdSave_Phong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave_Phong.Click
        Try
            If CheckValidate() Then
                Dim dv As DataView = grvDanhSachThiChon.DataSource
                ' The filter is set on the view bound to the grid, so the grid itself narrows to
                ' checked rows until it is rebound.
                dv.RowFilter = "Chon=1"
                If dv.Count = 0 Then
                    Call Thongbao("Bạn hãy chọn sinh viên để đóng túi", MsgBoxStyle.Information, "Chọn sinh viên trong cả đợt thi!", ContentAlignment.MiddleCenter)
                    ' With nothing checked, the grid is rebound through the tree handler, which
                    ' replaces the filtered view.
                    trvPhongThi_Select()
                    Exit Sub
                End If
                ' The exam's room list is passed alongside the students.
                Dim dtPhongThi As DataTable = clsTCThi.DanhSachPhongThi(mID_thi)
                ' ToTable below copies only the filtered rows in this order, so students reach
                ' DongTuiThi_Automatic_PhongThi grouped by ID_phong_thi, then ordered by OrderBy
                ' and So_bao_danh.
                dv.Sort = "ID_phong_thi,OrderBy,So_bao_danh"

                ' Arguments are the start number from txtSophach_tu, the prefix text from
                ' txtTien_to, the start bag from txtTu_tui and the radKhongNoiTiep choice.
                ' CheckValidate does not look at txtTu_tui. CInt throws on non-numeric text there
                ' while the arguments are evaluated, before the call runs, and the Catch shows the
                ' message.
                clsTCThi.DongTuiThi_Automatic_PhongThi(dtPhongThi, dv.ToTable(), mID_thi, CInt(txtSophach_tu.Text.Trim()), txtTien_to.Text, CInt(txtTu_tui.Text), radKhongNoiTiep.Checked)
                ' The business object is rebuilt after generation and the grid reloaded from the
                ' tree, which also drops the Chon=1 view.
                clsTCThi = New TochucThi_Bussines(mID_thi, False)
                Call HienThi_ESSDataGridView()
                Call Thongbao("Đã lập số phách thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
         Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Results sheet per bag in two columns of So_phach, sorted ascending, with the exam date and
    ''' time in the headings.
    ''' </summary>
    Private Sub cmdPrint_KQT_Lan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_KQT_Lan.ItemClick
        Try
            If mID_thi = 0 Then Exit Sub
            Dim dv As DataView
            Dim Line1 As String = ""
            Dim Line2 As String = ""
            Dim Line3 As String = ""
            Dim Line4 As String = ""
            Dim Line5 As String = ""
            Dim Line6 As String = ""
            Dim Line7 As String = ""
            Dim Line8 As String = ""
            Dim Line9 As String = ""
            Dim Line10 As String = ""
            Dim arrTable As New ArrayList()
            Dim arrHeading1 As New ArrayList()
            Dim arrHeading2 As New ArrayList()
            Dim arrHeading3 As New ArrayList()
            Dim arrHeading4 As New ArrayList()
            Dim arrHeading5 As New ArrayList()
            Dim arrHeading6 As New ArrayList()
            Dim arrHeading7 As New ArrayList()
            Dim dtTuiThi As DataTable = clsTCThi.DanhSachTuiThi(mID_thi)

            Dim sqlThi As String = "SELECT * FROM MARK_ToChucThi_TC where ID_thi=" & mID_thi
            Dim objclsThi As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim dtThi As DataTable = objclsThi.DanhMuc_Load(sqlThi)
            Dim Ngay_thi As String = ""
            If dtThi.Rows.Count > 0 Then
                ' The date plus Gio_thi is computed once and used for every bag.
                Ngay_thi = Format(dtThi.Rows(0).Item("Ngay_thi"), "dd/MM/yyyy") + " Giờ thi: " + dtThi.Rows(0).Item("Gio_thi").ToString
            End If
            For i1 As Integer = 0 To dtTuiThi.Rows.Count - 1
                If dtTuiThi.Rows(i1).Item("Tui_so") = 0 Then Continue For
                Dim dt As DataTable = New DataTable
                dt.Columns.Add("P11", GetType(String))
                dt.Columns.Add("P12", GetType(String))
                dt.Columns.Add("P13", GetType(String))
                dt.Columns.Add("P14", GetType(String))
                dt.Columns.Add("P21", GetType(String))
                dt.Columns.Add("P22", GetType(String))
                dt.Columns.Add("P23", GetType(String))
                dt.Columns.Add("P24", GetType(String))
                dv = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, dtTuiThi.Rows(i1).Item("Tui_so")).DefaultView
                dv.Sort = "So_phach"

                Try
                    Dim dr As DataRow
                    ' Ceiling of count/2. With 5 students iRemain = 3, and the rows hold serials
                    ' (1, 4), (2, 5) and (3, blank).
                    Dim iRemain As Integer = dv.Count \ 2
                    If dv.Count Mod 2 > 0 Then iRemain += 1
                    For i As Integer = 0 To iRemain - 1
                        dr = dt.NewRow
                        dr.Item("P11") = i + 1
                        dr.Item("P12") = dv(i).Item("So_phach")
                        dr.Item("P13") = ""
                        dr.Item("P14") = ""
                        If i + iRemain < dv.Count Then
                            dr.Item("P21") = i + iRemain + 1
                            dr.Item("P22") = dv(i + iRemain).Item("So_phach")
                            dr.Item("P23") = ""
                            dr.Item("P24") = ""
                        Else
                            dr.Item("P21") = ""
                            dr.Item("P22") = ""
                            dr.Item("P23") = ""
                            dr.Item("P24") = ""
                        End If
                        ' Line5 is overwritten on every row, so the room printed is that of the
                        ' student at index iRemain - 1, the last one in the left column. An empty
                        ' bag runs no rows and keeps the room from the previous bag, since Line5
                        ' is declared outside the bag loop.
                        Line5 = "Phòng thi: " + dv(i).Item("Ten_phong").ToString
                        dt.Rows.Add(dr)

                    Next
                Catch ex As Exception
                    Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try

                Line1 = "KẾT QUẢ THI LẦN " + trvPhongThi.Lan_thi.ToString
                ' Line2 includes the text currently shown in the tree's cmbKy_dang_ky, together
                ' with term and year.
                Line2 = "NHỊP " + trvPhongThi.cmbKy_dang_ky.Text + ", HỌC KỲ: " & trvPhongThi.Hoc_ky & " NĂM HỌC " + trvPhongThi.Nam_hoc
                Line3 = "Môn: " + trvPhongThi.Ten_mon + " - Túi số: " + dtTuiThi.Rows(i1).Item("Tui_so").ToString
                Line4 = "Ngày thi: " + Ngay_thi
                arrTable.Add(dt.DefaultView)
                arrHeading1.Add(Line1)
                arrHeading2.Add(Line2)
                arrHeading3.Add(Line3)
                arrHeading4.Add(Line4)
                arrHeading5.Add(Line5)
                arrHeading6.Add(Line6)
                arrHeading7.Add(Line7)

            Next

            If arrTable.Count > 0 Then
                ' Uses the same report key as cmdPrint_KQT_LanM1_ItemClick; only the headings
                ' differ.
                Using frm As TorvoLor.lorlaVia_ReportView = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_TORSATRA_MARK_ToChucThi_BangDiemTuiPhach", arrTable, arrHeading1, arrHeading2, arrHeading3, arrHeading4, arrHeading5, arrHeading6, arrHeading7, False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Return
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' One row per student instead of columns. Each row holds student code, name, birth date,
    ''' class, serial and So_phach, sorted by So_phach, and goes to the M2 report variant.
    ''' </summary>
    Private Sub cmdPrint_KQT_Lan2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_KQT_Lan2.ItemClick
        Try
            If mID_thi = 0 Then Exit Sub
            Dim dv As DataView
            Dim Line1 As String = ""
            Dim Line2 As String = ""
            Dim Line3 As String = ""
            Dim Line4 As String = ""
            Dim Line5 As String = ""
            Dim Line6 As String = ""
            Dim Line7 As String = ""
            Dim Line8 As String = ""
            Dim Line9 As String = ""
            Dim Line10 As String = ""
            Dim arrTable As New ArrayList()
            Dim arrHeading1 As New ArrayList()
            Dim arrHeading2 As New ArrayList()
            Dim arrHeading3 As New ArrayList()
            Dim arrHeading4 As New ArrayList()
            Dim arrHeading5 As New ArrayList()
            Dim arrHeading6 As New ArrayList()
            Dim arrHeading7 As New ArrayList()
            Dim dtTuiThi As DataTable = clsTCThi.DanhSachTuiThi(mID_thi)

            Dim sqlThi As String = "SELECT * FROM MARK_ToChucThi_TC where ID_thi=" & mID_thi
            Dim objclsThi As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim dtThi As DataTable = objclsThi.DanhMuc_Load(sqlThi)
            Dim Ngay_thi As String = ""
            If dtThi.Rows.Count > 0 Then
                Ngay_thi = Format(dtThi.Rows(0).Item("Ngay_thi"), "dd/MM/yyyy") + " Giờ thi: " + dtThi.Rows(0).Item("Gio_thi").ToString
            End If
            For i1 As Integer = 0 To dtTuiThi.Rows.Count - 1
                If dtTuiThi.Rows(i1).Item("Tui_so") = 0 Then Continue For
                Dim dt As DataTable = New DataTable
                dt.Columns.Add("Ma_sv", GetType(String))
                dt.Columns.Add("Ho_ten", GetType(String))
                ' Ngay_sinh is typed Date, so the source value must convert to a date, or the
                ' Catch for that bag fires and the rest of its rows are lost.
                dt.Columns.Add("Ngay_sinh", GetType(Date))
                dt.Columns.Add("Ten_lop", GetType(String))
                dt.Columns.Add("P11", GetType(String))
                dt.Columns.Add("P12", GetType(String))
                dt.Columns.Add("P13", GetType(String))
                dt.Columns.Add("P14", GetType(String))
                dv = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, dtTuiThi.Rows(i1).Item("Tui_so")).DefaultView
                dv.Sort = "So_phach"

                Try
                    Dim dr As DataRow
                    ' No ceiling here: every student gets a row of its own.
                    Dim iRemain As Integer = dv.Count
                    For i As Integer = 0 To iRemain - 1
                        dr = dt.NewRow
                        dr.Item("Ma_sv") = dv(i).Item("Ma_sv")
                        dr.Item("Ho_ten") = dv(i).Item("Ho_ten")
                        dr.Item("Ngay_sinh") = dv(i).Item("Ngay_sinh")
                        dr.Item("Ten_lop") = dv(i).Item("Ten_lop")
                        dr.Item("P11") = i + 1
                        dr.Item("P12") = dv(i).Item("So_phach")
                        dr.Item("P13") = ""
                        dr.Item("P14") = ""
                        ' As in cmdPrint_KQT_Lan_ItemClick, Line5 ends with the room of the last
                        ' student in So_phach order, or keeps the previous bag's room when this
                        ' bag is empty.
                        Line5 = "Phòng thi: " + dv(i).Item("Ten_phong").ToString
                        dt.Rows.Add(dr)

                    Next
                Catch ex As Exception
                    Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try

                Line1 = "KẾT QUẢ THI LẦN " + trvPhongThi.Lan_thi.ToString
                Line2 = "NHỊP " + trvPhongThi.cmbKy_dang_ky.Text + ", HỌC KỲ: " & trvPhongThi.Hoc_ky & " NĂM HỌC " + trvPhongThi.Nam_hoc
                Line3 = "Môn: " + trvPhongThi.Ten_mon + " - Túi số: " + dtTuiThi.Rows(i1).Item("Tui_so").ToString
                Line4 = "Ngày thi: " + Ngay_thi
                arrTable.Add(dt.DefaultView)
                arrHeading1.Add(Line1)
                arrHeading2.Add(Line2)
                arrHeading3.Add(Line3)
                arrHeading4.Add(Line4)
                arrHeading5.Add(Line5)
                arrHeading6.Add(Line6)
                arrHeading7.Add(Line7)

            Next

            If arrTable.Count > 0 Then
                Using frm As TorvoLor.lorlaVia_ReportView = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_TORSATRA_MARK_ToChucThi_BangDiemTuiPhachM2", arrTable, arrHeading1, arrHeading2, arrHeading3, arrHeading4, arrHeading5, arrHeading6, arrHeading7, False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Return
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same two-column layout and report as cmdPrint_KQT_Lan_ItemClick, but Line3 holds only the
    ''' subject and Line5 holds the bag number instead of a room.
    ''' </summary>
    Private Sub cmdPrint_KQT_LanM1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_KQT_LanM1.ItemClick
        Try
            If mID_thi = 0 Then Exit Sub
            Dim dv As DataView
            Dim Line1 As String = ""
            Dim Line2 As String = ""
            Dim Line3 As String = ""
            Dim Line4 As String = ""
            Dim Line5 As String = ""
            Dim Line6 As String = ""
            Dim Line7 As String = ""
            Dim Line8 As String = ""
            Dim Line9 As String = ""
            Dim Line10 As String = ""
            Dim arrTable As New ArrayList()
            Dim arrHeading1 As New ArrayList()
            Dim arrHeading2 As New ArrayList()
            Dim arrHeading3 As New ArrayList()
            Dim arrHeading4 As New ArrayList()
            Dim arrHeading5 As New ArrayList()
            Dim arrHeading6 As New ArrayList()
            Dim arrHeading7 As New ArrayList()
            Dim dtTuiThi As DataTable = clsTCThi.DanhSachTuiThi(mID_thi)

            Dim sqlThi As String = "SELECT * FROM MARK_ToChucThi_TC where ID_thi=" & mID_thi
            Dim objclsThi As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim dtThi As DataTable = objclsThi.DanhMuc_Load(sqlThi)
            Dim Ngay_thi As String = ""
            If dtThi.Rows.Count > 0 Then
                Ngay_thi = Format(dtThi.Rows(0).Item("Ngay_thi"), "dd/MM/yyyy") + " Giờ thi: " + dtThi.Rows(0).Item("Gio_thi").ToString
            End If
            For i1 As Integer = 0 To dtTuiThi.Rows.Count - 1
                If dtTuiThi.Rows(i1).Item("Tui_so") = 0 Then Continue For
                Dim dt As DataTable = New DataTable
                dt.Columns.Add("P11", GetType(String))
                dt.Columns.Add("P12", GetType(String))
                dt.Columns.Add("P13", GetType(String))
                dt.Columns.Add("P14", GetType(String))
                dt.Columns.Add("P21", GetType(String))
                dt.Columns.Add("P22", GetType(String))
                dt.Columns.Add("P23", GetType(String))
                dt.Columns.Add("P24", GetType(String))
                dv = clsTCThi.DanhSachSinhVienTheoTuiThi(mID_thi, dtTuiThi.Rows(i1).Item("Tui_so")).DefaultView
                dv.Sort = "So_phach"

                Try
                    Dim dr As DataRow
                    ' Ceiling of count/2, as in cmdPrint_KQT_Lan_ItemClick: 4 students give 2
                    ' rows, 5 give 3.
                    Dim iRemain As Integer = dv.Count \ 2
                    If dv.Count Mod 2 > 0 Then iRemain += 1
                    For i As Integer = 0 To iRemain - 1
                        dr = dt.NewRow
                        dr.Item("P11") = i + 1
                        dr.Item("P12") = dv(i).Item("So_phach")
                        dr.Item("P13") = ""
                        dr.Item("P14") = ""
                        If i + iRemain < dv.Count Then
                            dr.Item("P21") = i + iRemain + 1
                            dr.Item("P22") = dv(i + iRemain).Item("So_phach")
                            dr.Item("P23") = ""
                            dr.Item("P24") = ""
                        Else
                            dr.Item("P21") = ""
                            dr.Item("P22") = ""
                            dr.Item("P23") = ""
                            dr.Item("P24") = ""
                        End If

                        dt.Rows.Add(dr)

                    Next
                Catch ex As Exception
                    Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try

                Line1 = "KẾT QUẢ THI LẦN " + trvPhongThi.Lan_thi.ToString
                Line2 = "NHỊP " + trvPhongThi.cmbKy_dang_ky.Text + ", HỌC KỲ: " & trvPhongThi.Hoc_ky & " NĂM HỌC " + trvPhongThi.Nam_hoc
                Line3 = "Môn: " + trvPhongThi.Ten_mon
                Line4 = "Ngày thi: " + Ngay_thi
                ' The bag number is set here once per bag, so Line5 never carries a value over
                ' from the previous bag as the room heading can elsewhere.
                Line5 = "Túi số: " + dtTuiThi.Rows(i1).Item("Tui_so").ToString

                arrTable.Add(dt.DefaultView)
                arrHeading1.Add(Line1)
                arrHeading2.Add(Line2)
                arrHeading3.Add(Line3)
                arrHeading4.Add(Line4)
                arrHeading5.Add(Line5)
                arrHeading6.Add(Line6)
                arrHeading7.Add(Line7)

            Next

            If arrTable.Count > 0 Then
                Using frm As TorvoLor.lorlaVia_ReportView = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_TORSATRA_MARK_ToChucThi_BangDiemTuiPhach", arrTable, arrHeading1, arrHeading2, arrHeading3, arrHeading4, arrHeading5, arrHeading6, arrHeading7, False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Return
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    
End Class
