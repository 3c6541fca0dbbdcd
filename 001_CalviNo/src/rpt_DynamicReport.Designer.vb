<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rpt_DynamicReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_DynamicReport))
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.DetailReport = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.DetailCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.Tieu_de_nguoi_ky_3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_chuc_danh_3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_ngay_ki = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_nguoi_ki_1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_nguoi_ki_2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_chuc_danh_1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_chuc_danh_2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.pTieu_de_ten_bo = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_ten_truong = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_bao_cao = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_nguoi_ky_1 = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_nguoi_ky_2 = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_nguoi_ky_3 = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_nguoi_ky_4 = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_chuc_danh_1 = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_chuc_danh_2 = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_chuc_danh_3 = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_chuc_danh_4 = New DevExpress.XtraReports.Parameters.Parameter()
        Me.pTieu_de_ngay_ky = New DevExpress.XtraReports.Parameters.Parameter()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.Header = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.HeaderCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.pTieu_de_noi_ky = New DevExpress.XtraReports.Parameters.Parameter()
        CType(Me.DetailReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.DetailReport})
        resources.ApplyResources(Me.Detail, "Detail")
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.StylePriority.UseTextAlignment = False
        '
        'DetailReport
        '
        Me.DetailReport.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        resources.ApplyResources(Me.DetailReport, "DetailReport")
        Me.DetailReport.Name = "DetailReport"
        Me.DetailReport.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.DetailReport.StylePriority.UseBorders = False
        Me.DetailReport.StylePriority.UseFont = False
        Me.DetailReport.StylePriority.UseTextAlignment = False
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell2, Me.DetailCell})
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Name = "XrTableCell2"
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.RecordNumber
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Page
        Me.XrTableCell2.Summary = XrSummary1
        Me.XrTableCell2.Weight = 0.072105677274352961R
        '
        'DetailCell
        '
        Me.DetailCell.Name = "DetailCell"
        XrSummary2.Func = DevExpress.XtraReports.UI.SummaryFunc.RecordNumber
        Me.DetailCell.Summary = XrSummary2
        Me.DetailCell.Weight = 1.3777389236224296R
        '
        'TopMargin
        '
        resources.ApplyResources(Me.TopMargin, "TopMargin")
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'BottomMargin
        '
        resources.ApplyResources(Me.BottomMargin, "BottomMargin")
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'Tieu_de_ten_bo
        '
        resources.ApplyResources(Me.Tieu_de_ten_bo, "Tieu_de_ten_bo")
        Me.Tieu_de_ten_bo.Name = "Tieu_de_ten_bo"
        Me.Tieu_de_ten_bo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_bo.StylePriority.UseFont = False
        Me.Tieu_de_ten_bo.StylePriority.UseTextAlignment = False
        '
        'Tieu_de_ten_truong
        '
        resources.ApplyResources(Me.Tieu_de_ten_truong, "Tieu_de_ten_truong")
        Me.Tieu_de_ten_truong.Name = "Tieu_de_ten_truong"
        Me.Tieu_de_ten_truong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ten_truong.StylePriority.UseFont = False
        Me.Tieu_de_ten_truong.StylePriority.UseTextAlignment = False
        '
        'XrLabel1
        '
        resources.ApplyResources(Me.XrLabel1, "XrLabel1")
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        '
        'XrLabel2
        '
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        '
        'Tieu_de1
        '
        resources.ApplyResources(Me.Tieu_de1, "Tieu_de1")
        Me.Tieu_de1.Multiline = True
        Me.Tieu_de1.Name = "Tieu_de1"
        Me.Tieu_de1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de1.StylePriority.UseFont = False
        Me.Tieu_de1.StylePriority.UseTextAlignment = False
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel1, Me.Tieu_de1, Me.XrLabel2, Me.Tieu_de_ten_truong, Me.Tieu_de_ten_bo})
        resources.ApplyResources(Me.ReportHeader, "ReportHeader")
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_nguoi_ky_3, Me.Tieu_de_chuc_danh_3, Me.Tieu_de_ngay_ki, Me.Tieu_de_nguoi_ki_1, Me.Tieu_de_nguoi_ki_2, Me.Tieu_de_chuc_danh_1, Me.Tieu_de_chuc_danh_2})
        resources.ApplyResources(Me.ReportFooter, "ReportFooter")
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Tieu_de_nguoi_ky_3
        '
        resources.ApplyResources(Me.Tieu_de_nguoi_ky_3, "Tieu_de_nguoi_ky_3")
        Me.Tieu_de_nguoi_ky_3.Name = "Tieu_de_nguoi_ky_3"
        Me.Tieu_de_nguoi_ky_3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_nguoi_ky_3.StylePriority.UseFont = False
        Me.Tieu_de_nguoi_ky_3.StylePriority.UseTextAlignment = False
        '
        'Tieu_de_chuc_danh_3
        '
        resources.ApplyResources(Me.Tieu_de_chuc_danh_3, "Tieu_de_chuc_danh_3")
        Me.Tieu_de_chuc_danh_3.Name = "Tieu_de_chuc_danh_3"
        Me.Tieu_de_chuc_danh_3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_chuc_danh_3.StylePriority.UseFont = False
        Me.Tieu_de_chuc_danh_3.StylePriority.UseTextAlignment = False
        '
        'Tieu_de_ngay_ki
        '
        resources.ApplyResources(Me.Tieu_de_ngay_ki, "Tieu_de_ngay_ki")
        Me.Tieu_de_ngay_ki.Name = "Tieu_de_ngay_ki"
        Me.Tieu_de_ngay_ki.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_ngay_ki.StylePriority.UseFont = False
        Me.Tieu_de_ngay_ki.StylePriority.UseTextAlignment = False
        '
        'Tieu_de_nguoi_ki_1
        '
        resources.ApplyResources(Me.Tieu_de_nguoi_ki_1, "Tieu_de_nguoi_ki_1")
        Me.Tieu_de_nguoi_ki_1.Name = "Tieu_de_nguoi_ki_1"
        Me.Tieu_de_nguoi_ki_1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_nguoi_ki_1.StylePriority.UseFont = False
        Me.Tieu_de_nguoi_ki_1.StylePriority.UseTextAlignment = False
        '
        'Tieu_de_nguoi_ki_2
        '
        resources.ApplyResources(Me.Tieu_de_nguoi_ki_2, "Tieu_de_nguoi_ki_2")
        Me.Tieu_de_nguoi_ki_2.Name = "Tieu_de_nguoi_ki_2"
        Me.Tieu_de_nguoi_ki_2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_nguoi_ki_2.StylePriority.UseFont = False
        Me.Tieu_de_nguoi_ki_2.StylePriority.UseTextAlignment = False
        '
        'Tieu_de_chuc_danh_1
        '
        resources.ApplyResources(Me.Tieu_de_chuc_danh_1, "Tieu_de_chuc_danh_1")
        Me.Tieu_de_chuc_danh_1.Name = "Tieu_de_chuc_danh_1"
        Me.Tieu_de_chuc_danh_1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_chuc_danh_1.StylePriority.UseFont = False
        Me.Tieu_de_chuc_danh_1.StylePriority.UseTextAlignment = False
        '
        'Tieu_de_chuc_danh_2
        '
        resources.ApplyResources(Me.Tieu_de_chuc_danh_2, "Tieu_de_chuc_danh_2")
        Me.Tieu_de_chuc_danh_2.Name = "Tieu_de_chuc_danh_2"
        Me.Tieu_de_chuc_danh_2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_chuc_danh_2.StylePriority.UseFont = False
        Me.Tieu_de_chuc_danh_2.StylePriority.UseTextAlignment = False
        '
        'pTieu_de_ten_bo
        '
        Me.pTieu_de_ten_bo.Name = "pTieu_de_ten_bo"
        Me.pTieu_de_ten_bo.Value = ""
        '
        'pTieu_de_ten_truong
        '
        Me.pTieu_de_ten_truong.Name = "pTieu_de_ten_truong"
        Me.pTieu_de_ten_truong.Value = ""
        '
        'pTieu_de_bao_cao
        '
        Me.pTieu_de_bao_cao.Name = "pTieu_de_bao_cao"
        Me.pTieu_de_bao_cao.Value = ""
        '
        'pTieu_de_nguoi_ky_1
        '
        Me.pTieu_de_nguoi_ky_1.Name = "pTieu_de_nguoi_ky_1"
        Me.pTieu_de_nguoi_ky_1.Value = ""
        '
        'pTieu_de_nguoi_ky_2
        '
        Me.pTieu_de_nguoi_ky_2.Name = "pTieu_de_nguoi_ky_2"
        Me.pTieu_de_nguoi_ky_2.Value = ""
        '
        'pTieu_de_nguoi_ky_3
        '
        Me.pTieu_de_nguoi_ky_3.Name = "pTieu_de_nguoi_ky_3"
        Me.pTieu_de_nguoi_ky_3.Value = ""
        '
        'pTieu_de_nguoi_ky_4
        '
        Me.pTieu_de_nguoi_ky_4.Name = "pTieu_de_nguoi_ky_4"
        Me.pTieu_de_nguoi_ky_4.Value = ""
        '
        'pTieu_de_chuc_danh_1
        '
        Me.pTieu_de_chuc_danh_1.Name = "pTieu_de_chuc_danh_1"
        Me.pTieu_de_chuc_danh_1.Value = ""
        '
        'pTieu_de_chuc_danh_2
        '
        Me.pTieu_de_chuc_danh_2.Name = "pTieu_de_chuc_danh_2"
        Me.pTieu_de_chuc_danh_2.Value = ""
        '
        'pTieu_de_chuc_danh_3
        '
        Me.pTieu_de_chuc_danh_3.Name = "pTieu_de_chuc_danh_3"
        Me.pTieu_de_chuc_danh_3.Value = ""
        '
        'pTieu_de_chuc_danh_4
        '
        Me.pTieu_de_chuc_danh_4.Name = "pTieu_de_chuc_danh_4"
        Me.pTieu_de_chuc_danh_4.Value = ""
        '
        'pTieu_de_ngay_ky
        '
        Me.pTieu_de_ngay_ky.Name = "pTieu_de_ngay_ky"
        Me.pTieu_de_ngay_ky.Value = ""
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Header})
        resources.ApplyResources(Me.PageHeader, "PageHeader")
        Me.PageHeader.Name = "PageHeader"
        '
        'Header
        '
        Me.Header.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.Header, "Header")
        Me.Header.Name = "Header"
        Me.Header.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.Header.StylePriority.UseBorders = False
        Me.Header.StylePriority.UseFont = False
        Me.Header.StylePriority.UseTextAlignment = False
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.HeaderCell})
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Name = "XrTableCell1"
        resources.ApplyResources(Me.XrTableCell1, "XrTableCell1")
        Me.XrTableCell1.Weight = 0.073427335558470723R
        '
        'HeaderCell
        '
        Me.HeaderCell.Name = "HeaderCell"
        resources.ApplyResources(Me.HeaderCell, "HeaderCell")
        Me.HeaderCell.Weight = 1.4029903878359586R
        '
        'pTieu_de_noi_ky
        '
        Me.pTieu_de_noi_ky.Name = "pTieu_de_noi_ky"
        Me.pTieu_de_noi_ky.Value = ""
        '
        'rpt_DynamicReport
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.ReportFooter, Me.PageHeader})
        resources.ApplyResources(Me, "$this")
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Parameters.AddRange(New DevExpress.XtraReports.Parameters.Parameter() {Me.pTieu_de_ten_bo, Me.pTieu_de_ten_truong, Me.pTieu_de_bao_cao, Me.pTieu_de_nguoi_ky_1, Me.pTieu_de_nguoi_ky_2, Me.pTieu_de_nguoi_ky_3, Me.pTieu_de_nguoi_ky_4, Me.pTieu_de_chuc_danh_1, Me.pTieu_de_chuc_danh_2, Me.pTieu_de_chuc_danh_3, Me.pTieu_de_chuc_danh_4, Me.pTieu_de_ngay_ky, Me.pTieu_de_noi_ky})
        Me.Version = "10.1"
        CType(Me.DetailReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents Tieu_de_chuc_danh_2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ki_1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ki_2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh_1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ngay_ki As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents pTieu_de_ten_bo As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_ten_truong As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_bao_cao As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_nguoi_ky_1 As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_nguoi_ky_2 As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_nguoi_ky_3 As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_nguoi_ky_4 As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_chuc_danh_1 As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_chuc_danh_2 As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_chuc_danh_3 As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents pTieu_de_chuc_danh_4 As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents Tieu_de_nguoi_ky_3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh_3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents pTieu_de_ngay_ky As DevExpress.XtraReports.Parameters.Parameter
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents Header As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents HeaderCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents DetailReport As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents DetailCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents pTieu_de_noi_ky As DevExpress.XtraReports.Parameters.Parameter
End Class
