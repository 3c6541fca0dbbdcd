' Lets the user attach credit classes ("lớp tín chỉ") to an administrative class ("lớp hành
' chính") and register or unregister that class's students in them. The caller passes the
' scheduling and term objects, preselected filter values and room/teacher tables through
' ShowDialog, and the Load handler uses them to fill the cascading filter combos and the left grid
' of available credit classes. Picking a class in the tree view loads the right grid with the
' credit classes already attached to it. The add, remove, register and unregister buttons act on
' checked rows, and each change goes to the database through LopTinChiGanLopHanhChinh_Bussines.
Imports System.Drawing.Drawing2D
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports ESS.Bussines
Imports ESS.Objects
Imports TorvoLor
Imports ESSUtility
Imports System.ComponentModel
Imports DevExpress.XtraGrid

Public Class lorlaVia_LopHocPhanTinChi_GanChoLop
    ''' <summary>
    ''' Overload of the form's ShowDialog that stores every argument in a field before opening the
    ''' form modally. The order matters: the Load event runs inside MyBase.ShowDialog and reads
    ''' these fields, so they must be set first. The base call's DialogResult is discarded; cmdClose
    ''' only sets Tag to 0.
    ''' </summary>
    Public Sub ShowDialog(ByVal plan As Scheduling_Bussines, ByVal clsMonTC As MonTinChi_Bussines, ByVal ID_he As Integer, ByVal Khoa_hoc As Integer, ByVal ID_khoa As Integer, ByVal ID_chuyen_nganh As Integer, ByVal Ky_thu As Integer, ByVal Kien_thuc As Integer, _
                          ByVal dtPhongHoc As DataTable, ByVal dtGiaoVien As DataTable)

        ' Later used for its Ky_dang_ky value, which every load, register and unregister call
        ' receives as the term.
        mclsMonTC = clsMonTC
        ' Supplies DanhSachLopTinChi for the left grid and DanhSachLopTinChiGanLopHanhChinh for
        ' the right grid.
        mus4 = plan
        mID_he = ID_he
        mKhoa_hoc = Khoa_hoc
        mID_khoa = ID_khoa
        mID_chuyen_nganh = ID_chuyen_nganh
        mKy_thu = Ky_thu
        mKien_thuc = Kien_thuc
        ' These two tables become the DataSource of the room and teacher combo columns built in
        ' FormatGridviewLopTinChi.
        mdtPhongHoc = dtPhongHoc
        mdtGiangVien = dtGiaoVien

        MyBase.ShowDialog()

    End Sub
    Dim mclsMonTC As MonTinChi_Bussines
    Dim mus4 As Scheduling_Bussines
    ''' <summary>
    ''' Start as empty tables so the combo columns have a non-null source until ShowDialog replaces
    ''' them.
    ''' </summary>
    Dim mdtPhongHoc As New DataTable
    Dim mdtGiangVien As New DataTable
    ''' <summary>
    ''' Fills the system combo from Lop_Bussines.He_dao_tao and selects the first entry. Selecting
    ''' an entry can raise cmbID_he_SelectedIndexChanged and start the combo cascade. Errors are
    ''' shown to the user rather than rethrown.
    ''' </summary>
    Private Sub LoadComboBox()
        Try
            ' He
            Dim clsLop As New Lop_Bussines(gobjUser.dsID_lop, 0, 1, -1)
            Dim clsDanhMuc As New DanhMuc_Bussines
            Dim dt As New DataTable
            dt = clsLop.He_dao_tao()
            FillCombo(cmbID_he, dt)
            If cmbID_he IsNot Nothing Then cmbID_he.SelectedIndex = 0
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds all columns of a DataGridView for credit-class rows. Each DataPropertyName must
    ''' match a column of the bound table, or that column shows nothing. isReadOnly locks the
    ''' schedule columns (shift, weekday, periods, room, dates). The Chọn checkbox and the teacher
    ''' combo stay editable either way.
    ''' </summary>
    Private Sub FormatGridviewLopTinChi(ByVal grdView As DataGridView, Optional ByVal isReadOnly As Boolean = False)
        Dim dtCaHoc As New DataTable
        Dim clsDanhMuc As New DanhMuc_Bussines
        ' Shift list for the "Ca học" combo: column Ca is stored and Ten_ca is shown.
        dtCaHoc = clsDanhMuc.DanhMuc_Load("PLAN_CaHoc", "Ca", "Ten_ca")

        grdView.ReadOnly = False
        Dim STTCol As New DataGridViewCheckBoxColumn
        With STTCol
            .HeaderText = "Chọn"
            .DataPropertyName = "Chon"
            .Visible = True
            .ReadOnly = False
            ' The checkbox writes 1/0 rather than True/False into Chon. The Chon tests elsewhere
            ' treat the value as a Boolean, so 1 reads as checked.
            .TrueValue = 1
            .FalseValue = 0
            .Width = 50
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        End With
        Dim HoTenCol As New DataGridViewTextBoxColumn
        With HoTenCol
            .HeaderText = "Tên học phần"
            .DataPropertyName = "Ten_mon"
            .Visible = True
            .ReadOnly = True
            .Width = 200
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        Dim ClassCol As New DataGridViewTextBoxColumn
        With ClassCol
            .HeaderText = "Lớp sinh hoạt tín chỉ"
            .DataPropertyName = "Ten_lop_tc"
            .Visible = True
            .ReadOnly = True
            .Width = 180
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        Dim ComboCaCol As New DataGridViewComboBoxColumn
        With ComboCaCol
            .Name = "CaID"
            .DataPropertyName = "CaID"
            .HeaderText = "Ca học"
            .Width = 80
            .ReadOnly = isReadOnly
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            ' An empty NullValue makes a cell whose value is DBNull show blank.
            .DefaultCellStyle.NullValue = ""
            .MaxDropDownItems = 5
            .FlatStyle = FlatStyle.Flat
            .DropDownWidth = 100
            .DataSource = dtCaHoc
            .ValueMember = "Ca"
            .DisplayMember = "Ten_ca"
        End With

        Dim ThuCol As New DataGridViewTextBoxColumn
        With ThuCol
            .HeaderText = "Thứ"
            .DataPropertyName = "Thu"
            .Visible = True
            .ReadOnly = isReadOnly
            .Width = 50
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        Dim TuCol As New DataGridViewTextBoxColumn
        With TuCol
            .HeaderText = "Từ tiết"
            .DataPropertyName = "Tu_tiet"
            .Visible = True
            .ReadOnly = isReadOnly
            .Width = 80
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        Dim DenCol As New DataGridViewTextBoxColumn
        With DenCol
            .HeaderText = "Đến tiết"
            .DataPropertyName = "Den_tiet"
            .Visible = True
            .ReadOnly = isReadOnly
            .Width = 85
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        Dim ComboCol As New DataGridViewComboBoxColumn
        With ComboCol
            .Name = "ID_phong"
            .DataPropertyName = "ID_phong"
            .HeaderText = "Phòng học"
            .ReadOnly = isReadOnly
            .Width = 150
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.NullValue = ""
            .MaxDropDownItems = 20
            .FlatStyle = FlatStyle.Flat
            .DropDownWidth = 150
            .DataSource = mdtPhongHoc
            .ValueMember = "ID_phong"
            .DisplayMember = "Ten_phong"
        End With

        Dim ComboGiaoVienCol As New DataGridViewComboBoxColumn
        With ComboGiaoVienCol
            .Name = "ID_cb"
            .DataPropertyName = "ID_cb"
            .HeaderText = "Giáo viên"
            .ReadOnly = False
            .Width = 200
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.NullValue = ""
            .MaxDropDownItems = 20
            .FlatStyle = FlatStyle.Flat
            .DropDownWidth = 200
            .DataSource = mdtGiangVien
            .ValueMember = "ID_cb"
            .DisplayMember = "Ho_ten"
        End With

        Dim TuNgayCol As New DataGridViewTextBoxColumn
        With TuNgayCol
            .Name = "Tu_ngay"
            .DataPropertyName = "Tu_ngay"
            .HeaderText = "Từ ngày"
            .DefaultCellStyle.Format = "dd/MM/yyyy"
            .Visible = True
            .ReadOnly = isReadOnly
            .Width = 110
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        Dim DenNgayCol As New DataGridViewTextBoxColumn
        With DenNgayCol
            .Name = "Den_ngay"
            .DataPropertyName = "Den_ngay"
            .HeaderText = "Đến ngày"
            .DefaultCellStyle.Format = "dd/MM/yyyy"
            .Visible = True
            .ReadOnly = isReadOnly
            .Width = 110
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        ' Hidden column that keeps the Locked field bound to each row without showing it.
        Dim LockCol As New DataGridViewTextBoxColumn
        With LockCol
            .Name = "Locked"
            .DataPropertyName = "Locked"
            .HeaderText = ""
            .Visible = False
        End With

        With grdView
            ' The columns are cleared first, so calling this method again replaces the set instead
            ' of appending a second copy.
            .Columns.Clear()
            With .Columns
                .Add(STTCol)
                .Add(HoTenCol)
                .Add(ClassCol)
                .Add(ComboCaCol)
                .Add(ThuCol)
                .Add(TuCol)
                .Add(DenCol)
                .Add(ComboCol)
                .Add(ComboGiaoVienCol)
                .Add(TuNgayCol)
                .Add(DenNgayCol)
                .Add(LockCol)
            End With
        End With
    End Sub
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Preselected filter values from ShowDialog. The combo handlers restore them as SelectedValue
    ''' after each reload.
    ''' </summary>
    Dim mID_he, mKhoa_hoc, mID_khoa, mID_chuyen_nganh As Integer

    ''' <summary>
    ''' Builds a DataView RowFilter from every filter combo that has a value, starting from "1=1" so
    ''' each term can be added with " AND ". For example, system 2 and intake 15 give "1=1 AND
    ''' ID_he=2 AND Khoa_hoc=15". Assigning RowFilter replaces any earlier filter, including the one
    ''' set by Fillter_LopTinChi.
    ''' </summary>
    Private Sub Fillter_LopHanhChinh()
        Dim dv As DataView = grvHocPhan.DataSource
        Dim find As String = "1=1"
        If dv IsNot Nothing Then
            If cmbID_he.SelectedValue IsNot Nothing Then find &= " AND ID_he=" & cmbID_he.SelectedValue.ToString
            If cmbKhoa_hoc.SelectedValue IsNot Nothing Then find &= " AND Khoa_hoc=" & cmbKhoa_hoc.SelectedValue.ToString
            If cmbID_khoa.SelectedValue IsNot Nothing Then find &= " AND ID_khoa=" & cmbID_khoa.SelectedValue.ToString
            If cmbID_chuyen_nganh.SelectedValue IsNot Nothing Then find &= " AND ID_chuyen_nganh=" & cmbID_chuyen_nganh.SelectedValue.ToString
            dv.RowFilter = find
        End If
    End Sub
    Private Sub HienThi_ESSLopTinChi()
        Dim dv As DataView
        ' Reloads the available credit classes for the selected system and intake. This binds a
        ' new view to grcHocPhan, so any RowFilter set earlier on the old view is lost.
        dv = mus4.DanhSachLopTinChi(cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue).DefaultView
        grcHocPhan.DataSource = dv
    End Sub
    ''' <summary>
    ''' Filters the available credit classes by scope. In whole-school mode (optTruong) only rows
    ''' with ID_khoa, ID_nganh and ID_chuyen_nganh all 0 remain. Otherwise rows are filtered by
    ''' whichever of faculty and specialisation is selected. With no bound view, the grid's
    ''' DataSource is cleared instead.
    ''' </summary>
    Private Sub Fillter_LopTinChi()
        If grvHocPhan.DataSource IsNot Nothing Then
            Dim dv As DataView
            dv = grvHocPhan.DataSource
            Dim find As String
            find = "1=1"
            If optTruong.Checked = True Then
                find &= " AND ID_khoa=0"
                find &= " AND ID_nganh=0"
                find &= " AND ID_chuyen_nganh=0"
            Else
                If cmbID_khoa.SelectedValue IsNot Nothing Then find &= " AND ID_khoa=" & cmbID_khoa.SelectedValue.ToString
                If cmbID_chuyen_nganh.SelectedValue IsNot Nothing Then find &= " AND ID_chuyen_nganh=" & cmbID_chuyen_nganh.SelectedValue.ToString
            End If
            dv.RowFilter = find
        Else
            grcHocPhan.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Returns True and warns the user if the target view already has the same credit class in the
    ''' same idx_sk slot. It also returns True if the view has the same subject and ID_lop_lt in
    ''' that slot. For example, an existing row (ID_lop_tc 12, idx_sk 0) blocks adding 12/0, but
    ''' allows 12/1. VB's And/Or evaluate both sides, so every compared column must be readable in
    ''' every row.
    ''' </summary>
    Private Function Check_Exist_lop(ByVal dvLopTC As DataView, ByVal ID_lop_tc As Integer, ByVal ID_mon_tc As Integer, ByVal ID_lop_lt As Integer, ByVal idx_sk As Integer) As Boolean
        Dim Idx As Integer
        For Idx = 0 To dvLopTC.Count - 1
            If (dvLopTC(Idx).Item("ID_lop_tc") = ID_lop_tc And dvLopTC(Idx).Item("idx_sk") = idx_sk) Or (dvLopTC(Idx).Item("ID_mon_tc") = ID_mon_tc And dvLopTC(Idx).Item("ID_lop_lt") = ID_lop_lt And dvLopTC(Idx).Item("idx_sk") = idx_sk) Then
                Thongbao("Lớp tín chỉ này đã chọn, bạn chọn lớp học phần khác !")
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns False and warns the user when dr clashes with any row of the view. This is the
    ''' opposite sense to Check_Exist_lop: True here means no clash. A clash needs the same weekday
    ''' (both non-negative), overlapping periods and overlapping date ranges. A negative weekday
    ''' never clashes.
    ''' </summary>
    Private Function Check_TKB(ByVal dvLopTC As DataView, ByVal dr As DataRow) As Boolean
        Dim Idx, day1, day2, period1, period2, DayTiet1, DayTiet2 As Integer
        Dim fromdate1, todate1, fromdate2, todate2 As Date
        day1 = dr("thu")
        period1 = dr("tu_tiet")
        fromdate1 = dr("Tu_ngay")
        todate1 = dr("Den_ngay")
        ' The span is den_tiet − tu_tiet, so den_tiet is treated as exclusive. Periods 1→4 cover
        ' 1..3. A row starting at period 3 overlaps it, but a row starting at period 4 does not.
        DayTiet1 = dr("den_tiet") - dr("tu_tiet")
        For Idx = 0 To dvLopTC.Count - 1
            day2 = dvLopTC(Idx).Item("thu")
            period2 = dvLopTC(Idx).Item("tu_tiet")
            DayTiet2 = dvLopTC(Idx).Item("den_tiet") - dvLopTC(Idx).Item("tu_tiet")
            fromdate2 = dvLopTC(Idx).Item("Tu_ngay")
            todate2 = dvLopTC(Idx).Item("Den_ngay")
            If day1 = day2 And day1 >= 0 And day2 >= 0 Then
                If (period1 >= period2 And period1 <= period2 + DayTiet2 - 1) Or (period2 >= period1 And period2 <= period1 + DayTiet1 - 1) Then
                    ' The dates overlap when any endpoint of one range falls inside the other,
                    ' both ends inclusive. For example, 01/09–30/09 and 30/09–15/10 overlap on
                    ' 30/09.
                    If (fromdate1 >= fromdate2 And fromdate1 <= todate2) Or (todate1 >= fromdate2 And todate1 <= todate2) Or (fromdate2 >= fromdate1 And fromdate2 <= todate1) Or (todate2 >= fromdate1 And todate2 <= todate1) Then
                        Thongbao("Trùng thời khóa biểu với lớp đã chọn !")
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Loads the credit classes attached to one administrative class for a term. The raw table
    ''' passes through the scheduling object before it is bound to the right grid.
    ''' </summary>
    Private Sub HienThi_ESSLopTinChiGanLopHanhChinh(ByVal Ky_dang_ky As Integer, ByVal ID_lop_hc As Integer)
        Dim dv As DataView
        Dim clsMonTC As New LopTinChiGanLopHanhChinh_Bussines
        Dim dt As DataTable
        dt = clsMonTC.HienThi_ESSLopTinChiGanLopHanhChinh(Ky_dang_ky, ID_lop_hc)
        dv = mus4.DanhSachLopTinChiGanLopHanhChinh(dt).DefaultView
        grcHocPhanDangKy.DataSource = dv
    End Sub
    ''' <summary>
    ''' The order of steps matters. The combos are filled first and cmbID_he is then set to the
    ''' caller's system, which can trigger the cascading reloads. The scope option and the faculty
    ''' lock are applied afterwards. Finally the left grid is reloaded and filtered once more.
    ''' </summary>
    Private Sub lorlaVia_LopTinChiGanLopHanhChinh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadComboBox()
        TreeViewLop1.HienThi_ESSTreeView()
        ' Selecting a node in the class tree is routed to grdViewLopHanhChinh_CellClick, which
        ' loads that class's attached credit classes.
        AddHandler TreeViewLop1.TreeNodeSelected_, Sub() grdViewLopHanhChinh_CellClick(TreeViewLop1, EventArgs.Empty)
        cmbID_he.SelectedValue = mID_he
        ' mKien_thuc = 1 selects whole-school scope. optTruong_CheckedChanged then clears and
        ' disables the faculty and specialisation combos.
        If mKien_thuc = 1 Then
            optTruong.Checked = True
        Else
            optKhoa.Checked = True
        End If

        ' A user bound to a faculty cannot pick whole-school scope or another faculty; the faculty
        ' combo is fixed to the caller's faculty.
        If gobjUser.ID_khoa > 0 Then
            optTruong.Enabled = False
            cmbID_khoa.Enabled = False
            cmbID_khoa.SelectedValue = mID_khoa
        End If
        Dim clsLop As New Lop_Bussines(0, 1, -1)
        Dim dtLop = clsLop.Danh_sach_lop_dang_hoc
        HienThi_ESSLopTinChi()
        Fillter_LopHanhChinh()

        Loader = True
    End Sub

    Private Sub lorlaVia_LopTinChiGanLopHanhChinh_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        ' Paints a vertical gradient (90°) between the two shared background colours over the
        ' whole form. The brush is disposed after each paint.
        Dim gbrBg As Brush = New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(gbrBg, 0, 0, Me.Width, Me.Height)
        gbrBg.Dispose()
    End Sub

    Private Sub lorlaVia_LopTinChiGanLopHanhChinh_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Passes the Delete key to the shared HandleCombo_Delkey helper along with this form.
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the intake combo with the distinct intakes in STU_Lop for the chosen system. A
    ''' non-positive value removes the system condition. It then restores the caller's intake and
    ''' refreshes both the filter and the left grid.
    ''' </summary>
    Private Sub cmbID_he_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_he.SelectedIndexChanged
        Try
            Dim dt As DataTable
            Dim clsDanhMuc As New DanhMuc_Bussines
            Dim find As String
            find = "1=1"
            ' The value goes through CInt before being concatenated, so only an integer can reach
            ' the SQL text.
            If cmbID_he.SelectedValue > 0 Then find += " And ID_he=" & CInt(cmbID_he.SelectedValue)
            dt = clsDanhMuc.LoadDanhMuc("Select distinct Khoa_hoc,Khoa_hoc Khoa_hoc1 from  STU_Lop where " & find)
            FillCombo(cmbKhoa_hoc, dt)
            If cmbKhoa_hoc.Items.Count > 0 Then cmbKhoa_hoc.SelectedValue = mKhoa_hoc
            Fillter_LopHanhChinh()
            HienThi_ESSLopTinChi()
            Fillter_LopTinChi()
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Cascade step two: the faculty list is limited to faculties that have classes of the chosen
    ''' system and intake. The caller's faculty is then reselected.
    ''' </summary>
    Private Sub cmbKhoa_hoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKhoa_hoc.SelectedIndexChanged
        Try
            Dim dt As DataTable
            Dim clsDanhMuc As New DanhMuc_Bussines
            Dim find As String
            find = "1=1"
            If cmbID_he.SelectedValue > 0 Then find += " And l.ID_he=" & CInt(cmbID_he.SelectedValue)
            If cmbKhoa_hoc.SelectedValue > 0 Then find += " And l.Khoa_hoc=" & CInt(cmbKhoa_hoc.SelectedValue)
            dt = clsDanhMuc.LoadDanhMuc("Select distinct l.ID_khoa, Ten_khoa from  STU_Lop l inner join STU_Khoa k ON l.ID_khoa=k.ID_khoa where " & find)
            FillCombo(cmbID_khoa, dt)
            If cmbID_khoa.Items.Count > 0 Then cmbID_khoa.SelectedValue = mID_khoa
            Fillter_LopHanhChinh()
            HienThi_ESSLopTinChi()
            Fillter_LopTinChi()
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Cascade step three: fills the specialisation combo from classes that match system, faculty
    ''' and intake. Unlike the two steps above, it only refilters the left grid and does not reload
    ''' it.
    ''' </summary>
    Private Sub cmbID_khoa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_khoa.SelectedIndexChanged
        Try
            Dim dt As DataTable
            Dim clsDanhMuc As New DanhMuc_Bussines
            Dim find As String
            find = "1=1"
            If cmbID_he.SelectedValue > 0 Then find += " And l.ID_he=" & CInt(cmbID_he.SelectedValue)
            If cmbID_khoa.SelectedValue > 0 Then find += " And l.ID_khoa=" & CInt(cmbID_khoa.SelectedValue)
            If cmbKhoa_hoc.SelectedValue > 0 Then find += " And l.Khoa_hoc=" & CInt(cmbKhoa_hoc.SelectedValue)
            dt = clsDanhMuc.LoadDanhMuc("Select distinct cn.ID_chuyen_nganh,cn.Chuyen_nganh from  STU_Lop l inner join STU_ChuyenNganh cn On l.ID_chuyen_nganh=cn.ID_chuyen_nganh where " & find)
            FillCombo(Me.cmbID_chuyen_nganh, dt)
            If cmbID_chuyen_nganh.Items.Count > 0 Then cmbID_chuyen_nganh.SelectedValue = mID_chuyen_nganh
            Fillter_LopHanhChinh()
            Fillter_LopTinChi()
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Changing the specialisation only refilters the left grid.
    ''' </summary>
    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_chuyen_nganh.SelectedIndexChanged
        Fillter_LopHanhChinh()
        Fillter_LopTinChi()
    End Sub
    ''' <summary>
    ''' mID_lop_hc holds the administrative class picked in the tree. The add and remove handlers
    ''' write under this id.
    ''' </summary>
    Dim mID_lop_hc, mKy_thu, mKien_thuc As Integer

    ''' <summary>
    ''' Runs from the tree's node-selected event, not from a grid. The tree's ID_lop_list string is
    ''' stored into the Integer field, so it must convert to a single number.
    ''' </summary>
    Private Sub grdViewLopHanhChinh_CellClick(sender As Object, e As EventArgs)
        Try
            If TreeViewLop1.ID_lop_list = "" Then Return
            Dim dv As DataView = grvHocPhan.DataSource


            mID_lop_hc = TreeViewLop1.ID_lop_list
            HienThi_ESSLopTinChiGanLopHanhChinh(mclsMonTC.Ky_dang_ky, mID_lop_hc)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies each checked row of the left grid into the right grid, skipping rows that fail the
    ''' duplicate or timetable-clash check. Each accepted row is also written to the database for
    ''' the current class. Accepted rows are added to dvTinChi before the next row is checked. So
    ''' two checked rows in one batch that clash with each other are also caught; the second is
    ''' rejected.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            If TreeViewLop1.ID_lop_list = "" Then Return
            Dim Ten_lop_tc As String = ""
            Dim clsMonTC As New LopTinChiGanLopHanhChinh_Bussines
            Dim dvMonLop As DataView = grvHocPhan.DataSource
            Dim dvTinChi As DataView = grvHocPhanDangKy.DataSource
            Dim ID_lop_tc, ID_mon_tc, ID_lop_lt, idx_sk As Integer
            For idx = 0 To dvMonLop.Count - 1
                If dvMonLop(idx).Item("Chon") Then
                    ID_lop_tc = dvMonLop(idx).Item("ID_lop_tc")
                    ID_mon_tc = dvMonLop(idx).Item("ID_mon_tc")
                    ID_lop_lt = dvMonLop(idx).Item("ID_lop_lt")
                    idx_sk = dvMonLop(idx).Item("idx_sk")
                    If Check_Exist_lop(dvTinChi, ID_lop_tc, ID_mon_tc, ID_lop_lt, idx_sk) = False Then
                        If Check_TKB(dvTinChi, dvMonLop(idx).Row) Then
                            'Thêm vào trong luoi
                            Dim _dr As DataRow = dvTinChi.Table.NewRow
                            ' Copying the ItemArray only works while both tables have the same
                            ' column layout.
                            _dr.ItemArray = dvMonLop(idx).Row.ItemArray
                            dvTinChi.Table.Rows.Add(_dr)
                            dvMonLop(idx).Item("Chon") = False
                            'Thêm vào trong CSDL
                            clsMonTC.Xoa_ESSLopTinChiGanLopHanhChinh(ID_lop_tc, mID_lop_hc)
                            clsMonTC.ThemMoi_ESSLopTinChiGanLopHanhChinh(ID_lop_tc, mID_lop_hc)
                            Ten_lop_tc += dvMonLop(idx).Item("Ten_lop_tc") & ", "
                        End If
                    End If
                End If
            Next
            ' Commits the added rows so they are no longer marked as new in the right grid's
            ' table.
            dvTinChi.Table.AcceptChanges()
            If Ten_lop_tc.Length > 0 Then
                ' The log line records the user, the class id and title, and the comma-joined
                ' names of the credit classes added.
                Ten_lop_tc = "Người dùng: " & gobjUser.UserName & " - Gán lớp tín chỉ cho lớp hành chính: " & TreeViewLop1.ID_lop_list & " - " & TreeViewLop1.Tieu_de_Lop & ": " & Ten_lop_tc
                SaveLog(LoaiSuKien.Them, Ten_lop_tc)
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Detaches checked credit classes from the current class. For each one it cancels the
    ''' students' registrations for the term and then deletes the link.
    ''' </summary>
    Private Sub btnXoa_ESSClick(sender As Object, e As EventArgs)
        Try
            If TreeViewLop1.ID_lop_list = "" Then Return
            Dim Ten_lop_tc As String = ""
            Dim clsMonTC As New LopTinChiGanLopHanhChinh_Bussines

            Dim dv As DataView = grvHocPhanDangKy.DataSource
            Dim ID_lop_tc As Integer
            ' The loop runs backwards because Delete removes the row from the view. Lower indices
            ' keep pointing at the same rows while higher ones shift.
            For idx = dv.Count - 1 To 0 Step -1
                If dv(idx).Item("Chon") Then
                    Ten_lop_tc += dv(idx).Item("Ten_lop_tc") & ", "
                    ID_lop_tc = dv(idx).Item("ID_lop_tc")

                    'Xoa khoi trong luoi
                    dv.Delete(idx)
                    'Xoa trong CSDL
                    clsMonTC.HuyDangky_LopTinChiGanLopHanhChinh(mclsMonTC.Ky_dang_ky, mID_lop_hc, ID_lop_tc)
                    clsMonTC.Xoa_ESSLopTinChiGanLopHanhChinh(ID_lop_tc, mID_lop_hc)
                End If
            Next
            ' Commits the deletions so the removed rows leave the underlying table.
            dv.Table.AcceptChanges()
            If Ten_lop_tc.Length > 0 Then
                Ten_lop_tc = "Người dùng: " & gobjUser.UserName & " - Hủy gán lớp tín chỉ cho lớp hành chính : " & TreeViewLop1.Tieu_de_Lop & Ten_lop_tc
                SaveLog(LoaiSuKien.Them, Ten_lop_tc)
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Registers the students of the selected tree class in every checked credit class of the right
    ''' grid, after a yes/no prompt. It runs only when the last entry of the intake combo is
    ''' selected. Otherwise it reports that the class has no student list to register.
    ''' </summary>
    Private Sub cmdDangKyTudong_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If cmbKhoa_hoc.SelectedIndex = cmbKhoa_hoc.Items.Count - 1 Then
                If TreeViewLop1.ID_lop_list = "" Then Return
                Dim dv As DataView = grvHocPhanDangKy.DataSource
                Dim clsMonTC As New LopTinChiGanLopHanhChinh_Bussines
                Dim ID_lop_tc As Integer = 0
                Dim check As Boolean = False
                If Thongbao("Bạn muốn đăng ký tự động lớp tín chỉ cho sinh viên của lớp hành chính không?", vbQuestion + vbYesNo) = vbYes Then
                    For idx = 0 To dv.Count - 1
                        If dv(idx).Item("Chon") Then
                            ID_lop_tc = dv(idx).Item("ID_lop_tc")
                            clsMonTC.Dangky_LopTinChiGanLopHanhChinh(mclsMonTC.Ky_dang_ky, TreeViewLop1.ID_lop_list, ID_lop_tc)
                            check = True
                        End If
                    Next
                    ' check is set only when a row was checked, so a run with nothing checked
                    ' shows the "please select" message.
                    If check Then
                        Thongbao("Đăng ký cho sinh viên thành công !")
                    Else
                        Thongbao("Bạn hãy chọn lớp tín chỉ đề đăng ký cho lớp !")
                    End If
                End If
            Else
                Thongbao("Lớp bạn chọn chưa có danh sách sinh viên để đăng ký học theo lớp hành chính")
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Tag = 0
        Close()
    End Sub
    ''' <summary>
    ''' Clearing the combos makes their SelectedValue Nothing, so the filter routines drop the
    ''' faculty and specialisation terms. CheckedChanged also fires when optTruong is unchecked, so
    ''' this runs on that change too.
    ''' </summary>
    Private Sub optTruong_CheckedChanged(sender As Object, e As EventArgs) Handles optTruong.CheckedChanged
        cmbID_khoa.SelectedIndex = -1
        cmbID_chuyen_nganh.SelectedIndex = -1
        cmbID_khoa.Enabled = False
        cmbID_chuyen_nganh.Enabled = False
    End Sub

    Private Sub optKhoa_CheckedChanged(sender As Object, e As EventArgs) Handles optKhoa.CheckedChanged
        cmbID_khoa.Enabled = True
        cmbID_chuyen_nganh.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets Chon on every row of the right grid to the checkbox state. The loop runs only over rows
    ''' visible in the view.
    ''' </summary>
    Private Sub optAll2_CheckedChanged(sender As Object, e As EventArgs) Handles optAll2.CheckedChanged
        Try
            Dim dv As DataView
            Dim idx As Integer = 0
            Dim clsMonTC As New LopTinChiGanLopHanhChinh_Bussines
            dv = grvHocPhanDangKy.DataSource
            For idx = dv.Count - 1 To 0 Step -1
                dv(idx).Item("Chon") = optAll2.Checked
            Next
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' After one prompt, registers each row of the left view (by its ID_lop) in every credit class
    ''' of the right grid, whether or not the rows are checked. The number of business calls is the
    ''' product of the two counts, for example 3 × 4 = 12. It is gated on the last intake entry, as
    ''' in cmdDangKyTudong_Click.
    ''' </summary>
    Private Sub cmdDangKyAll_Click(sender As Object, e As EventArgs)
        Try
            If cmbKhoa_hoc.SelectedIndex = cmbKhoa_hoc.Items.Count - 1 Then
                Dim dv As DataView = grvHocPhan.DataSource
                Dim dvTC As DataView = grvHocPhanDangKy.DataSource
                Dim clsMonTC As New LopTinChiGanLopHanhChinh_Bussines
                Dim ID_lop_tc As Integer = 0
                Dim check As Boolean = False
                If Thongbao("Bạn muốn đăng ký tự động lớp tín chỉ cho sinh viên của tất cả các lớp hành chính không?", vbQuestion + vbYesNo) = vbYes Then
                    For idx As Integer = 0 To dv.Count - 1
                        For idx_tc As Integer = 0 To dvTC.Count - 1
                            ID_lop_tc = dvTC(idx_tc).Item("ID_lop_tc")
                            clsMonTC.Dangky_LopTinChiGanLopHanhChinh(mclsMonTC.Ky_dang_ky, dv(idx).Item("ID_lop"), ID_lop_tc)
                            check = True
                        Next
                    Next

                    If check Then
                        Thongbao("Đăng ký cho sinh viên thành công !")
                    End If
                End If
            Else
                Thongbao("Lớp bạn chọn chưa có danh sách sinh viên để đăng ký học theo lớp hành chính")
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Cancels the term registrations of the selected class's students for each checked credit
    ''' class. The links and the right grid's rows are left in place.
    ''' </summary>
    Private Sub cmdXoaDangKy_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If cmbKhoa_hoc.SelectedIndex = cmbKhoa_hoc.Items.Count - 1 Then
                If TreeViewLop1.ID_lop_list = "" Then Return
                Dim dv As DataView = grvHocPhanDangKy.DataSource
                Dim clsMonTC As New LopTinChiGanLopHanhChinh_Bussines
                Dim check As Boolean = False
                Dim ID_lop_tc As Integer = 0
                If Thongbao("Bạn muốn hủy đăng ký tự động lớp tín chỉ cho sinh viên của lớp hành chính được chọn không?", vbQuestion + vbYesNo) = vbYes Then
                    For idx = 0 To dv.Count - 1
                        If dv(idx).Item("Chon") Then
                            ID_lop_tc = dv(idx).Item("ID_lop_tc")
                            clsMonTC.HuyDangky_LopTinChiGanLopHanhChinh(mclsMonTC.Ky_dang_ky, TreeViewLop1.ID_lop_list, ID_lop_tc)
                            check = True
                        End If
                    Next

                    If check Then
                        Thongbao("Xóa đăng ký cho sinh viên thành công ! !")
                    Else
                        Thongbao("Bạn hãy chọn lớp tín chỉ để xóa đăng ký của lớp !", MsgBoxStyle.Critical)
                    End If
                End If
            Else
                Thongbao("Lớp bạn chọn chưa có danh sách sinh viên để đăng ký học theo lớp hành chính")
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Does the same work as btnXoa_ESSClick: cancels registrations, deletes the link, removes the
    ''' grid row and logs. It has no Try/Catch, so any exception from the view or the business calls
    ''' propagates out of the click handler.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If TreeViewLop1.ID_lop_list = "" Then Return
        Dim Ten_lop_tc As String = ""
        Dim clsMonTC As New LopTinChiGanLopHanhChinh_Bussines

        Dim dv As DataView = grvHocPhanDangKy.DataSource
        Dim ID_lop_tc As Integer
        ' Backward iteration keeps indices valid while rows are deleted from the view.
        For idx = dv.Count - 1 To 0 Step -1
            If dv(idx).Item("Chon") Then
                Ten_lop_tc += dv(idx).Item("Ten_lop_tc") & ", "
                ID_lop_tc = dv(idx).Item("ID_lop_tc")

                'Xoa khoi trong luoi
                dv.Delete(idx)
                'Xoa trong CSDL
                clsMonTC.HuyDangky_LopTinChiGanLopHanhChinh(mclsMonTC.Ky_dang_ky, mID_lop_hc, ID_lop_tc)
                clsMonTC.Xoa_ESSLopTinChiGanLopHanhChinh(ID_lop_tc, mID_lop_hc)
            End If
        Next
        ' Commits the deletions so the removed rows leave the right grid's table.
        dv.Table.AcceptChanges()
        If Ten_lop_tc.Length > 0 Then
            Ten_lop_tc = "Người dùng: " & gobjUser.UserName & " - Hủy gán lớp tín chỉ cho lớp hành chính : " & TreeViewLop1.Tieu_de_Lop & Ten_lop_tc
            SaveLog(LoaiSuKien.Them, Ten_lop_tc)
        End If

    End Sub
End Class
