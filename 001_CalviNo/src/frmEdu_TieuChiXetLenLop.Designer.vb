<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEdu_TieuChiXetLenLop
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEdu_TieuChiXetLenLop))
        Me.tabXetHocTap = New DevExpress.XtraTab.XtraTabControl()
        Me.tabCanhBao = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.txtTBCHT_NamXet = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCHT_NamXet = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTBCHT_2Ky = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCHT_2Ky = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTBCHT_KyDau = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCHT_KyDau = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTBCHT_Ky_BK = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCHT_Ky_BK = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtSo_TC_F = New DevExpress.XtraEditors.TextEdit()
        Me.chkSo_TC_F = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtTBCTL_Nam4 = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCTL_Nam4 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTBCTL_Nam3 = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCTL_Nam3 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTBCTL_Nam2 = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCTL_Nam2 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTBCTL_Nam1 = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCTL_Nam1 = New DevExpress.XtraEditors.CheckEdit()
        Me.tabThoi_hoc = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.chkLan_canh_bao = New DevExpress.XtraEditors.CheckEdit()
        Me.txtSo_lan_cho_phep = New DevExpress.XtraEditors.TextEdit()
        Me.txtLan_canh_bao = New DevExpress.XtraEditors.TextEdit()
        Me.txtTBCHT10 = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCHT10 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTBCHT4 = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCHT4 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTBCMH = New DevExpress.XtraEditors.TextEdit()
        Me.chkTBCMH = New DevExpress.XtraEditors.CheckEdit()
        Me.tabQuyDinh = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtThoi_hoc = New DevExpress.XtraEditors.TextEdit()
        Me.txtCanh_bao2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtCanh_bao1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtBinh_thuong = New DevExpress.XtraEditors.TextEdit()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.tabXetHocTap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabXetHocTap.SuspendLayout()
        Me.tabCanhBao.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtTBCHT_NamXet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCHT_NamXet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCHT_2Ky.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCHT_2Ky.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCHT_KyDau.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCHT_KyDau.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCHT_Ky_BK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCHT_Ky_BK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtSo_TC_F.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSo_TC_F.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtTBCTL_Nam4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCTL_Nam4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCTL_Nam3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCTL_Nam3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCTL_Nam2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCTL_Nam2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCTL_Nam1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCTL_Nam1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabThoi_hoc.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.chkLan_canh_bao.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSo_lan_cho_phep.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLan_canh_bao.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCHT10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCHT10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCHT4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCHT4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBCMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabQuyDinh.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.txtThoi_hoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCanh_bao2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCanh_bao1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBinh_thuong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabXetHocTap
        '
        Me.tabXetHocTap.Location = New System.Drawing.Point(12, 0)
        Me.tabXetHocTap.Name = "tabXetHocTap"
        Me.tabXetHocTap.SelectedTabPage = Me.tabCanhBao
        Me.tabXetHocTap.Size = New System.Drawing.Size(592, 281)
        Me.tabXetHocTap.TabIndex = 0
        Me.tabXetHocTap.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabCanhBao, Me.tabThoi_hoc, Me.tabQuyDinh})
        '
        'tabCanhBao
        '
        Me.tabCanhBao.Controls.Add(Me.GroupControl3)
        Me.tabCanhBao.Controls.Add(Me.GroupControl4)
        Me.tabCanhBao.Controls.Add(Me.GroupControl1)
        Me.tabCanhBao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabCanhBao.Name = "tabCanhBao"
        Me.tabCanhBao.Size = New System.Drawing.Size(585, 252)
        Me.tabCanhBao.Text = "QUY ĐỊNH CẢNH BÁO KẾT QUẢ HỌC TẬP"
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.txtTBCHT_NamXet)
        Me.GroupControl3.Controls.Add(Me.chkTBCHT_NamXet)
        Me.GroupControl3.Controls.Add(Me.txtTBCHT_2Ky)
        Me.GroupControl3.Controls.Add(Me.chkTBCHT_2Ky)
        Me.GroupControl3.Controls.Add(Me.txtTBCHT_KyDau)
        Me.GroupControl3.Controls.Add(Me.chkTBCHT_KyDau)
        Me.GroupControl3.Controls.Add(Me.txtTBCHT_Ky_BK)
        Me.GroupControl3.Controls.Add(Me.chkTBCHT_Ky_BK)
        Me.GroupControl3.Location = New System.Drawing.Point(295, 13)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(282, 180)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "2. XÉT ĐIỂM TRUNG BÌNH CHUNG HỌC KỲ"
        '
        'txtTBCHT_NamXet
        '
        Me.txtTBCHT_NamXet.EditValue = "0.7"
        Me.txtTBCHT_NamXet.Location = New System.Drawing.Point(152, 112)
        Me.txtTBCHT_NamXet.Name = "txtTBCHT_NamXet"
        Me.txtTBCHT_NamXet.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCHT_NamXet.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCHT_NamXet.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCHT_NamXet.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCHT_NamXet.TabIndex = 1
        '
        'chkTBCHT_NamXet
        '
        Me.chkTBCHT_NamXet.Location = New System.Drawing.Point(15, 113)
        Me.chkTBCHT_NamXet.Name = "chkTBCHT_NamXet"
        Me.chkTBCHT_NamXet.Properties.Caption = "TBCHT của năm xét"
        Me.chkTBCHT_NamXet.Size = New System.Drawing.Size(131, 19)
        Me.chkTBCHT_NamXet.TabIndex = 0
        '
        'txtTBCHT_2Ky
        '
        Me.txtTBCHT_2Ky.EditValue = "1.2"
        Me.txtTBCHT_2Ky.Location = New System.Drawing.Point(152, 86)
        Me.txtTBCHT_2Ky.Name = "txtTBCHT_2Ky"
        Me.txtTBCHT_2Ky.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCHT_2Ky.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCHT_2Ky.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCHT_2Ky.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCHT_2Ky.TabIndex = 1
        '
        'chkTBCHT_2Ky
        '
        Me.chkTBCHT_2Ky.Location = New System.Drawing.Point(15, 87)
        Me.chkTBCHT_2Ky.Name = "chkTBCHT_2Ky"
        Me.chkTBCHT_2Ky.Properties.Caption = "TBCHT 2 Kỳ liên tiếp"
        Me.chkTBCHT_2Ky.Size = New System.Drawing.Size(131, 19)
        Me.chkTBCHT_2Ky.TabIndex = 0
        '
        'txtTBCHT_KyDau
        '
        Me.txtTBCHT_KyDau.EditValue = "0.8"
        Me.txtTBCHT_KyDau.Location = New System.Drawing.Point(152, 60)
        Me.txtTBCHT_KyDau.Name = "txtTBCHT_KyDau"
        Me.txtTBCHT_KyDau.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCHT_KyDau.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCHT_KyDau.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCHT_KyDau.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCHT_KyDau.TabIndex = 1
        '
        'chkTBCHT_KyDau
        '
        Me.chkTBCHT_KyDau.Location = New System.Drawing.Point(15, 61)
        Me.chkTBCHT_KyDau.Name = "chkTBCHT_KyDau"
        Me.chkTBCHT_KyDau.Properties.Caption = "TBCHT Kỳ đầu khoá"
        Me.chkTBCHT_KyDau.Size = New System.Drawing.Size(122, 19)
        Me.chkTBCHT_KyDau.TabIndex = 0
        '
        'txtTBCHT_Ky_BK
        '
        Me.txtTBCHT_Ky_BK.EditValue = "1.0"
        Me.txtTBCHT_Ky_BK.Location = New System.Drawing.Point(152, 34)
        Me.txtTBCHT_Ky_BK.Name = "txtTBCHT_Ky_BK"
        Me.txtTBCHT_Ky_BK.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCHT_Ky_BK.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCHT_Ky_BK.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCHT_Ky_BK.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCHT_Ky_BK.TabIndex = 1
        '
        'chkTBCHT_Ky_BK
        '
        Me.chkTBCHT_Ky_BK.Location = New System.Drawing.Point(15, 35)
        Me.chkTBCHT_Ky_BK.Name = "chkTBCHT_Ky_BK"
        Me.chkTBCHT_Ky_BK.Properties.Caption = "TBCHT Kỳ bất kỳ"
        Me.chkTBCHT_Ky_BK.Size = New System.Drawing.Size(104, 19)
        Me.chkTBCHT_Ky_BK.TabIndex = 0
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.txtSo_TC_F)
        Me.GroupControl4.Controls.Add(Me.chkSo_TC_F)
        Me.GroupControl4.Location = New System.Drawing.Point(13, 199)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(282, 45)
        Me.GroupControl4.TabIndex = 0
        Me.GroupControl4.Text = "3. XÉT TỔNG SỐ TÍN CHỈ BỊ ĐIỂM F"
        '
        'txtSo_TC_F
        '
        Me.txtSo_TC_F.EditValue = "24"
        Me.txtSo_TC_F.Location = New System.Drawing.Point(179, 23)
        Me.txtSo_TC_F.Name = "txtSo_TC_F"
        Me.txtSo_TC_F.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSo_TC_F.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSo_TC_F.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtSo_TC_F.Size = New System.Drawing.Size(77, 20)
        Me.txtSo_TC_F.TabIndex = 1
        '
        'chkSo_TC_F
        '
        Me.chkSo_TC_F.Location = New System.Drawing.Point(15, 24)
        Me.chkSo_TC_F.Name = "chkSo_TC_F"
        Me.chkSo_TC_F.Properties.Caption = "Xét tổng số tín chỉ bị điểm F>"
        Me.chkSo_TC_F.Size = New System.Drawing.Size(167, 19)
        Me.chkSo_TC_F.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.txtTBCTL_Nam4)
        Me.GroupControl1.Controls.Add(Me.chkTBCTL_Nam4)
        Me.GroupControl1.Controls.Add(Me.txtTBCTL_Nam3)
        Me.GroupControl1.Controls.Add(Me.chkTBCTL_Nam3)
        Me.GroupControl1.Controls.Add(Me.txtTBCTL_Nam2)
        Me.GroupControl1.Controls.Add(Me.chkTBCTL_Nam2)
        Me.GroupControl1.Controls.Add(Me.txtTBCTL_Nam1)
        Me.GroupControl1.Controls.Add(Me.chkTBCTL_Nam1)
        Me.GroupControl1.Location = New System.Drawing.Point(8, 13)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(282, 180)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "1. XÉT ĐIỂM TRUNG BÌNH CHUNG TÍCH LŨY"
        '
        'txtTBCTL_Nam4
        '
        Me.txtTBCTL_Nam4.EditValue = "1.8"
        Me.txtTBCTL_Nam4.Location = New System.Drawing.Point(125, 113)
        Me.txtTBCTL_Nam4.Name = "txtTBCTL_Nam4"
        Me.txtTBCTL_Nam4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCTL_Nam4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCTL_Nam4.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCTL_Nam4.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCTL_Nam4.TabIndex = 1
        '
        'chkTBCTL_Nam4
        '
        Me.chkTBCTL_Nam4.Location = New System.Drawing.Point(15, 113)
        Me.chkTBCTL_Nam4.Name = "chkTBCTL_Nam4"
        Me.chkTBCTL_Nam4.Properties.Caption = "TBCTL Năm bốn"
        Me.chkTBCTL_Nam4.Size = New System.Drawing.Size(104, 19)
        Me.chkTBCTL_Nam4.TabIndex = 0
        '
        'txtTBCTL_Nam3
        '
        Me.txtTBCTL_Nam3.EditValue = "1.6"
        Me.txtTBCTL_Nam3.Location = New System.Drawing.Point(125, 87)
        Me.txtTBCTL_Nam3.Name = "txtTBCTL_Nam3"
        Me.txtTBCTL_Nam3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCTL_Nam3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCTL_Nam3.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCTL_Nam3.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCTL_Nam3.TabIndex = 1
        '
        'chkTBCTL_Nam3
        '
        Me.chkTBCTL_Nam3.Location = New System.Drawing.Point(15, 87)
        Me.chkTBCTL_Nam3.Name = "chkTBCTL_Nam3"
        Me.chkTBCTL_Nam3.Properties.Caption = "TBCTL Năm ba"
        Me.chkTBCTL_Nam3.Size = New System.Drawing.Size(104, 19)
        Me.chkTBCTL_Nam3.TabIndex = 0
        '
        'txtTBCTL_Nam2
        '
        Me.txtTBCTL_Nam2.EditValue = "1.4"
        Me.txtTBCTL_Nam2.Location = New System.Drawing.Point(125, 61)
        Me.txtTBCTL_Nam2.Name = "txtTBCTL_Nam2"
        Me.txtTBCTL_Nam2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCTL_Nam2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCTL_Nam2.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCTL_Nam2.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCTL_Nam2.TabIndex = 1
        '
        'chkTBCTL_Nam2
        '
        Me.chkTBCTL_Nam2.Location = New System.Drawing.Point(15, 61)
        Me.chkTBCTL_Nam2.Name = "chkTBCTL_Nam2"
        Me.chkTBCTL_Nam2.Properties.Caption = "TBCTL Năm hai"
        Me.chkTBCTL_Nam2.Size = New System.Drawing.Size(104, 19)
        Me.chkTBCTL_Nam2.TabIndex = 0
        '
        'txtTBCTL_Nam1
        '
        Me.txtTBCTL_Nam1.EditValue = "1.2"
        Me.txtTBCTL_Nam1.Location = New System.Drawing.Point(125, 35)
        Me.txtTBCTL_Nam1.Name = "txtTBCTL_Nam1"
        Me.txtTBCTL_Nam1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCTL_Nam1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCTL_Nam1.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCTL_Nam1.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCTL_Nam1.TabIndex = 1
        '
        'chkTBCTL_Nam1
        '
        Me.chkTBCTL_Nam1.Location = New System.Drawing.Point(15, 35)
        Me.chkTBCTL_Nam1.Name = "chkTBCTL_Nam1"
        Me.chkTBCTL_Nam1.Properties.Caption = "TBCTL Năm đầu"
        Me.chkTBCTL_Nam1.Size = New System.Drawing.Size(104, 19)
        Me.chkTBCTL_Nam1.TabIndex = 0
        '
        'tabThoi_hoc
        '
        Me.tabThoi_hoc.Controls.Add(Me.GroupControl5)
        Me.tabThoi_hoc.Name = "tabThoi_hoc"
        Me.tabThoi_hoc.Size = New System.Drawing.Size(585, 252)
        Me.tabThoi_hoc.Text = "QUY ĐỊNH BUỘC THÔI HỌC"
        '
        'GroupControl5
        '
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.LabelControl1)
        Me.GroupControl5.Controls.Add(Me.chkLan_canh_bao)
        Me.GroupControl5.Controls.Add(Me.txtSo_lan_cho_phep)
        Me.GroupControl5.Controls.Add(Me.txtLan_canh_bao)
        Me.GroupControl5.Controls.Add(Me.txtTBCHT10)
        Me.GroupControl5.Controls.Add(Me.chkTBCHT10)
        Me.GroupControl5.Controls.Add(Me.txtTBCHT4)
        Me.GroupControl5.Controls.Add(Me.chkTBCHT4)
        Me.GroupControl5.Controls.Add(Me.txtTBCMH)
        Me.GroupControl5.Controls.Add(Me.chkTBCMH)
        Me.GroupControl5.Location = New System.Drawing.Point(62, 22)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(451, 180)
        Me.GroupControl5.TabIndex = 1
        Me.GroupControl5.Text = "Quy định buộc THÔI HỌC"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(34, 154)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(212, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Số lần CẢNH BÁO cho phép (Không liên tiếp)"
        Me.LabelControl1.Visible = False
        '
        'chkLan_canh_bao
        '
        Me.chkLan_canh_bao.EditValue = True
        Me.chkLan_canh_bao.Location = New System.Drawing.Point(15, 129)
        Me.chkLan_canh_bao.Name = "chkLan_canh_bao"
        Me.chkLan_canh_bao.Properties.Caption = "Số lần bị CẢNH BÁO liên tiếp kể cả học kỳ đang xét"
        Me.chkLan_canh_bao.Size = New System.Drawing.Size(277, 19)
        Me.chkLan_canh_bao.TabIndex = 0
        '
        'txtSo_lan_cho_phep
        '
        Me.txtSo_lan_cho_phep.EditValue = "3"
        Me.txtSo_lan_cho_phep.Location = New System.Drawing.Point(255, 151)
        Me.txtSo_lan_cho_phep.Name = "txtSo_lan_cho_phep"
        Me.txtSo_lan_cho_phep.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSo_lan_cho_phep.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSo_lan_cho_phep.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtSo_lan_cho_phep.Size = New System.Drawing.Size(77, 20)
        Me.txtSo_lan_cho_phep.TabIndex = 1
        Me.txtSo_lan_cho_phep.Visible = False
        '
        'txtLan_canh_bao
        '
        Me.txtLan_canh_bao.EditValue = "3"
        Me.txtLan_canh_bao.Location = New System.Drawing.Point(292, 128)
        Me.txtLan_canh_bao.Name = "txtLan_canh_bao"
        Me.txtLan_canh_bao.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLan_canh_bao.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtLan_canh_bao.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtLan_canh_bao.Size = New System.Drawing.Size(77, 20)
        Me.txtLan_canh_bao.TabIndex = 1
        '
        'txtTBCHT10
        '
        Me.txtTBCHT10.EditValue = "0"
        Me.txtTBCHT10.Location = New System.Drawing.Point(175, 104)
        Me.txtTBCHT10.Name = "txtTBCHT10"
        Me.txtTBCHT10.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCHT10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCHT10.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCHT10.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCHT10.TabIndex = 1
        '
        'chkTBCHT10
        '
        Me.chkTBCHT10.Location = New System.Drawing.Point(15, 103)
        Me.chkTBCHT10.Name = "chkTBCHT10"
        Me.chkTBCHT10.Properties.Caption = "TBCHT học kỳ thang 10 <= "
        Me.chkTBCHT10.Size = New System.Drawing.Size(154, 19)
        Me.chkTBCHT10.TabIndex = 0
        '
        'txtTBCHT4
        '
        Me.txtTBCHT4.EditValue = "0"
        Me.txtTBCHT4.Location = New System.Drawing.Point(175, 77)
        Me.txtTBCHT4.Name = "txtTBCHT4"
        Me.txtTBCHT4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCHT4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCHT4.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCHT4.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCHT4.TabIndex = 1
        '
        'chkTBCHT4
        '
        Me.chkTBCHT4.Location = New System.Drawing.Point(15, 77)
        Me.chkTBCHT4.Name = "chkTBCHT4"
        Me.chkTBCHT4.Properties.Caption = "TBCHT học kỳ thang 4 <= "
        Me.chkTBCHT4.Size = New System.Drawing.Size(154, 19)
        Me.chkTBCHT4.TabIndex = 0
        '
        'txtTBCMH
        '
        Me.txtTBCMH.EditValue = "0"
        Me.txtTBCMH.Location = New System.Drawing.Point(349, 51)
        Me.txtTBCMH.Name = "txtTBCMH"
        Me.txtTBCMH.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTBCMH.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTBCMH.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTBCMH.Size = New System.Drawing.Size(77, 20)
        Me.txtTBCMH.TabIndex = 1
        '
        'chkTBCMH
        '
        Me.chkTBCMH.Location = New System.Drawing.Point(15, 51)
        Me.chkTBCMH.Name = "chkTBCMH"
        Me.chkTBCMH.Properties.Caption = "Không học học phần nào trong một học kỳ hoặc TBCMH T10="
        Me.chkTBCMH.Size = New System.Drawing.Size(328, 19)
        Me.chkTBCMH.TabIndex = 0
        '
        'tabQuyDinh
        '
        Me.tabQuyDinh.Controls.Add(Me.GroupControl6)
        Me.tabQuyDinh.Name = "tabQuyDinh"
        Me.tabQuyDinh.Size = New System.Drawing.Size(585, 252)
        Me.tabQuyDinh.Text = "ĐỊNH NGHĨA KẾT QUẢ HỌC TẬP"
        '
        'GroupControl6
        '
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.LabelControl6)
        Me.GroupControl6.Controls.Add(Me.LabelControl5)
        Me.GroupControl6.Controls.Add(Me.LabelControl4)
        Me.GroupControl6.Controls.Add(Me.LabelControl3)
        Me.GroupControl6.Controls.Add(Me.txtThoi_hoc)
        Me.GroupControl6.Controls.Add(Me.txtCanh_bao2)
        Me.GroupControl6.Controls.Add(Me.txtCanh_bao1)
        Me.GroupControl6.Controls.Add(Me.txtBinh_thuong)
        Me.GroupControl6.Location = New System.Drawing.Point(43, 16)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(493, 246)
        Me.GroupControl6.TabIndex = 0
        Me.GroupControl6.Text = "ĐỊNH NGHĨA KẾT QUẢ HỌC TẬP"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(145, 145)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "THÔI HỌC:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(62, 119)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(137, 13)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "CẢNH BÁO 2 LẦN LIÊN TIẾP:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(96, 93)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "CẢNH BÁO LẦN ĐẦU:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(125, 67)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "BÌNH THƯỜNG:"
        '
        'txtThoi_hoc
        '
        Me.txtThoi_hoc.EditValue = "Thôi học"
        Me.txtThoi_hoc.Location = New System.Drawing.Point(205, 142)
        Me.txtThoi_hoc.Name = "txtThoi_hoc"
        Me.txtThoi_hoc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtThoi_hoc.Properties.Appearance.Options.UseFont = True
        Me.txtThoi_hoc.Properties.Appearance.Options.UseTextOptions = True
        Me.txtThoi_hoc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtThoi_hoc.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtThoi_hoc.Size = New System.Drawing.Size(140, 20)
        Me.txtThoi_hoc.TabIndex = 3
        '
        'txtCanh_bao2
        '
        Me.txtCanh_bao2.EditValue = "Cảnh báo 2"
        Me.txtCanh_bao2.Location = New System.Drawing.Point(205, 116)
        Me.txtCanh_bao2.Name = "txtCanh_bao2"
        Me.txtCanh_bao2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCanh_bao2.Properties.Appearance.Options.UseFont = True
        Me.txtCanh_bao2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCanh_bao2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCanh_bao2.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtCanh_bao2.Size = New System.Drawing.Size(140, 20)
        Me.txtCanh_bao2.TabIndex = 3
        '
        'txtCanh_bao1
        '
        Me.txtCanh_bao1.EditValue = "Cảnh báo 1"
        Me.txtCanh_bao1.Location = New System.Drawing.Point(205, 90)
        Me.txtCanh_bao1.Name = "txtCanh_bao1"
        Me.txtCanh_bao1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCanh_bao1.Properties.Appearance.Options.UseFont = True
        Me.txtCanh_bao1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCanh_bao1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCanh_bao1.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtCanh_bao1.Size = New System.Drawing.Size(140, 20)
        Me.txtCanh_bao1.TabIndex = 3
        '
        'txtBinh_thuong
        '
        Me.txtBinh_thuong.EditValue = "Bình thường"
        Me.txtBinh_thuong.Location = New System.Drawing.Point(205, 64)
        Me.txtBinh_thuong.Name = "txtBinh_thuong"
        Me.txtBinh_thuong.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtBinh_thuong.Properties.Appearance.Options.UseFont = True
        Me.txtBinh_thuong.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBinh_thuong.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtBinh_thuong.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtBinh_thuong.Size = New System.Drawing.Size(140, 20)
        Me.txtBinh_thuong.TabIndex = 3
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageIndex = 4
        Me.cmdClose.Location = New System.Drawing.Point(526, 287)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 25)
        Me.cmdClose.TabIndex = 167
        Me.cmdClose.Text = "Thoát"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Appearance.Options.UseFont = True
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.ImageIndex = 15
        Me.cmdSave.Location = New System.Drawing.Point(445, 287)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(72, 25)
        Me.cmdSave.TabIndex = 166
        Me.cmdSave.Text = "Lưu"
        '
        'frmEdu_TieuChiXetLenLop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 314)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.tabXetHocTap)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEdu_TieuChiXetLenLop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CÁC TIÊU CHI KHI XÉT KẾT QUẢ HỌC TẬP"
        CType(Me.tabXetHocTap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabXetHocTap.ResumeLayout(False)
        Me.tabCanhBao.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.txtTBCHT_NamXet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCHT_NamXet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCHT_2Ky.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCHT_2Ky.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCHT_KyDau.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCHT_KyDau.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCHT_Ky_BK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCHT_Ky_BK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.txtSo_TC_F.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSo_TC_F.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtTBCTL_Nam4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCTL_Nam4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCTL_Nam3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCTL_Nam3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCTL_Nam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCTL_Nam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCTL_Nam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCTL_Nam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabThoi_hoc.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.chkLan_canh_bao.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSo_lan_cho_phep.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLan_canh_bao.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCHT10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCHT10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCHT4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCHT4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBCMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabQuyDinh.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.txtThoi_hoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCanh_bao2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCanh_bao1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBinh_thuong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabXetHocTap As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabCanhBao As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabThoi_hoc As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabQuyDinh As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtTBCTL_Nam1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCTL_Nam1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCTL_Nam4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCTL_Nam4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCTL_Nam3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCTL_Nam3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCTL_Nam2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCTL_Nam2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtTBCHT_NamXet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCHT_NamXet As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCHT_2Ky As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCHT_2Ky As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCHT_KyDau As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCHT_KyDau As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCHT_Ky_BK As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCHT_Ky_BK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkSo_TC_F As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtSo_TC_F As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkLan_canh_bao As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCHT10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCHT10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCHT4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCHT4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTBCMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTBCMH As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtLan_canh_bao As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSo_lan_cho_phep As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCanh_bao2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCanh_bao1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBinh_thuong As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtThoi_hoc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
End Class
