Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing

''' <summary>
''' A table report built at run time from ReportModel.HeaderTable (one column per entry; an entry
''' keyed "_dynamic…" heads the next group of ListHeaderDynamicTable, whose cells sit under it),
''' with the unit's titles above, up to five caption lines, and the signers below.
''' </summary>
Public Class GarviLin_Report_Complex
    Inherits XtraReport

#Region "Bands and labels"
    Friend WithEvents TopMargin As New TopMarginBand
    Friend WithEvents BottomMargin As New BottomMarginBand
    Friend WithEvents ReportHeader As New ReportHeaderBand
    Friend WithEvents PageHeader As New PageHeaderBand
    Friend WithEvents Detail As New DetailBand
    Friend WithEvents ReportFooter As New ReportFooterBand
    Friend WithEvents PageFooter As New PageFooterBand
    Friend Tieu_de_ten_bo, Tieu_de_ten_truong As XRLabel
    Friend Tieu_de_bao_cao1, Tieu_de_bao_cao2, Tieu_de_bao_cao3, Tieu_de_bao_cao4, Tieu_de_bao_cao5 As XRLabel
    Friend Ghi_chu, Ghi_chu2, Tieu_de_noi_ky As XRLabel
    Friend Tieu_de_chuc_danh1, Tieu_de_chuc_danh2, Tieu_de_chuc_danh3, Tieu_de_chuc_danh4 As XRLabel
    Friend Tieu_de_nguoi_ky1, Tieu_de_nguoi_ky2, Tieu_de_nguoi_ky3, Tieu_de_nguoi_ky4 As XRLabel
    Friend XrPageInfo1 As New XRPageInfo With {.Format = "Trang {0}/{1}"}
    Friend HeaderTable As New XRTable
    Friend DetailTable As New XRTable
    ''' <summary>
    ''' The two margin fields keep the left and right margins as the constructor sets them. The
    ''' usable width is PageWidth minus both.
    ''' </summary>
    Protected _MarginLeft As Single
    Protected _MarginRight As Single
#End Region

    ''' <summary>The form with a footer line in place of the third title, shown when Co_footer is set.</summary>
    Public Sub New(ByVal pageKind As PaperKind, ByVal landScape As Boolean, ByVal margin As Margins, ByVal tableHeaderHeight As Single,
                   ByVal Tieu_de_bao_cao1 As String, ByVal Tieu_de_bao_cao2 As String, ByVal footer As String,
                   ByVal Co_footer As Boolean, ByVal footerFontSize As Single, ByVal Complex As Boolean,
                   ByVal headerFontSize As Single, ByVal valueFontSize As Single, Optional ByVal Ghi_chu As String = "", Optional ByVal Ghi_chu2 As String = "")
        ' The footer text takes the third caption line, or that line stays empty when Co_footer is
        ' False. Caption lines four and five are always empty here.
        Me.New(pageKind, landScape, margin, tableHeaderHeight, Tieu_de_bao_cao1, Tieu_de_bao_cao2, If(Co_footer, footer, ""), "", "",
               Complex, headerFontSize, valueFontSize, Ghi_chu, Ghi_chu2)
    End Sub

    Public Sub New(ByVal pageKind As PaperKind, ByVal landScape As Boolean, ByVal margin As Margins, ByVal tableHeaderHeight As Single,
                   ByVal Tieu_de_bao_cao1 As String, ByVal Tieu_de_bao_cao2 As String, ByVal Tieu_de_bao_cao3 As String,
                   ByVal Tieu_de_bao_cao4 As String, ByVal Tieu_de_bao_cao5 As String, ByVal Complex As Boolean,
                   ByVal headerFontSize As Single, ByVal valueFontSize As Single, Optional ByVal Ghi_chu As String = "", Optional ByVal Ghi_chu2 As String = "")
        Me.PaperKind = pageKind
        Me.Landscape = landScape
        ' When no margins are passed, each side defaults to 30.
        Me.Margins = If(margin, New Margins(30, 30, 30, 30))
        ' Sizes are in hundredths of an inch, the report's default unit. A4 and A3 get their own
        ' sizes, and every other paper kind gets 850 by 1100.
        Dim size As Size = If(pageKind = PaperKind.A4, New Size(827, 1169), If(pageKind = PaperKind.A3, New Size(1169, 1654), New Size(850, 1100)))
        ' Landscape swaps the two sides. For example, A4 landscape is 1169 wide, so with the
        ' default 30 margins, w = 1169 - 30 - 30 = 1109.
        PageWidth = If(landScape, size.Height, size.Width)
        PageHeight = If(landScape, size.Width, size.Height)
        _MarginLeft = Margins.Left
        _MarginRight = Margins.Right
        Dim w As Single = PageWidth - _MarginLeft - _MarginRight
        ' The main title is three points larger than the other header lines and is bold.
        Dim fTieuDe As New Font("Times New Roman", headerFontSize + 3, FontStyle.Bold)
        Dim fDong As New Font("Times New Roman", headerFontSize, FontStyle.Bold)

        ' Tiêu đề
        Tieu_de_ten_bo = Nhan(ReportModel.Tieu_de_ten_bo, 0, 0, w / 2, fDong)
        ' The two unit lines share the left half of the width, 18 apart. Every label from Nhan is
        ' 18 high.
        Tieu_de_ten_truong = Nhan(ReportModel.Tieu_de_ten_truong, 0, 18, w / 2, fDong)
        ' The five caption lines sit at fixed tops of 45, 70, 90, 110 and 130, whether empty or
        ' not. The band height of 155 leaves room below the fifth, which ends at 148.
        Me.Tieu_de_bao_cao1 = Nhan(Tieu_de_bao_cao1, 0, 45, w, fTieuDe, TextAlignment.MiddleCenter)
        Me.Tieu_de_bao_cao2 = Nhan(Tieu_de_bao_cao2, 0, 70, w, fDong, TextAlignment.MiddleCenter)
        Me.Tieu_de_bao_cao3 = Nhan(Tieu_de_bao_cao3, 0, 90, w, fDong, TextAlignment.MiddleCenter)
        Me.Tieu_de_bao_cao4 = Nhan(Tieu_de_bao_cao4, 0, 110, w, fDong, TextAlignment.MiddleCenter)
        Me.Tieu_de_bao_cao5 = Nhan(Tieu_de_bao_cao5, 0, 130, w, fDong, TextAlignment.MiddleCenter)
        ReportHeader.HeightF = 155
        ReportHeader.Controls.AddRange(Tieu_de_ten_bo, Tieu_de_ten_truong, Me.Tieu_de_bao_cao1, Me.Tieu_de_bao_cao2, Me.Tieu_de_bao_cao3, Me.Tieu_de_bao_cao4, Me.Tieu_de_bao_cao5)

        ' Bảng
        DrawTable(w, tableHeaderHeight, New Font("Times New Roman", headerFontSize, FontStyle.Bold), New Font("Times New Roman", valueFontSize))
        ' The header table goes in the page header, so it repeats on every page.
        PageHeader.Controls.Add(HeaderTable)
        PageHeader.HeightF = tableHeaderHeight
        Detail.Controls.Add(DetailTable)
        ' This reads the height DrawTable gave DetailTable (20), so DrawTable must run before it.
        Detail.HeightF = DetailTable.HeightF

        ' Người ký
        Me.Ghi_chu = Nhan(Ghi_chu, 0, 5, w, New Font("Times New Roman", valueFontSize, FontStyle.Italic))
        Me.Ghi_chu2 = Nhan(Ghi_chu2, 0, 25, w, New Font("Times New Roman", valueFontSize, FontStyle.Italic))
        ' The place-and-date line sits in the right half, below the two note lines at tops 5 and
        ' 25.
        Tieu_de_noi_ky = Nhan(ReportModel.Tieu_de_noi_ki & ESS.Utility.mdlCommon.GetReportDate(), w / 2, 50, w / 2, fDong, TextAlignment.MiddleCenter)
        Dim chuc_danh() As String = {ReportModel.Tieu_de_chuc_danh1, ReportModel.Tieu_de_chuc_danh2, ReportModel.Tieu_de_chuc_danh3, ReportModel.Tieu_de_chuc_danh4}
        Dim nguoi_ky() As String = {ReportModel.Tieu_de_nguoi_ki1, ReportModel.Tieu_de_nguoi_ki2, ReportModel.Tieu_de_nguoi_ki3, ReportModel.Tieu_de_nguoi_ki4}
        Dim cd(3), nk(3) As XRLabel
        For i As Integer = 0 To 3
            ' The four signers split w into quarters, with a title at top 70 and a name at top
            ' 150. For A4 portrait with 30 margins, w = 767, so the columns start at 0, 191.75,
            ' 383.5 and 575.25.
            cd(i) = Nhan(chuc_danh(i), i * w / 4, 70, w / 4, fDong, TextAlignment.MiddleCenter)
            nk(i) = Nhan(nguoi_ky(i), i * w / 4, 150, w / 4, fDong, TextAlignment.MiddleCenter)
        Next
        ' The labels are kept in the named fields so code outside the constructor can reach each
        ' one.
        Tieu_de_chuc_danh1 = cd(0) : Tieu_de_chuc_danh2 = cd(1) : Tieu_de_chuc_danh3 = cd(2) : Tieu_de_chuc_danh4 = cd(3)
        Tieu_de_nguoi_ky1 = nk(0) : Tieu_de_nguoi_ky2 = nk(1) : Tieu_de_nguoi_ky3 = nk(2) : Tieu_de_nguoi_ky4 = nk(3)
        ' A height of 175 holds the signer names, which end at 168.
        ReportFooter.HeightF = 175
        ReportFooter.Controls.AddRange(Me.Ghi_chu, Me.Ghi_chu2, Tieu_de_noi_ky)
        ReportFooter.Controls.AddRange(cd)
        ReportFooter.Controls.AddRange(nk)
        XrPageInfo1.SizeF = New SizeF(w, 18)
        XrPageInfo1.TextAlignment = TextAlignment.MiddleRight
        PageFooter.Controls.Add(XrPageInfo1)
        ' Bands are added in print order, from top margin to bottom margin.
        Bands.AddRange(TopMargin, ReportHeader, PageHeader, Detail, ReportFooter, PageFooter, BottomMargin)
    End Sub

    ''' <summary>
    ''' Nhan builds one label at a given place and width, always 18 high, left-aligned unless told
    ''' otherwise.
    ''' </summary>
    Private Shared Function Nhan(ByVal Text As String, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal f As Font,
                                 Optional ByVal align As TextAlignment = TextAlignment.MiddleLeft) As XRLabel
        Return New XRLabel With {.Text = Text, .LocationFloat = New DevExpress.Utils.PointFloat(x, y), .SizeF = New SizeF(w, 18), .Font = f, .TextAlignment = align}
    End Function

    ''' <summary>Header row(s) and the detail row from ReportModel's columns; width 0 shares what the set widths leave.</summary>
    Private Sub DrawTable(ByVal w As Single, ByVal h As Single, ByVal fHeader As Font, ByVal fValue As Font)
        ' Groups are used in list order. Each "_dynamic" key takes the next group. Once the queue
        ' is empty, a further "_dynamic" key becomes a plain column, and groups left over are
        ' never shown.
        Dim groups As New Queue(Of Dictionary(Of String, CellReport))(ReportModel.ListHeaderDynamicTable)
        Dim cols As New List(Of KeyValuePair(Of CellReport, List(Of CellReport)))
        For Each kv In ReportModel.HeaderTable
            Dim subs As New List(Of CellReport)
            If kv.Key.StartsWith("_dynamic") AndAlso groups.Count > 0 Then subs.AddRange(groups.Dequeue.Values)
            cols.Add(New KeyValuePair(Of CellReport, List(Of CellReport))(kv.Value, subs))
        Next
        ' A second header row is needed only when at least one column took a group.
        Dim twoRows As Boolean = cols.Any(Function(c) c.Value.Count > 0)
        ' Leaves are the cells that get data: a grouped column's sub-cells, or the column itself.
        Dim leaves = cols.SelectMany(Function(c) If(c.Value.Count > 0, c.Value, New List(Of CellReport) From {c.Key})).ToList
        Dim fixedW As Single = leaves.Sum(Function(c) c.Width)
        Dim nAuto As Integer = leaves.Where(Function(c) c.Width <= 0).Count
        ' A width of 0 or less shares what the fixed widths leave, with a floor of 20. For
        ' example, w = 767 with STT at 30 and three auto columns gives (767 - 30) / 3 ≈ 245.67
        ' each. If the fixed widths exceed w, each auto column gets 20 and the table runs past w.
        Dim autoW As Single = If(nAuto > 0, Math.Max(20, (w - fixedW) / nAuto), 0)
        Dim rowTop As New XRTableRow, rowSub As New XRTableRow, rowData As New XRTableRow
        For Each c In cols
            Dim subs = If(c.Value.Count > 0, c.Value, New List(Of CellReport) From {c.Key})
            ' The top cell's weight is the sum of its leaves' widths, so it spans exactly the
            ' sub-cells below it.
            rowTop.Cells.Add(New XRTableCell With {.Text = c.Key.Caption, .Angle = c.Key.Angle, .Borders = c.Key.Border, .TextAlignment = TextAlignment.MiddleCenter,
                                                   .Weight = subs.Sum(Function(s) If(s.Width > 0, s.Width, autoW))})
            For Each s In subs
                Dim sw As Single = If(s.Width > 0, s.Width, autoW)
                ' A plain column gets an empty cell in the second row, so its caption shows only
                ' in the top row.
                rowSub.Cells.Add(New XRTableCell With {.Text = If(c.Value.Count > 0, s.Caption, ""), .Angle = s.Angle, .Borders = s.Border, .TextAlignment = TextAlignment.MiddleCenter, .Weight = sw})
                Dim cell As New XRTableCell With {.Borders = s.Border, .TextAlignment = s.Alignment, .Weight = sw, .Font = fValue}
                If s.FieldName <> "" Then
                    ' With no data source given, the cell reads FieldName from the report's
                    ' DataSource, which must be set after the report is built.
                    cell.DataBindings.Add("Text", Nothing, s.FieldName, s.FormatString)
                ElseIf s Is c.Key AndAlso ReportModel.HeaderTable.ContainsKey("STT") AndAlso ReportModel.HeaderTable("STT") Is s Then
                    cell.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.RecordNumber, "")
                End If
                rowData.Cells.Add(cell)
            Next
        Next
        HeaderTable.Font = fHeader
        HeaderTable.Rows.Add(rowTop)
        If twoRows Then HeaderTable.Rows.Add(rowSub)
        ' Cell weights are relative, so setting the table's width to the sum of the leaf widths
        ' makes each cell come out at its own width.
        HeaderTable.SizeF = New SizeF(leaves.Sum(Function(c) If(c.Width > 0, c.Width, autoW)), h)
        DetailTable.Rows.Add(rowData)
        ' The detail row matches the header's width, so its cells line up with the header cells.
        DetailTable.SizeF = New SizeF(HeaderTable.WidthF, 20)
    End Sub
End Class
