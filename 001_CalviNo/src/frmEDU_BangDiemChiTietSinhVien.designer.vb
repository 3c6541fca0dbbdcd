Partial Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDU_BangDiemChiTietSinhVien))
        Me.Xep_loai_tn = New System.Windows.Forms.Label
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint_BD = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint1 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DBC = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_BD_Ky_TL = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_BGDT = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_BGDH4 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_BGTH4_Ky = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdExport = New DevExpress.XtraEditors.SimpleButton
        Me.cmdPrintList = New DevExpress.XtraEditors.DropDownButton
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton
        Me.grcDiem = New DevExpress.XtraGrid.GridControl
        Me.grvDiem = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtMa_sv = New DevExpress.XtraEditors.TextEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmbID_mon = New System.Windows.Forms.ComboBox
        Me.lblLoai_chungchi = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton
        Me.grcHocPhanThi = New DevExpress.XtraGrid.GridControl
        Me.grvHocPhanThi = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID_dt = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.optKy_phu = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbLan_thi = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbHoc_ky_thi = New System.Windows.Forms.ComboBox
        Me.cmbNam_hoc_thi = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtX = New DevExpress.XtraEditors.TextEdit
        Me.txtTy_le = New DevExpress.XtraEditors.TextEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtY = New DevExpress.XtraEditors.TextEdit
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMa_sv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcHocPhanThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvHocPhanThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTy_le.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Xep_loai_tn
        Me.Xep_loai_tn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Xep_loai_tn.BackColor = System.Drawing.Color.Transparent
        Me.Xep_loai_tn.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Xep_loai_tn.Location = New System.Drawing.Point(1066, 244)
        Me.Xep_loai_tn.Name = "Xep_loai_tn"
        Me.Xep_loai_tn.Size = New System.Drawing.Size(75, 21)
        Me.Xep_loai_tn.TabIndex = 137
        Me.Xep_loai_tn.Visible = False
        'PopupMenu1
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdPrint_BD, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint1), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DBC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BD_Ky_TL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BGDT), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BGDH4), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BGTH4_Ky)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        'cmdPrint_BD
        Me.cmdPrint_BD.Caption = "Xem trước khi in bảng điểm (Mẫu 1)"
        Me.cmdPrint_BD.Id = 2
        Me.cmdPrint_BD.ImageIndex = 16
        Me.cmdPrint_BD.Name = "cmdPrint_BD"
        Me.cmdPrint_BD.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'cmdPrint1
        Me.cmdPrint1.Caption = "Xem trước khi in bảng điểm (Mẫu 2)"
        Me.cmdPrint1.Id = 5
        Me.cmdPrint1.ImageIndex = 16
        Me.cmdPrint1.Name = "cmdPrint1"
        Me.cmdPrint1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'cmdPrint_DBC
        Me.cmdPrint_DBC.Caption = "In bảng điểm theo kỳ (Tất cả các môn)"
        Me.cmdPrint_DBC.Id = 3
        Me.cmdPrint_DBC.ImageIndex = 16
        Me.cmdPrint_DBC.Name = "cmdPrint_DBC"
        Me.cmdPrint_DBC.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'cmdPrint_BD_Ky_TL
        Me.cmdPrint_BD_Ky_TL.Caption = "In bảng điểm theo kỳ (Tích lũy)"
        Me.cmdPrint_BD_Ky_TL.Id = 8
        Me.cmdPrint_BD_Ky_TL.ImageIndex = 16
        Me.cmdPrint_BD_Ky_TL.Name = "cmdPrint_BD_Ky_TL"
        Me.cmdPrint_BD_Ky_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        'cmdPrint_BGDT
        Me.cmdPrint_BGDT.Caption = "BẢNG GHI CÁC ĐẦU ĐIỂM - TẤT CẢ"
        Me.cmdPrint_BGDT.Id = 6
        Me.cmdPrint_BGDT.ImageIndex = 16
        Me.cmdPrint_BGDT.Name = "cmdPrint_BGDT"
        'cmdPrint_BGDH4
        Me.cmdPrint_BGDH4.Caption = "In bảng ghi điểm thi (Hệ 4 - Tích lũy)"
        Me.cmdPrint_BGDH4.Id = 7
        Me.cmdPrint_BGDH4.ImageIndex = 16
        Me.cmdPrint_BGDH4.Name = "cmdPrint_BGDH4"
        Me.cmdPrint_BGDH4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'cmdPrint_BGTH4_Ky
        Me.cmdPrint_BGTH4_Ky.Caption = "In bảng ghi điểm thi (Hê 4 -Theo kỳ)"
        Me.cmdPrint_BGTH4_Ky.Id = 9
        Me.cmdPrint_BGTH4_Ky.ImageIndex = 16
        Me.cmdPrint_BGTH4_Ky.Name = "cmdPrint_BGTH4_Ky"
        Me.cmdPrint_BGTH4_Ky.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'BarManager1
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("PopupMenu", New System.Guid("e259ec3f-8673-4306-bb4f-94322df1890e"))})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImgMain
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint_BD, Me.cmdPrint_DBC, Me.cmdPrint1, Me.cmdPrint_BGDT, Me.cmdPrint_BGDH4, Me.cmdPrint_BD_Ky_TL, Me.cmdPrint_BGTH4_Ky})
        Me.BarManager1.MaxItemId = 10
        'barDockControlTop
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1168, 0)
        'barDockControlBottom
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 510)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1168, 0)
        'barDockControlLeft
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 510)
        'barDockControlRight
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1168, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 510)
        'ImgMain
        Me.ImgMain.ImageStream = CType(resources.GetObject("ImgMain.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImgMain.Images.SetKeyName(0, "Add.png")
        Me.ImgMain.Images.SetKeyName(1, "Back.png")
        Me.ImgMain.Images.SetKeyName(2, "Bar Chart.png")
        Me.ImgMain.Images.SetKeyName(3, "Comment.png")
        Me.ImgMain.Images.SetKeyName(4, "Delete.png")
        Me.ImgMain.Images.SetKeyName(5, "Email.png")
        Me.ImgMain.Images.SetKeyName(6, "excel.ico")
        Me.ImgMain.Images.SetKeyName(7, "Exit.png")
        Me.ImgMain.Images.SetKeyName(8, "Info.png")
        Me.ImgMain.Images.SetKeyName(9, "Line Chart.png")
        Me.ImgMain.Images.SetKeyName(10, "Load.png")
        Me.ImgMain.Images.SetKeyName(11, "Loading.png")
        Me.ImgMain.Images.SetKeyName(12, "Modify.png")
        Me.ImgMain.Images.SetKeyName(13, "Next.png")
        Me.ImgMain.Images.SetKeyName(14, "Picture.png")
        Me.ImgMain.Images.SetKeyName(15, "Pie Chart.png")
        Me.ImgMain.Images.SetKeyName(16, "Print.png")
        Me.ImgMain.Images.SetKeyName(17, "Profile.png")
        Me.ImgMain.Images.SetKeyName(18, "Save.png")
        Me.ImgMain.Images.SetKeyName(19, "Search.png")
        Me.ImgMain.Images.SetKeyName(20, "Warning.png")
        Me.ImgMain.Images.SetKeyName(21, "word.ico")
        'cmdExport
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Appearance.Options.UseFont = True
        Me.cmdExport.ImageIndex = 6
        Me.cmdExport.ImageList = Me.ImgMain
        Me.cmdExport.Location = New System.Drawing.Point(979, 477)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(87, 30)
        Me.cmdExport.TabIndex = 164
        Me.cmdExport.Text = "Xuất Excel"
        'cmdPrintList
        Me.cmdPrintList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintList.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintList.Appearance.Options.UseFont = True
        Me.cmdPrintList.DropDownControl = Me.PopupMenu1
        Me.cmdPrintList.ImageIndex = 16
        Me.cmdPrintList.ImageList = Me.ImgMain
        Me.cmdPrintList.Location = New System.Drawing.Point(838, 477)
        Me.cmdPrintList.Name = "cmdPrintList"
        Me.cmdPrintList.Size = New System.Drawing.Size(135, 30)
        Me.cmdPrintList.TabIndex = 163
        Me.cmdPrintList.Text = "In bảng điểm"
        'cmdClose
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(1072, 477)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(87, 30)
        Me.cmdClose.TabIndex = 164
        Me.cmdClose.Text = "Thoát"
        'grcDiem
        Me.grcDiem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDiem.Location = New System.Drawing.Point(511, 7)
        Me.grcDiem.MainView = Me.grvDiem
        Me.grcDiem.Name = "grcDiem"
        Me.grcDiem.Size = New System.Drawing.Size(648, 465)
        Me.grcDiem.TabIndex = 170
        Me.grcDiem.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDiem})
        'grvDiem
        Me.grvDiem.GridControl = Me.grcDiem
        Me.grvDiem.Name = "grvDiem"
        Me.grvDiem.OptionsSelection.MultiSelect = True
        Me.grvDiem.OptionsView.ShowAutoFilterRow = True
        Me.grvDiem.OptionsView.ShowGroupPanel = False
        Me.grvDiem.OptionsView.ShowViewCaption = True
        Me.grvDiem.ViewCaption = "BẢNG ĐIỂM CÁ NHÂN SINH VIÊN"
        'txtMa_sv
        Me.txtMa_sv.Location = New System.Drawing.Point(78, 7)
        Me.txtMa_sv.MenuManager = Me.BarManager1
        Me.txtMa_sv.Name = "txtMa_sv"
        Me.txtMa_sv.Size = New System.Drawing.Size(91, 20)
        Me.txtMa_sv.TabIndex = 175
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(20, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 16)
        Me.Label13.TabIndex = 109
        Me.Label13.Text = "Mã SV:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmdDelete
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Appearance.Options.UseFont = True
        Me.cmdDelete.ImageIndex = 4
        Me.cmdDelete.ImageList = Me.ImgMain
        Me.cmdDelete.Location = New System.Drawing.Point(740, 478)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(87, 30)
        Me.cmdDelete.TabIndex = 164
        Me.cmdDelete.Text = "Xóa điểm"
        Me.cmdDelete.Visible = False
        'cmdSave
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Appearance.Options.UseFont = True
        Me.cmdSave.ImageIndex = 10
        Me.cmdSave.ImageList = Me.ImgMain
        Me.cmdSave.Location = New System.Drawing.Point(619, 477)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(111, 30)
        Me.cmdSave.TabIndex = 164
        Me.cmdSave.Text = "Cập nhật"
        Me.cmdSave.Visible = False
        'cmbID_mon
        Me.cmbID_mon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbID_mon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_mon.Location = New System.Drawing.Point(597, 7)
        Me.cmbID_mon.Name = "cmbID_mon"
        Me.cmbID_mon.Size = New System.Drawing.Size(371, 24)
        Me.cmbID_mon.TabIndex = 181
        Me.cmbID_mon.Visible = False
        'lblLoai_chungchi
        Me.lblLoai_chungchi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLoai_chungchi.BackColor = System.Drawing.Color.Transparent
        Me.lblLoai_chungchi.Location = New System.Drawing.Point(528, 7)
        Me.lblLoai_chungchi.Name = "lblLoai_chungchi"
        Me.lblLoai_chungchi.Size = New System.Drawing.Size(72, 24)
        Me.lblLoai_chungchi.TabIndex = 180
        Me.lblLoai_chungchi.Text = "Học phần:"
        Me.lblLoai_chungchi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLoai_chungchi.Visible = False
        'ErrorProvider1
        Me.ErrorProvider1.ContainerControl = Me
        'btnSearch
        Me.btnSearch.Appearance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Appearance.Options.UseFont = True
        Me.btnSearch.ImageIndex = 19
        Me.btnSearch.ImageList = Me.ImgMain
        Me.btnSearch.Location = New System.Drawing.Point(178, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(78, 21)
        Me.btnSearch.TabIndex = 207
        Me.btnSearch.Text = "Tìm kiếm"
        'grcHocPhanThi
        Me.grcHocPhanThi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grcHocPhanThi.Location = New System.Drawing.Point(12, 34)
        Me.grcHocPhanThi.MainView = Me.grvHocPhanThi
        Me.grcHocPhanThi.Name = "grcHocPhanThi"
        Me.grcHocPhanThi.Size = New System.Drawing.Size(493, 438)
        Me.grcHocPhanThi.TabIndex = 219
        Me.grcHocPhanThi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvHocPhanThi})
        'grvHocPhanThi
        Me.grvHocPhanThi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.colID_dt, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn8, Me.GridColumn9})
        Me.grvHocPhanThi.GridControl = Me.grcHocPhanThi
        Me.grvHocPhanThi.GroupCount = 1
        Me.grvHocPhanThi.Name = "grvHocPhanThi"
        Me.grvHocPhanThi.OptionsSelection.MultiSelect = True
        Me.grvHocPhanThi.OptionsView.ShowAutoFilterRow = True
        Me.grvHocPhanThi.OptionsView.ShowViewCaption = True
        Me.grvHocPhanThi.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn7, DevExpress.Data.ColumnSortOrder.Ascending)})
        Me.grvHocPhanThi.ViewCaption = "DANH SÁCH MÔN HỌC SINH VIÊN CÓ ĐIỂM"
        'GridColumn7
        Me.GridColumn7.Caption = "Học kỳ - Năm học"
        Me.GridColumn7.FieldName = "Hoc_ky_Nam_hoc"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 0
        Me.GridColumn7.Width = 116
        'GridColumn1
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Ký hiệu"
        Me.GridColumn1.FieldName = "Ky_hieu"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 84
        'GridColumn2
        Me.GridColumn2.Caption = "Tên học phần"
        Me.GridColumn2.FieldName = "Ten_mon"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 215
        'GridColumn3
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Số tín chỉ"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "So_hoc_trinh"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 57
        'colID_dt
        Me.colID_dt.Caption = "ID_dt"
        Me.colID_dt.FieldName = "ID_dt"
        Me.colID_dt.Name = "colID_dt"
        'GridColumn4
        Me.GridColumn4.Caption = "Học kỳ thi"
        Me.GridColumn4.FieldName = "Hoc_ky_thi"
        Me.GridColumn4.Name = "GridColumn4"
        'GridColumn5
        Me.GridColumn5.Caption = "Năm học thi"
        Me.GridColumn5.FieldName = "Nam_hoc_thi"
        Me.GridColumn5.Name = "GridColumn5"
        'GridColumn6
        Me.GridColumn6.Caption = "Ky_phu"
        Me.GridColumn6.FieldName = "Ky_phu"
        Me.GridColumn6.Name = "GridColumn6"
        'GridColumn8
        Me.GridColumn8.Caption = "ID_mon"
        Me.GridColumn8.FieldName = "ID_mon"
        Me.GridColumn8.Name = "GridColumn8"
        'GridColumn9
        Me.GridColumn9.Caption = "ID_sv"
        Me.GridColumn9.FieldName = "ID_sv"
        Me.GridColumn9.Name = "GridColumn9"
        'optKy_phu
        Me.optKy_phu.AutoSize = True
        Me.optKy_phu.BackColor = System.Drawing.Color.Transparent
        Me.optKy_phu.Location = New System.Drawing.Point(977, 10)
        Me.optKy_phu.Name = "optKy_phu"
        Me.optKy_phu.Size = New System.Drawing.Size(71, 20)
        Me.optKy_phu.TabIndex = 189
        Me.optKy_phu.Text = "Kỳ phụ"
        Me.optKy_phu.UseVisualStyleBackColor = False
        Me.optKy_phu.Visible = False
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(378, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 24)
        Me.Label8.TabIndex = 220
        Me.Label8.Text = "Lần thi:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Visible = False
        'cmbLan_thi
        Me.cmbLan_thi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLan_thi.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbLan_thi.Location = New System.Drawing.Point(440, 36)
        Me.cmbLan_thi.Name = "cmbLan_thi"
        Me.cmbLan_thi.Size = New System.Drawing.Size(74, 24)
        Me.cmbLan_thi.TabIndex = 221
        Me.cmbLan_thi.Visible = False
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(42, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 24)
        Me.Label7.TabIndex = 222
        Me.Label7.Text = "Học kỳ thi:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        'cmbHoc_ky_thi
        Me.cmbHoc_ky_thi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky_thi.Location = New System.Drawing.Point(122, 36)
        Me.cmbHoc_ky_thi.Name = "cmbHoc_ky_thi"
        Me.cmbHoc_ky_thi.Size = New System.Drawing.Size(53, 24)
        Me.cmbHoc_ky_thi.TabIndex = 223
        Me.cmbHoc_ky_thi.Visible = False
        'cmbNam_hoc_thi
        Me.cmbNam_hoc_thi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_hoc_thi.Location = New System.Drawing.Point(289, 36)
        Me.cmbNam_hoc_thi.Name = "cmbNam_hoc_thi"
        Me.cmbNam_hoc_thi.Size = New System.Drawing.Size(83, 24)
        Me.cmbNam_hoc_thi.TabIndex = 225
        Me.cmbNam_hoc_thi.Visible = False
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(194, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 24)
        Me.Label3.TabIndex = 224
        Me.Label3.Text = "Năm học thi:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Visible = False
        'cmdAdd
        Me.cmdAdd.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.Appearance.Options.UseFont = True
        Me.cmdAdd.ImageIndex = 10
        Me.cmdAdd.ImageList = Me.ImgMain
        Me.cmdAdd.Location = New System.Drawing.Point(977, 34)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(98, 25)
        Me.cmdAdd.TabIndex = 188
        Me.cmdAdd.Text = "Thêm điểm"
        Me.cmdAdd.Visible = False
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(692, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 24)
        Me.Label14.TabIndex = 196
        Me.Label14.Text = "Điểm X:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Visible = False
        'Label16
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(562, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 24)
        Me.Label16.TabIndex = 196
        Me.Label16.Text = "Tỷ lệ: "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Visible = False
        'txtX
        Me.txtX.Location = New System.Drawing.Point(759, 37)
        Me.txtX.MenuManager = Me.BarManager1
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(63, 20)
        Me.txtX.TabIndex = 202
        Me.txtX.Visible = False
        'txtTy_le
        Me.txtTy_le.EditValue = "30"
        Me.txtTy_le.Location = New System.Drawing.Point(629, 37)
        Me.txtTy_le.Name = "txtTy_le"
        Me.txtTy_le.Size = New System.Drawing.Size(63, 20)
        Me.txtTy_le.TabIndex = 202
        Me.txtTy_le.Visible = False
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(822, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 24)
        Me.Label15.TabIndex = 196
        Me.Label15.Text = "Điểm Y:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Visible = False
        'txtY
        Me.txtY.Location = New System.Drawing.Point(889, 37)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(77, 20)
        Me.txtY.TabIndex = 202
        Me.txtY.Visible = False
        'frmEDU_BangDiemChiTietSinhVien
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1168, 510)
        Me.Controls.Add(Me.grcDiem)
        Me.Controls.Add(Me.grcHocPhanThi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbNam_hoc_thi)
        Me.Controls.Add(Me.cmbHoc_ky_thi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbLan_thi)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtY)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTy_le)
        Me.Controls.Add(Me.txtX)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.optKy_phu)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmbID_mon)
        Me.Controls.Add(Me.lblLoai_chungchi)
        Me.Controls.Add(Me.txtMa_sv)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdPrintList)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Xep_loai_tn)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmEDU_BangDiemChiTietSinhVien"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BANG DIEM SINH VIEN"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMa_sv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcHocPhanThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvHocPhanThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTy_le.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
