' Lets the user choose which of five student fields to group graduation statistics by, then builds
' and prints a summary report for the graduation reviews passed to the constructor. Load binds two
' grids: one to a fixed table of candidate fields, and one to an empty copy with the same columns.
' The Add and Remove buttons move checked rows between those two tables, so the grids must be
' loaded first. Save reads the selected grid in its current order to build a grouped SQL aggregate
' query, runs it, and hands the result to the report.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI
Imports ESS.Bussines
Imports ESSConnect

Public Class lorlaVia_LuaChonGroup
    Private _rpt As XtraReport
    ''' <summary>
    ''' Inserted as-is inside the query's IN (...) clause, so it may hold one ID or a
    ''' comma-separated list of IDs.
    ''' </summary>
    Dim _ID_xet_tot_nghiep As String
    Dim _Tieu_de1 As String
    Dim _Tieu_de2 As String
    Public Sub New(ID_xet_tot_nghiep As String,
                       Tieu_de1 As String,
                       Tieu_de2 As String
                      )
        InitializeComponent()
        _ID_xet_tot_nghiep = ID_xet_tot_nghiep
        _Tieu_de1 = Tieu_de1
        _Tieu_de2 = Tieu_de2

    End Sub

    ''' <summary>
    ''' Ten_truong holds the column name that goes into the SQL, and Ten_hien_thi holds the label
    ''' the user sees. Every row starts unchecked.
    ''' </summary>
    Private Sub lorlaVia_SapXepIn_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim _TruongDuLieuSapXepBus As New TruongDuLieuSapXep_Bussines
            Dim Dt As New DataTable
            Dt.Columns.Add("Chon", GetType(Boolean))
            Dt.Columns.Add("Ten_truong")
            Dt.Columns.Add("Ten_hien_thi")
            Dim Dr = Dt.NewRow
            Dr = Dt.NewRow
            Dr("Chon") = False
            Dr("Ten_truong") = "Ten_he"
            Dr("Ten_hien_thi") = "Hệ đào tạo"
            Dt.Rows.Add(Dr)
            Dr = Dt.NewRow
            Dr("Chon") = False
            Dr("Ten_truong") = "Ten_khoa"
            Dr("Ten_hien_thi") = "Khoa"
            Dt.Rows.Add(Dr)
            Dr = Dt.NewRow
            Dr("Chon") = False
            Dr("Ten_truong") = "Chuyen_nganh"
            Dr("Ten_hien_thi") = "Ngành"
            Dt.Rows.Add(Dr)
            Dr = Dt.NewRow
            Dr("Chon") = False
            Dr("Ten_truong") = "Khoa_hoc"
            Dr("Ten_hien_thi") = "Khóa học"
            Dt.Rows.Add(Dr)
            Dr = Dt.NewRow
            Dr("Chon") = False
            Dr("Ten_truong") = "Ten_lop"
            Dr("Ten_hien_thi") = "Khối lớp"
            Dt.Rows.Add(Dr)
            grcDanhSach.DataSource = Dt
            ' Clone copies only the schema, so the selected list starts empty but has the same
            ' three columns, which lets ItemArray copies between the tables line up.
            grcDanhSachChon.DataSource = Dt.Clone()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works in two passes: first it copies every checked row into the selected table, then it
    ''' deletes those rows from the source. A moved row keeps Chon = True, so it arrives already
    ''' checked in the other grid.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            Dim dvDanhSach As DataView
            Dim dvDanhSachChon As DataView
            Dim dr As DataRow
            dvDanhSach = grvDanhSach.DataSource
            dvDanhSachChon = grvDanhSachChon.DataSource
            For i As Integer = 0 To dvDanhSach.Count - 1
                If dvDanhSach(i)("Chon") Then
                    dr = dvDanhSachChon.Table.NewRow
                    dr.ItemArray = dvDanhSach.Table.Rows(i).ItemArray
                    dvDanhSachChon.Table.Rows.Add(dr)
                End If
            Next
            ' Deleting from the highest index down means a removed row never shifts rows still
            ' waiting to be checked. For example, with rows 1 and 3 checked, row 3 goes first and
            ' row 1 is still at index 1.
            For i As Integer = dvDanhSach.Count - 1 To 0 Step -1
                If dvDanhSach(i)("Chon") Then
                    dvDanhSach.Table.Rows(i).Delete()
                End If
            Next
            ' Commits the deletions and additions so both tables hold only current rows before the
            ' next move.
            dvDanhSach.Table.AcceptChanges()
            dvDanhSachChon.Table.AcceptChanges()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of cmdAdd_Click with the roles swapped: the variable names are reused, but the source
    ''' here is the selected grid and the target is the candidate grid.
    ''' </summary>
    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        Try
            Dim dvDanhSach As DataView
            Dim dvDanhSachChon As DataView
            Dim dr As DataRow
            dvDanhSach = grvDanhSachChon.DataSource
            dvDanhSachChon = grvDanhSach.DataSource
            For i As Integer = 0 To dvDanhSach.Count - 1
                If dvDanhSach(i)("Chon") Then
                    dr = dvDanhSachChon.Table.NewRow
                    dr.ItemArray = dvDanhSach.Table.Rows(i).ItemArray
                    dvDanhSachChon.Table.Rows.Add(dr)
                End If
            Next
            For i As Integer = dvDanhSach.Count - 1 To 0 Step -1
                If dvDanhSach(i)("Chon") Then
                    dvDanhSach.Table.Rows(i).Delete()
                End If
            Next
            dvDanhSach.Table.AcceptChanges()
            dvDanhSachChon.Table.AcceptChanges()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLuu_Click(sender As Object, e As EventArgs) Handles btnLuu.Click
        Try
            Dim _DanhSach As DataView = grvDanhSachChon.DataSource
            Dim _SqlGroup As String = ""
            ' Field order follows the selected grid. With Ten_khoa then Ten_lop selected,
            ' _SqlGroup becomes "Ten_khoa,Ten_lop,", and its trailing comma joins the next SELECT
            ' column.
            For i As Integer = 0 To _DanhSach.Count - 1
                If _DanhSach(i)("Ten_truong").ToString() <> "" Then
                    _SqlGroup &= _DanhSach(i)("Ten_truong").ToString() & ","
                End If
            Next
            ' Each SUM(CASE ... THEN 1 END) has no ELSE, so it counts matching rows and yields
            ' NULL in a group where none match.
            Dim _SqlSelect = "SELECT COUNT(A.ID_sv) Tong_so, " & _SqlGroup & "SUM(CASE WHEN B.ID_gioi_tinh=0 THEN 1 END) Nam, SUM(CASE WHEN B.ID_gioi_tinh=1 THEN 1 END) Nu, SUM(CASE WHEN B.ID_Dan_toc <> 27 THEN 1 END) Dan_toc, SUM(CASE WHEN A.ID_xep_loai=1 THEN 1 END) Xuat_sac, SUM(CASE WHEN A.ID_xep_loai=2 THEN 1 END) Gioi, SUM(CASE WHEN A.ID_xep_loai=3 THEN 1 END) Kha, SUM(CASE WHEN A.ID_xep_loai=4 THEN 1 END) Trung_binh From MARK_DanhSachTotNghiep_TC A  JOIN STU_HoSoSinhVien B ON A.ID_sv=b.ID_sv Join STU_DanhSach C ON C.ID_sv=B.ID_sv JOIN STU_Lop D ON D.ID_lop=C.ID_lop Join STU_He E ON E.ID_he=D.ID_he JOIN STU_Khoa F ON F.ID_khoa=D.ID_khoa Join STU_ChuyenNganh G ON G.ID_chuyen_nganh=D.ID_chuyen_nganh INNER JOIN MARK_XetTotNghiep_PhamViSinhVien H On H.ID_SV=A.ID_SV And H.ID_dt=A.ID_dt INNER Join MARK_XetTotNghiep_LanXet I ON I.ID_xet_tot_nghiep=H.ID_xet_tot_nghiep Where I.ID_xet_tot_nghiep IN (" & _ID_xet_tot_nghiep & ")"
            ' With no fields selected, the query has no GROUP BY and returns one overall totals
            ' row.
            If _SqlGroup <> "" Then
                _SqlGroup = _SqlGroup.Substring(0, _SqlGroup.Length - 1)
                _SqlSelect &= " GROUP BY " & _SqlGroup
            End If
            Dim dt As DataTable = Connect.SelectTable(_SqlSelect)
            ' The report receives the query result, both titles, and a separate table copy of the
            ' selected fields.
            Dim rpt As TorvoLor.rpt_ThongKePhanLoaiTotNghiep = New TorvoLor.rpt_ThongKePhanLoaiTotNghiep(dt, _Tieu_de1, _Tieu_de2, _DanhSach.ToTable)
            PrintXtraReport(rpt, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnThoat_Click(sender As Object, e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

End Class
