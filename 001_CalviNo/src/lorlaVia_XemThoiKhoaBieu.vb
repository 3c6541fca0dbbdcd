Imports ESS.Bussines

''' <summary>
''' Thời khoá biểu tuần của lớp tín chỉ (Loai 0), giảng viên (1) hay phòng học (2) chọn trên combo. Nhấp đúp một ô
''' để đặt sự kiện khác vào thời khoá biểu đó.
''' </summary>
Public Class lorlaVia_XemThoiKhoaBieuDoiTuong
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The same scheduling object serves the timetable query and is passed into every event dialog
    ''' opened from a cell.
    ''' </summary>
    Protected mplan As Scheduling_Bussines
    ''' <summary>
    ''' The subclasses set this to 0 for credit classes, 1 for lecturers and 2 for rooms. It selects
    ''' the query in ThoiKhoaBieu and goes on to lorlaVia_ThemSuKienKhac.
    ''' </summary>
    Private ReadOnly mLoai As Integer
    Friend WithEvents cmbDoi_tuong As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
    Friend WithEvents grdTKB As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False}

    ''' <summary>
    ''' The constructor is protected, so a form is made only through a subclass that supplies its
    ''' kind and its list of choices.
    ''' </summary>
    Protected Sub New(ByVal plan As Scheduling_Bussines, ByVal Loai As Integer, ByVal Tieu_de As String, ByVal dt As DataTable)
        mplan = plan : mLoai = Loai
        Text = Tieu_de : Width = 1000 : Height = 600
        ' The Fill grid is added before the Top combo. The combo is docked first, and the grid
        ' takes the space left below it.
        Controls.Add(grdTKB) : Controls.Add(cmbDoi_tuong)
        FillCombo(cmbDoi_tuong, dt)
    End Sub

    Private Sub cmbDoi_tuong_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDoi_tuong.SelectedIndexChanged
        ' During binding, SelectedValue can still be a DataRowView rather than an id. That case
        ' and an empty selection are skipped, so CInt only sees a real id.
        If cmbDoi_tuong.SelectedValue Is Nothing OrElse TypeOf cmbDoi_tuong.SelectedValue Is DataRowView Then Exit Sub
        grdTKB.DataSource = mplan.ThoiKhoaBieu(mLoai, CInt(cmbDoi_tuong.SelectedValue))
    End Sub

    Private Sub grdTKB_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdTKB.CellDoubleClick
        ' The header row (-1) and column 0 are excluded. The column passed on is ColumnIndex - 1,
        ' so a double-click in column 3 sends 2, and the row index is sent as both start and end.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 1 OrElse cmbDoi_tuong.SelectedValue Is Nothing Then Exit Sub
        Dim frm As New lorlaVia_ThemSuKienKhac(mplan, CInt(cmbDoi_tuong.SelectedValue), mLoai, e.ColumnIndex - 1, e.RowIndex, e.RowIndex)
        frm.Text = cmbDoi_tuong.Text
        frm.ShowDialog()
        ' The grid is reloaded by calling the selection handler directly, and only when the dialog
        ' reports a change.
        If frm.Changed Then cmbDoi_tuong_SelectedIndexChanged(sender, e)
    End Sub
End Class

Public Class lorlaVia_XemThoiKhoaBieuPhongHoc
    Inherits lorlaVia_XemThoiKhoaBieuDoiTuong

    Public Sub New(ByVal plan As Scheduling_Bussines, ByVal Ky_dang_ky As Integer)
        ' Kind 2, with the rooms list as the choices.
        MyBase.New(plan, 2, "THỜI KHOÁ BIỂU PHÒNG HỌC", New PhongHoc_Bussines().DanhSachPhongHocList())
    End Sub
End Class

Public Class lorlaVia_XemThoiKhoaBieuGiaoVien
    Inherits lorlaVia_XemThoiKhoaBieuDoiTuong

    Public Sub New(ByVal plan As Scheduling_Bussines)
        ' ToTable keeps only ID_cb and Ho_ten, so the combo gets just the id and name columns.
        MyBase.New(plan, 1, "THỜI KHOÁ BIỂU GIẢNG VIÊN", New GiangVien_Bussines(0, 0).HienThi_ESSGiangVien_list(0, 0).DefaultView.ToTable(False, "ID_cb", "Ho_ten"))
    End Sub
End Class

''' <summary>Thời khoá biểu các lớp tín chỉ của những học phần có trong dv (cột ID_mon_tc).</summary>
Public Class lorlaVia_XemThoiKhoaBieuLopTinChi
    Inherits lorlaVia_XemThoiKhoaBieuDoiTuong

    Public Sub New(ByVal plan As Scheduling_Bussines, ByVal dv As DataView, ByVal Tieu_de As String)
        MyBase.New(plan, 0, "THỜI KHOÁ BIỂU LỚP TÍN CHỈ " & Tieu_de, DanhSachLop(plan, dv))
    End Sub

    Private Shared Function DanhSachLop(ByVal plan As Scheduling_Bussines, ByVal dv As DataView) As DataTable
        Dim dt As DataTable = plan.DanhSachSuKien(0, 0)
        Dim ds As New List(Of String)
        ' With no view, the list stays empty. Otherwise each row's ID_mon_tc is collected as text.
        If dv IsNot Nothing Then ds = dv.Cast(Of DataRowView).Select(Function(r) r("ID_mon_tc").ToString).ToList
        ' An empty list becomes the filter 1=0, which matches nothing. Ids 5 and 7 give "ID_mon_tc
        ' IN (5,7)", with the values left unquoted.
        dt.DefaultView.RowFilter = If(ds.Count = 0, "1=0", "ID_mon_tc IN (" & String.Join(",", ds) & ")")
        ' Distinct is on, so a class with several events appears only once among the choices.
        Return dt.DefaultView.ToTable(True, "ID_lop_tc", "Ten_lop_tc")
    End Function
End Class

''' <summary>Các cặp tiết của mọi lớp tín chỉ trong kỳ đăng ký, để xem và xuất ra Excel.</summary>
Public Class lorlaVia_XemThoiKhoaBieu
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdTKB As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents cmdExport As New Button With {.Text = "Xuất Excel", .Dock = DockStyle.Top}

    Public Sub New(ByVal Ky_dang_ky As Integer)
        Text = "THỜI KHOÁ BIỂU" : Width = 1000 : Height = 600
        Controls.Add(grdTKB) : Controls.Add(cmdExport)
        ' Only the seven listed columns are shown, in this order, taken from every event of the
        ' registration term.
        grdTKB.DataSource = New Scheduling_Bussines(Ky_dang_ky).DanhSachSuKien(0, 0).DefaultView.ToTable(False, "Ten_mon", "Ten_lop_tc", "Thoi_gian", "Ten_phong", "Ho_ten", "Tu_ngay", "Den_ngay")
    End Sub

    Private Sub cmdExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExport.Click
        Try
            Dim clsExport As New ESSUtility.ExportCommon
            clsExport.ExportFromDataGridViewToExcel(grdTKB, Nothing, 1, 1, "Arial", 10)
        Catch ex As Exception
            ' An export failure is shown as a message, and the form stays open.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
