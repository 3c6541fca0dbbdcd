<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class lorlaVia_XetTotNghiep_TongHop

    Friend WithEvents grcTotNghiep As DevExpress.XtraGrid.GridControl
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint_BDCH_1Page As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BDCH_1Page_KCN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BDCH_1Page_CL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BDCH_1Page_KCN_CL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_THDSTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdIn As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents pnlTop As System.Windows.Forms.FlowLayoutPanel

    ''' <summary>Year and round above the graduates' grid, and the print menu.</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlTop = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.cmbLan_thu = New System.Windows.Forms.ComboBox()
        Me.cmdIn = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint_BDCH_1Page = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "In bảng điểm", .Name = "cmdPrint_BDCH_1Page"}
        Me.cmdPrint_BDCH_1Page_KCN = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "In bảng điểm (không chuyên ngành)", .Name = "cmdPrint_BDCH_1Page_KCN"}
        Me.cmdPrint_BDCH_1Page_CL = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "In bảng điểm cấp lại", .Name = "cmdPrint_BDCH_1Page_CL"}
        Me.cmdPrint_BDCH_1Page_KCN_CL = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "In bảng điểm cấp lại (không chuyên ngành)", .Name = "cmdPrint_BDCH_1Page_KCN_CL"}
        Me.cmdPrint_THDSTN = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Tổng hợp danh sách tốt nghiệp", .Name = "cmdPrint_THDSTN"}
        Me.grcTotNghiep = New DevExpress.XtraGrid.GridControl()
        Me.grvTotNghiep = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Chon = New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "Chọn", .FieldName = "Chon", .Name = "Chon", .Visible = True, .VisibleIndex = 0}
        Me.Ngành = New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "Ngành", .FieldName = "Ten_nganh", .Name = "Ngành", .Visible = True, .VisibleIndex = 5}
        Me.So_QD = New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "Số QĐ", .FieldName = "So_QD", .Name = "So_QD", .Visible = True, .VisibleIndex = 8}
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Height = 36
        Me.pnlTop.Name = "pnlTop"
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        Me.cmbLan_thu.Name = "cmbLan_thu"
        Me.cmbLan_thu.Width = 50
        Me.cmbLan_thu.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Text = "In ấn"
        Me.cmdIn.DropDownControl = Me.PopupMenu1
        Me.pnlTop.Controls.AddRange(New System.Windows.Forms.Control() {
            New System.Windows.Forms.Label With {.Text = "Năm học", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, Me.cmbNam_hoc,
            New System.Windows.Forms.Label With {.Text = "Đợt xét", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, Me.cmbLan_thu, Me.cmdIn})
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BDCH_1Page), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BDCH_1Page_KCN), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BDCH_1Page_CL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BDCH_1Page_KCN_CL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_THDSTN)})
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'grcTotNghiep
        '
        Me.grcTotNghiep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grcTotNghiep.MainView = Me.grvTotNghiep
        Me.grcTotNghiep.Name = "grcTotNghiep"
        Me.grcTotNghiep.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvTotNghiep})
        Me.grvTotNghiep.GridControl = Me.grcTotNghiep
        Me.grvTotNghiep.Name = "grvTotNghiep"
        Me.grvTotNghiep.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Chon,
            New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "Mã SV", .FieldName = "Ma_sv", .Name = "colMa_sv", .Visible = True, .VisibleIndex = 1},
            New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "Họ tên", .FieldName = "Ho_ten", .Name = "colHo_ten", .Visible = True, .VisibleIndex = 2},
            New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "Ngày sinh", .FieldName = "Ngay_sinh", .Name = "colNgay_sinh", .Visible = True, .VisibleIndex = 3},
            New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "Lớp", .FieldName = "Ten_lop", .Name = "colTen_lop", .Visible = True, .VisibleIndex = 4},
            Me.Ngành,
            New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "TBCHT", .FieldName = "TBCHT", .Name = "colTBCHT", .Visible = True, .VisibleIndex = 6},
            New DevExpress.XtraGrid.Columns.GridColumn() With {.Caption = "Xếp loại", .FieldName = "XEP_hang", .Name = "colXEP_hang", .Visible = True, .VisibleIndex = 7},
            Me.So_QD})
        '
        'lorlaVia_XetTotNghiep_TongHop
        '
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.grcTotNghiep)
        Me.Controls.Add(Me.pnlTop)
        Me.KeyPreview = True
        Me.Name = "lorlaVia_XetTotNghiep_TongHop"
        Me.Text = "TỔNG HỢP XÉT TỐT NGHIỆP"
        Me.ResumeLayout(False)
    End Sub
End Class
