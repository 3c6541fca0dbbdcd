''' <summary>
''' Layout, start and class choice of the yearly mark summary: the controls its code uses, the
''' summary of the chosen classes (trvLop_Select) and the grid styles FormatFlexGrid calls.
''' </summary>
Partial Public Class lorlaVia_TongHop_DiemNamHoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each change to this box re-runs trvLop_Select, so the grid is rebuilt with whatever options
    ''' are set at that moment.
    ''' </summary>
    Friend WithEvents chkBLTH As System.Windows.Forms.CheckBox
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrintList As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents cmdPrint1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint31 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPhanLoai_Lop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPhanLoai_Mon As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_THKLGD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_THKQHT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdClose As System.Windows.Forms.Button

#Region "Khởi tạo"
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        TreeViewLop = New CalviNo.TreeViewLop With {.Dock = DockStyle.Left, .Width = 260}
        fgTongHopKy = New C1.Win.C1FlexGrid.C1FlexGrid With {.Dock = DockStyle.Fill}
        Dim pnl As New Panel With {.Dock = DockStyle.Top, .Height = 64}
        cmbNam_hoc = New ComboBox With {.Location = New Point(70, 6), .Width = 110, .DropDownStyle = ComboBoxStyle.DropDownList}
        cmbLan_thi = New ComboBox With {.Location = New Point(250, 6), .Width = 110, .DropDownStyle = ComboBoxStyle.DropDownList}
        cmbLan_thi.Items.AddRange({"Lần 1", "Lần 2"})
        cmbKho_giay = New ComboBox With {.Location = New Point(430, 6), .Width = 110, .DropDownStyle = ComboBoxStyle.DropDownList}
        cmbKho_giay.Items.AddRange({"A4 dọc", "A4 ngang", "A3 dọc", "A3 ngang"})
        optKy_phu = New CheckBox With {.Text = "Kỳ phụ", .Location = New Point(560, 6), .AutoSize = True}
        optDiemChu = New RadioButton With {.Text = "Điểm chữ", .Location = New Point(640, 6), .AutoSize = True}
        chkBLTH = New CheckBox With {.Text = "Tổng hợp lại", .Location = New Point(740, 6), .AutoSize = True}
        chkMonhoc = New CheckBox With {.Text = "Tên môn", .Location = New Point(10, 36), .AutoSize = True}
        chkThanh_phan = New CheckBox With {.Text = "Thành phần", .Location = New Point(100, 36), .AutoSize = True}
        chkD10 = New CheckBox With {.Text = "Điểm 10", .Location = New Point(210, 36), .AutoSize = True, .Checked = True}
        chkDChu = New CheckBox With {.Text = "Điểm chữ", .Location = New Point(300, 36), .AutoSize = True}
        chkDiemSo = New CheckBox With {.Text = "Điểm số", .Location = New Point(390, 36), .AutoSize = True}
        cmdPrintList = New DevExpress.XtraEditors.DropDownButton With {.Text = "In", .Location = New Point(560, 32), .Width = 90}
        cmdClose = New Button With {.Text = "Đóng", .Location = New Point(660, 32)}
        pnl.Controls.Add(New Label With {.Text = "Năm học", .Location = New Point(10, 9), .AutoSize = True})
        pnl.Controls.Add(New Label With {.Text = "Lần thi", .Location = New Point(195, 9), .AutoSize = True})
        pnl.Controls.Add(New Label With {.Text = "Khổ giấy", .Location = New Point(375, 9), .AutoSize = True})
        pnl.Controls.AddRange({cmbNam_hoc, cmbLan_thi, cmbKho_giay, optKy_phu, optDiemChu, chkBLTH, chkMonhoc, chkThanh_phan, chkD10, chkDChu, chkDiemSo, cmdPrintList, cmdClose})

        BarManager1 = New DevExpress.XtraBars.BarManager With {.Form = Me}
        PopupMenu1 = New DevExpress.XtraBars.PopupMenu With {.Manager = BarManager1}
        cmdPrint1 = New DevExpress.XtraBars.BarButtonItem With {.Caption = "In kết quả học tập năm học", .Name = "cmdPrint1"}
        cmdPrint3 = New DevExpress.XtraBars.BarButtonItem With {.Caption = "In kết quả học tập (mẫu 2)", .Name = "cmdPrint3"}
        cmdPrint31 = New DevExpress.XtraBars.BarButtonItem With {.Caption = "In kết quả học tập (mẫu 3)", .Name = "cmdPrint31"}
        cmdPhanLoai_Lop = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Phân loại học tập theo lớp", .Name = "cmdPhanLoai_Lop"}
        cmdPhanLoai_Mon = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Phân loại học tập theo học phần", .Name = "cmdPhanLoai_Mon"}
        cmdPrint_THKLGD = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Thống kê khối lượng giảng dạy và học tập", .Name = "cmdPrint_THKLGD"}
        cmdPrint_THKQHT = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Bảng tổng kết học tập", .Name = "cmdPrint_THKQHT"}
        For Each item As DevExpress.XtraBars.BarItem In {cmdPrint1, cmdPrint3, cmdPrint31, cmdPhanLoai_Lop, cmdPhanLoai_Mon, cmdPrint_THKLGD, cmdPrint_THKQHT}
            PopupMenu1.LinksPersistInfo.Add(New DevExpress.XtraBars.LinkPersistInfo(item))
        Next
        cmdPrintList.DropDownControl = PopupMenu1

        Text = "Tổng hợp điểm năm học"
        ClientSize = New Size(1100, 650)
        Controls.AddRange({fgTongHopKy, pnl, TreeViewLop})
    End Sub

    Private Sub lorlaVia_TongHop_DiemNamHoc_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Add_Namhoc(cmbNam_hoc)
        ' Setting the index raises cmbLan_thi_SelectedIndexChanged, which shows optKy_phu.
        ' trvLop_Select sends SelectedIndex + 1, so this first entry reaches the query as 1.
        cmbLan_thi.SelectedIndex = 0
        ' Index 1 preselects the second paper entry, "A4 ngang".
        cmbKho_giay.SelectedIndex = 1
        TreeViewLop.HienThi_ESSTreeView(-1)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
#End Region

#Region "Tổng hợp"
    ''' <summary>Summarises the chosen classes' marks of the year into the grid.</summary>
    Private Sub trvLop_Select() Handles TreeViewLop.TreeNodeSelected_
        Try
            ' Nothing is summarised until a class list and a school year are present. The year is
            ' the combo's text, so an empty year list also stops here.
            If TreeViewLop.ID_lop_list Is Nothing OrElse TreeViewLop.ID_lop_list = "" OrElse cmbNam_hoc.Text = "" Then Exit Sub
            dsID_lop = TreeViewLop.ID_lop_list
            ' Only the first id of the comma-separated programme list is used. For example,
            ' "12,15" gives 12, and Val turns a non-numeric start into 0.
            clsDiem = New ESS.Bussines.Diem_Bussines(gobjUser.ID_dv, 0, CInt(Val(TreeViewLop.ID_dt_list.Split(","c)(0))))
            ' The exam sitting goes in as index + 1, so "Lần 2" is sent as 2.
            fgTongHopKy.DataSource = clsDiem.TongHop_DiemNamHoc(dsID_lop, cmbNam_hoc.Text, cmbLan_thi.SelectedIndex + 1, optKy_phu.Checked, optDiemChu.Checked)
            FormatFlexGrid(fgTongHopKy)
        Catch ex As Exception
            ' On failure only the message is shown, and the grid keeps whatever it was bound to
            ' before.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub Format_fix_region(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid)
        fg.Styles.Fixed.BackColor = Color.PowderBlue
        fg.Styles.Fixed.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        fg.Styles.Fixed.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
    End Sub

    Private Sub Allow_merge(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid)
        fg.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FreeWithFixed
        ' Row 0 is allowed to merge, so equal adjacent header captions on that row join into one
        ' cell.
        fg.Rows(0).AllowMerging = True
    End Sub

    ''' <summary>Failed subject marks (below 4) in red.</summary>
    Private Sub Set_Style(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim cs As C1.Win.C1FlexGrid.CellStyle = fg.Styles.Add("Diem_no")
        cs.ForeColor = Color.Red
        ' Only scrollable cells are checked. In a column whose name starts with "M", a numeric 3.5
        ' turns red, while 4 or a text mark keeps its style.
        For j As Integer = fg.Rows.Fixed To fg.Rows.Count - 1
            For k As Integer = fg.Cols.Fixed To fg.Cols.Count - 1
                If fg.Cols(k).Name.StartsWith("M") AndAlso IsNumeric(fg(j, k)) AndAlso CDbl(fg(j, k)) < 4 Then fg.SetCellStyle(j, k, cs)
            Next
        Next
    End Sub
#End Region
End Class
