<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEDU_XetTotNghiep_Nganh2

    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInBang_TN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdInBangTN_Sao As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdTongHop_XetTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdIn As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLap_so_vb As System.Windows.Forms.Button
    Friend WithEvents btnSave_SoVaoSo As System.Windows.Forms.Button
    Friend WithEvents cmdPrint_BangTN As System.Windows.Forms.Button
    Friend WithEvents pnlTop As System.Windows.Forms.FlowLayoutPanel

    ''' <summary>The tree on the left; above the graduates' grid the numbering boxes, the round, lock and
    ''' print buttons, and the print menu.</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.trvLop1 = New CalviNo.TreeViewChuyenNganh_Nganh2()
        Me.pnlTop = New System.Windows.Forms.FlowLayoutPanel()
        Me.grcTotNghiep = New DevExpress.XtraGrid.GridControl()
        Me.grvTotNghiep = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Chon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Lock = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtTienTo_SoHieu = New System.Windows.Forms.TextBox()
        Me.txtDo_dai_So_hieu = New System.Windows.Forms.TextBox()
        Me.txtTu_so_so_hieu = New System.Windows.Forms.TextBox()
        Me.txtTien_to_SoVaoSo = New System.Windows.Forms.TextBox()
        Me.txtDo_dai_So_van_bang = New System.Windows.Forms.TextBox()
        Me.txtTu_So_SoVaoSo = New System.Windows.Forms.TextBox()
        Me.btnLap_so_vb = New System.Windows.Forms.Button()
        Me.btnSave_SoVaoSo = New System.Windows.Forms.Button()
        Me.cmdPrint_BangTN = New System.Windows.Forms.Button()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdIn = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInBang_TN = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdInBangTN_Sao = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTongHop_XetTN = New DevExpress.XtraBars.BarButtonItem()
        Me.SuspendLayout()
        '
        'trvLop1
        '
        Me.trvLop1.Dock = System.Windows.Forms.DockStyle.Left
        Me.trvLop1.Name = "trvLop1"
        Me.trvLop1.Width = 260
        '
        'pnlTop
        '
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Height = 100
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Controls.AddRange(New System.Windows.Forms.Control() {
            New System.Windows.Forms.Label With {.Text = "Tiền tố số hiệu", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, Me.txtTienTo_SoHieu,
            New System.Windows.Forms.Label With {.Text = "Độ dài", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, Me.txtDo_dai_So_hieu,
            New System.Windows.Forms.Label With {.Text = "Từ số", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, Me.txtTu_so_so_hieu, Me.btnLap_so_vb,
            New System.Windows.Forms.Label With {.Text = "Tiền tố số vào sổ", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, Me.txtTien_to_SoVaoSo,
            New System.Windows.Forms.Label With {.Text = "Độ dài", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, Me.txtDo_dai_So_van_bang,
            New System.Windows.Forms.Label With {.Text = "Từ số", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, Me.txtTu_So_SoVaoSo, Me.btnSave_SoVaoSo,
            Me.SimpleButton1, Me.SimpleButton2, Me.SimpleButton3, Me.cmdPrint_BangTN, Me.cmdIn})
        Me.pnlTop.SetFlowBreak(Me.btnLap_so_vb, True)
        Me.pnlTop.SetFlowBreak(Me.btnSave_SoVaoSo, True)
        Me.txtTienTo_SoHieu.Name = "txtTienTo_SoHieu"
        Me.txtDo_dai_So_hieu.Name = "txtDo_dai_So_hieu"
        Me.txtDo_dai_So_hieu.Width = 40
        Me.txtTu_so_so_hieu.Name = "txtTu_so_so_hieu"
        Me.txtTien_to_SoVaoSo.Name = "txtTien_to_SoVaoSo"
        Me.txtDo_dai_So_van_bang.Name = "txtDo_dai_So_van_bang"
        Me.txtDo_dai_So_van_bang.Width = 40
        Me.txtTu_So_SoVaoSo.Name = "txtTu_So_SoVaoSo"
        Me.btnLap_so_vb.Name = "btnLap_so_vb"
        Me.btnLap_so_vb.Text = "Lập số hiệu"
        Me.btnLap_so_vb.AutoSize = True
        Me.btnSave_SoVaoSo.Name = "btnSave_SoVaoSo"
        Me.btnSave_SoVaoSo.Text = "Lập số vào sổ"
        Me.btnSave_SoVaoSo.AutoSize = True
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Text = "Đợt xét 1"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Text = "Đợt xét 2"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Text = "Khóa"
        Me.cmdPrint_BangTN.Name = "cmdPrint_BangTN"
        Me.cmdPrint_BangTN.Text = "In bằng từ Excel"
        Me.cmdPrint_BangTN.AutoSize = True
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Text = "In ấn"
        Me.cmdIn.DropDownControl = Me.PopupMenu1
        '
        'PopupMenu1
        '
        Me.BarButtonItem3.Caption = "In bảng điểm toàn khóa"
        Me.BarButtonItem3.Name = "BarButtonItem3"
        Me.btnInBang_TN.Caption = "In bằng tốt nghiệp"
        Me.btnInBang_TN.Name = "btnInBang_TN"
        Me.cmdInBangTN_Sao.Caption = "In bản sao bằng tốt nghiệp"
        Me.cmdInBangTN_Sao.Name = "cmdInBangTN_Sao"
        Me.BarButtonItem4.Caption = "In danh sách cấp phát bằng"
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.cmdTongHop_XetTN.Caption = "Thống kê tốt nghiệp"
        Me.cmdTongHop_XetTN.Name = "cmdTongHop_XetTN"
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInBang_TN), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInBangTN_Sao), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdTongHop_XetTN)})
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
            Cot("Ma_sv", "Mã SV", 1), Cot("Ho_ten", "Họ tên", 2), Cot("Ngay_sinh", "Ngày sinh", 3), Cot("Ten_lop", "Lớp", 4),
            Cot("TBCHT", "TBCHT", 5), Cot("XEP_hang", "Xếp loại", 6), Cot("Lan_thu", "Đợt", 7), Cot("So_hieu", "Số hiệu", 8),
            Cot("So_vao_so", "Số vào sổ", 9), Me.Lock})
        Me.Chon.Caption = "Chọn"
        Me.Chon.FieldName = "Chon"
        Me.Chon.Name = "Chon"
        Me.Chon.Visible = True
        Me.Chon.VisibleIndex = 0
        Me.Lock.Caption = "Khóa"
        Me.Lock.FieldName = "Lock"
        Me.Lock.Name = "Lock"
        Me.Lock.Visible = True
        Me.Lock.VisibleIndex = 10
        '
        'frmEDU_XetTotNghiep_Nganh2
        '
        Me.ClientSize = New System.Drawing.Size(1100, 650)
        Me.Controls.Add(Me.grcTotNghiep)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.trvLop1)
        Me.Name = "frmEDU_XetTotNghiep_Nganh2"
        Me.Text = "XÉT TỐT NGHIỆP NGÀNH 2"
        Me.ResumeLayout(False)
    End Sub

    Private Function Cot(ByVal FieldName As String, ByVal Caption As String, ByVal VisibleIndex As Integer) As DevExpress.XtraGrid.Columns.GridColumn
        Return New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = FieldName, .Caption = Caption, .Name = "col" & FieldName,
                                                               .Visible = True, .VisibleIndex = VisibleIndex}
    End Function
End Class
