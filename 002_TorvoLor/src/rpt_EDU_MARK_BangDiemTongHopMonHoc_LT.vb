' Declares the layout of a DevExpress XtraReport: the bands that divide the output into margins,
' report and page headers, a detail band and a report footer, and the labels, lines, tables, rows
' and cells that go in them. Every control field is Friend and WithEvents, so code in the same
' assembly can reach a control by its field name and handlers can bind to its events with Handles
' clauses. Two DataView fields start as Nothing and must be assigned before anything reads them.
' Dispose releases the component container and then the base report.
Imports ESS.Utilities
Imports ESS.Data.CoreData
Imports ESS.Data.Core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_LT
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The band types set how often their content prints: the detail band once per record of the
    ''' data source, the page header once per page, and the report header and footer once each, at
    ''' the start and end of the whole report.
    ''' </summary>
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    ''' <summary>
    ''' Each XRLabel prints one text value. The Tieu_de labels are separate controls that share
    ''' nothing, so text set on one never appears in another.
    ''' </summary>
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
    ''' <summary>
    ''' A cell's width belongs to its row, so widening one XRTableCell narrows a neighbour instead
    ''' of growing the table. Keep the cell total of each row stable when changing its columns.
    ''' </summary>
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_lop1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' Ma_sv, Ho_dem, Ten_lop and Ghi_chu are named cells, unlike the numbered XrTableCell fields,
    ''' so code can refer to them directly.
    ''' </summary>
    Friend WithEvents XrTable2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ho_dem As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_lop As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ghi_chu As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' A FormattingRule changes only the controls that list it, and only on records where its
    ''' condition holds. One rule object can be shared by many controls.
    ''' </summary>
    Friend WithEvents FormattingRule1 As DevExpress.XtraReports.UI.FormattingRule
    Friend WithEvents Tieu_de4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de7 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' DataRowThi and DataRowTP are cells, not data rows. Despite the prefix, they hold printed
    ''' output like any other XRTableCell.
    ''' </summary>
    Friend WithEvents DataRowThi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents DataRowTP As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TT As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell18 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TBCMH As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tieu_de_phong_ban As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Diem_chu As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' XrTable3 and XrTable4 are separate tables, so their rows are laid out separately, and
    ''' changing a row height in one leaves the other alone.
    ''' </summary>
    Friend WithEvents XrTable3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents HeadLabel As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents FootLabelTP As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTable4 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow6 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Bang_chu As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTable5 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow7 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell20 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell38 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell22 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell24 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell37 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell16 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell36 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell26 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell46 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow8 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell21 As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' So_0 through So_10 are eleven cells whose suffixes run from 0 to 10 with no gaps. A name
    ''' built as "So_" &amp; i matches a field for each i from 0 to 10 and for no other value. For
    ''' example, i = 11 gives So_11, which is not declared.
    ''' </summary>
    Friend WithEvents So_0 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow9 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell28 As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' Ty_le0 through Ty_le10 are eleven cells with no underscore before the digit. "Ty_le" &amp; 3
    ''' gives Ty_le3, but "Ty_le_3" matches nothing, so any name built from these must leave the
    ''' separator out.
    ''' </summary>
    Friend WithEvents Ty_le0 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ty_le10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' The numbered Tieu_de_chuc_danh and Tieu_de_nguoi_ky labels run 1 to 4, each number used
    ''' once. Their numbers don't follow their order of declaration, so go by the suffix, not the
    ''' position.
    ''' </summary>
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' These labels are independent XRLabel controls. A count or text shown in one is not derived
    ''' from another unless code sets it that way.
    ''' </summary>
    Friend WithEvents Khong_ly_do As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Khong_DKDT As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Co_ly_do As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tong_so As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Vang_mat As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ngay_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents So_sinh_vien_no As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ket_qua_diem_hp As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_phong_ban1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel23 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tong_SV As DevExpress.XtraReports.UI.XRLabel

    ''' <summary>
    ''' At class level, Dim makes these fields Private. With no New they stay Nothing until
    ''' assigned, so reading them before assignment throws a NullReferenceException. They are not
    ''' WithEvents, so no Handles clause can bind to their events.
    ''' </summary>
    Dim dvTP As DataView
    Dim dvThi As DataView

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default, so breakpoints
    ''' inside it must be set on purpose.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, not during finalization,
        ' and components is Nothing when no designer component needed a container. Both checks are
        ' needed to avoid disposing managed objects from the finalizer or calling Dispose on
        ' Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call sits outside the If so the report's own resources are released in every
        ' case, including a finalizer call or a null container. It comes last so the child
        ' components go before their owner.
        MyBase.Dispose(disposing)
    End Sub
End Class
