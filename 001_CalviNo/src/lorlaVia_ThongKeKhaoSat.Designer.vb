<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_ThongKeKhaoSat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbLopTinChi = New System.Windows.Forms.ComboBox()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbID_he = New System.Windows.Forms.ComboBox()
        Me.cmbKy_dang_ky = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpTuNgay = New System.Windows.Forms.DateTimePicker()
        Me.dtpDenNgay = New System.Windows.Forms.DateTimePicker()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdThongKeLop = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblThucHien = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpTuNgay1 = New System.Windows.Forms.DateTimePicker()
        Me.dtpDenNgay1 = New System.Windows.Forms.DateTimePicker()
        Me.cmdThongKeKhoa = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.cmbNamKhoa = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbHocKyKhoa = New System.Windows.Forms.ComboBox()
        Me.cmbKhoa = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdExportK = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(2, -1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1126, 557)
        Me.TabControl1.TabIndex = 33
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.cmbLopTinChi)
        Me.TabPage1.Controls.Add(Me.cmbNam_hoc)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.cmbHoc_ky)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmbID_he)
        Me.TabPage1.Controls.Add(Me.cmbKy_dang_ky)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.dtpTuNgay)
        Me.TabPage1.Controls.Add(Me.dtpDenNgay)
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.cmdExport)
        Me.TabPage1.Controls.Add(Me.cmdThongKeLop)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1118, 531)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Báo cáo theo lớp tín chỉ"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(675, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Lớp tín chỉ:"
        '
        'cmbLopTinChi
        '
        Me.cmbLopTinChi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLopTinChi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLopTinChi.FormattingEnabled = True
        Me.cmbLopTinChi.Location = New System.Drawing.Point(743, 5)
        Me.cmbLopTinChi.Name = "cmbLopTinChi"
        Me.cmbLopTinChi.Size = New System.Drawing.Size(369, 21)
        Me.cmbLopTinChi.TabIndex = 45
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_hoc.Location = New System.Drawing.Point(168, 6)
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        Me.cmbNam_hoc.Size = New System.Drawing.Size(91, 21)
        Me.cmbNam_hoc.TabIndex = 44
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(21, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 21)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Kỳ:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky.Items.AddRange(New Object() {"1", "2"})
        Me.cmbHoc_ky.Location = New System.Drawing.Point(49, 6)
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        Me.cmbHoc_ky.Size = New System.Drawing.Size(52, 21)
        Me.cmbHoc_ky.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(259, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 21)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Hệ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_he
        '
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_he.Location = New System.Drawing.Point(296, 6)
        Me.cmbID_he.Name = "cmbID_he"
        Me.cmbID_he.Size = New System.Drawing.Size(213, 21)
        Me.cmbID_he.TabIndex = 40
        '
        'cmbKy_dang_ky
        '
        Me.cmbKy_dang_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKy_dang_ky.Location = New System.Drawing.Point(555, 6)
        Me.cmbKy_dang_ky.Name = "cmbKy_dang_ky"
        Me.cmbKy_dang_ky.Size = New System.Drawing.Size(111, 21)
        Me.cmbKy_dang_ky.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(101, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 21)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Năm học:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(509, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 21)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Đợt:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(498, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Đến ngày:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(275, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Khảo sát từ ngày:"
        '
        'dtpTuNgay
        '
        Me.dtpTuNgay.CustomFormat = ""
        Me.dtpTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTuNgay.Location = New System.Drawing.Point(385, 34)
        Me.dtpTuNgay.Name = "dtpTuNgay"
        Me.dtpTuNgay.Size = New System.Drawing.Size(106, 20)
        Me.dtpTuNgay.TabIndex = 34
        '
        'dtpDenNgay
        '
        Me.dtpDenNgay.CustomFormat = ""
        Me.dtpDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDenNgay.Location = New System.Drawing.Point(560, 34)
        Me.dtpDenNgay.Name = "dtpDenNgay"
        Me.dtpDenNgay.Size = New System.Drawing.Size(106, 20)
        Me.dtpDenNgay.TabIndex = 33
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 60)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1106, 468)
        Me.DataGridView1.TabIndex = 32
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(753, 32)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(75, 23)
        Me.cmdExport.TabIndex = 31
        Me.cmdExport.Text = "Xuất Excel"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'cmdThongKeLop
        '
        Me.cmdThongKeLop.Location = New System.Drawing.Point(672, 32)
        Me.cmdThongKeLop.Name = "cmdThongKeLop"
        Me.cmdThongKeLop.Size = New System.Drawing.Size(75, 23)
        Me.cmdThongKeLop.TabIndex = 31
        Me.cmdThongKeLop.Text = "Tổng hợp"
        Me.cmdThongKeLop.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdExportK)
        Me.TabPage2.Controls.Add(Me.lblThucHien)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.dtpTuNgay1)
        Me.TabPage2.Controls.Add(Me.dtpDenNgay1)
        Me.TabPage2.Controls.Add(Me.cmdThongKeKhoa)
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Controls.Add(Me.cmbNamKhoa)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.cmbHocKyKhoa)
        Me.TabPage2.Controls.Add(Me.cmbKhoa)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1118, 531)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Báo cáo theo khoa"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblThucHien
        '
        Me.lblThucHien.AutoSize = True
        Me.lblThucHien.Location = New System.Drawing.Point(327, 79)
        Me.lblThucHien.Name = "lblThucHien"
        Me.lblThucHien.Size = New System.Drawing.Size(0, 13)
        Me.lblThucHien.TabIndex = 41
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(768, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Đến ngày:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(545, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Khảo sát từ ngày:"
        '
        'dtpTuNgay1
        '
        Me.dtpTuNgay1.CustomFormat = ""
        Me.dtpTuNgay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTuNgay1.Location = New System.Drawing.Point(655, 6)
        Me.dtpTuNgay1.Name = "dtpTuNgay1"
        Me.dtpTuNgay1.Size = New System.Drawing.Size(106, 20)
        Me.dtpTuNgay1.TabIndex = 38
        '
        'dtpDenNgay1
        '
        Me.dtpDenNgay1.CustomFormat = ""
        Me.dtpDenNgay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDenNgay1.Location = New System.Drawing.Point(830, 6)
        Me.dtpDenNgay1.Name = "dtpDenNgay1"
        Me.dtpDenNgay1.Size = New System.Drawing.Size(106, 20)
        Me.dtpDenNgay1.TabIndex = 37
        '
        'cmdThongKeKhoa
        '
        Me.cmdThongKeKhoa.Location = New System.Drawing.Point(944, 5)
        Me.cmdThongKeKhoa.Name = "cmdThongKeKhoa"
        Me.cmdThongKeKhoa.Size = New System.Drawing.Size(75, 23)
        Me.cmdThongKeKhoa.TabIndex = 34
        Me.cmdThongKeKhoa.Text = "Tổng hợp"
        Me.cmdThongKeKhoa.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(6, 34)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(1106, 491)
        Me.DataGridView2.TabIndex = 33
        '
        'cmbNamKhoa
        '
        Me.cmbNamKhoa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNamKhoa.FormattingEnabled = True
        Me.cmbNamKhoa.Items.AddRange(New Object() {"2014-2015", "2015-2016", "2016-2017", "2017-2018", "2018-2019", "2019-2020", "2020-2021", "2021-2022", "2022-2023", "2023-2024", "2024-2025", "2025-2026"})
        Me.cmbNamKhoa.Location = New System.Drawing.Point(141, 6)
        Me.cmbNamKhoa.Name = "cmbNamKhoa"
        Me.cmbNamKhoa.Size = New System.Drawing.Size(120, 21)
        Me.cmbNamKhoa.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(109, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Năm:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Học kỳ:"
        '
        'cmbHocKyKhoa
        '
        Me.cmbHocKyKhoa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHocKyKhoa.FormattingEnabled = True
        Me.cmbHocKyKhoa.Items.AddRange(New Object() {"1", "2"})
        Me.cmbHocKyKhoa.Location = New System.Drawing.Point(49, 6)
        Me.cmbHocKyKhoa.Name = "cmbHocKyKhoa"
        Me.cmbHocKyKhoa.Size = New System.Drawing.Size(60, 21)
        Me.cmbHocKyKhoa.TabIndex = 31
        '
        'cmbKhoa
        '
        Me.cmbKhoa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKhoa.FormattingEnabled = True
        Me.cmbKhoa.Location = New System.Drawing.Point(296, 6)
        Me.cmbKhoa.Name = "cmbKhoa"
        Me.cmbKhoa.Size = New System.Drawing.Size(236, 21)
        Me.cmbKhoa.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(261, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Khoa:"
        '
        'cmdExportK
        '
        Me.cmdExportK.Location = New System.Drawing.Point(1025, 5)
        Me.cmdExportK.Name = "cmdExportK"
        Me.cmdExportK.Size = New System.Drawing.Size(75, 23)
        Me.cmdExportK.TabIndex = 42
        Me.cmdExportK.Text = "Xuất Excel"
        Me.cmdExportK.UseVisualStyleBackColor = True
        '
        'lorlaVia_ThongKeKhaoSat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1131, 561)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "lorlaVia_ThongKeKhaoSat"
        Me.Text = "THỐNG KÊ KHẢO SÁT CHẤT LƯỢNG ĐÀO TẠO"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdThongKeLop As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblThucHien As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpTuNgay1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDenNgay1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdThongKeKhoa As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents cmbNamKhoa As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbHocKyKhoa As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKhoa As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbID_he As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKy_dang_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbLopTinChi As System.Windows.Forms.ComboBox
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents cmdExportK As System.Windows.Forms.Button
End Class
