' Builds and prints a school-year grade summary from the DataTable already bound to fgTongHopKy. A
' single click handler first picks the paper size and orientation. It then calls GetReportHeader
' and Init on the shared TorvoLor.ReportModel and fills its HeaderTable with fixed student
' columns, followed by one "_dynamic" header per subject. For each subject header it also appends
' one dictionary of sub-cells to ListHeaderDynamicTable, built either from grade components or
' from the three grade-scale check boxes. It then builds a GarviLin_Report_Complex over the same
' DataTable and hands it to PrintXtraReport, and any exception is shown as a message instead of
' propagating.
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting
Imports C1.Win.C1FlexGrid
Imports ESS.Bussines
Imports ESS.Objects

Partial Public Class lorlaVia_TongHop_DiemNamHoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in one pass: read the grid's table, describe every printed column in ReportModel, then
    ''' build and print the report. When the grid has no data source nothing is built or printed.
    ''' </summary>
    Private Sub cmdPrint31_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint31.ItemClick
        ' The wait cursor covers the whole build. It is restored after the Try block, so both a
        ' normal finish and a caught exception reset it.
        Me.Cursor = Cursors.WaitCursor
        Try

            ' A grid without a data source means the summary has not been produced yet, so the
            ' Else branch tells the user to do that instead of printing an empty report.
            If fgTongHopKy.DataSource IsNot Nothing Then
                Dim ghichu As String
                ghichu = "Ghi chú: "
                Dim strTieuDeChung As String
                ' The common title is the fixed heading followed by whatever text the school-year
                ' combo box currently shows.
                strTieuDeChung = "KẾT QUẢ HỌC TẬP NĂM HỌC " & cmbNam_hoc.Text
                Dim strTieuDeLop As String
                ' The second title is taken as is from TreeViewLop.Tieu_de_chung and passed to the
                ' report constructor after the common title.
                strTieuDeLop = Me.TreeViewLop.Tieu_de_chung
                ' Only the grade-scale branches read this table. The component branch walks
                ' clsDiem.ESSMonHoc instead, so the two layouts may list different subjects.
                Dim dtMonHoc As DataTable = clsDiem.DanhSachMonHoc()
                ' This is an implicit conversion of the grid source, and a source that is not a
                ' DataTable throws here and lands in the Catch message. Every Columns.Contains
                ' test below checks this table, and it later becomes the report's data source.
                Dim s As DataTable = fgTongHopKy.DataSource
                'Khổ giấy
                Dim ks As PaperKind
                ' Landscape flag, passed with the paper kind to the report constructor. It stays
                ' False unless a landscape entry is chosen.
                Dim lds As Boolean
                lds = False
                ' The combo index maps to paper and orientation: 0 and 1 give A4, 2 and 3 give A3,
                ' and the odd indexes turn landscape on. For example, index 3 yields PaperKind.A3
                ' with lds True.
                If cmbKho_giay.SelectedIndex >= 0 Then
                    Dim indexks As Integer
                    indexks = cmbKho_giay.SelectedIndex
                    Select Case indexks
                        Case 0 '"A4"
                            ks = PaperKind.A4
                            lds = False
                        Case 1 'A4 ngang
                            ks = PaperKind.A4
                            lds = True
                        Case 2 'A3
                            ks = PaperKind.A3
                            lds = False
                        Case 3 'A3 ngang 
                            ks = PaperKind.A3
                            lds = True
                    End Select
                End If
                ' The header is loaded for gobjUser.ID_dv and gobjUser.UserID, and then Init runs.
                ' Every column description below is added only after Init, so this order of calls
                ' has to be kept.
                TorvoLor.ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
                TorvoLor.ReportModel.Init()
                ' The fixed columns are added first, in this sequence, before any subject header.
                ' STT has an empty field name, while Ma_sv and Ho_ten bind to columns of s.
                TorvoLor.ReportModel.HeaderTable.Add("STT", New TorvoLor.CellReport("STT", 30, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                TorvoLor.ReportModel.HeaderTable.Add("Ma_sv", New TorvoLor.CellReport("Mã SV", 100, "Ma_sv", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                TorvoLor.ReportModel.HeaderTable.Add("Ho_ten", New TorvoLor.CellReport("Họ và tên", 150, "Ho_ten", "", DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ' A Lớp column bound to Ten_lop is inserted only when TreeViewLop.ID_Lop is 0, so
                ' the fixed column set differs by one entry between the two cases.
                If TreeViewLop.ID_Lop = 0 Then
                    TorvoLor.ReportModel.HeaderTable.Add("Ten_lop", New TorvoLor.CellReport("Lớp", 70, "Ten_lop", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                End If
                ' These four summary columns are added after the student columns and before any
                ' "_dynamic" subject header, in both layouts.
                TorvoLor.ReportModel.HeaderTable.Add("So_hoc_trinh", New TorvoLor.CellReport("Số TCHT", 35, "So_hoc_trinh", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                ' "{0:n2}" is the standard numeric format with two decimals and group separators,
                ' so a TBCHT10 value of 7.456 prints as 7.46, with the decimal mark following the
                ' current culture.
                TorvoLor.ReportModel.HeaderTable.Add("TBCHT10", New TorvoLor.CellReport("Điểm TBC T10", 35, "TBCHT10", "{0:n2}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                TorvoLor.ReportModel.HeaderTable.Add("Xep_loai", New TorvoLor.CellReport("Xếp loại", 75, "Xep_loai", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                TorvoLor.ReportModel.HeaderTable.Add("So_mon_no", New TorvoLor.CellReport("Nợ HP", 25, "So_mon_no", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                ' Both layouts share the fixed columns above. With chkThanh_phan checked, each
                ' subject is split into its grade components. Otherwise it is split into the
                ' columns picked by chkD10, chkDChu and chkDiemSo.
                If chkThanh_phan.Checked Then
                    ' Walking clsDiem.ESSMonHoc by index sets the order in which subject headers,
                    ' and their matching dictionaries, are added.
                    For i As Integer = 0 To clsDiem.ESSMonHoc.Count - 1
                        ' A subject flagged Khong_xet_diem gets neither a header nor a dynamic
                        ' entry, so headers and dictionaries are both skipped together and stay
                        ' paired.
                        If Not clsDiem.ESSMonHoc(i).Khong_xet_diem Then
                            Dim objMonHoc As ESSChuongTrinhDaoTaoChiTiet = clsDiem.ESSMonHoc(i)
                            ' The header key is "_dynamic" plus the subject id, for example
                            ' "_dynamic12" for ID_mon 12. The caption is the full Ten_mon, and
                            ' Ky_hieu is passed as a separate argument.
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & objMonHoc.ID_mon.ToString, New TorvoLor.CellReport(objMonHoc.Ten_mon, 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, objMonHoc.Ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 90))
                            ghichu = ghichu & objMonHoc.Ky_hieu & " - " & objMonHoc.Ten_mon & "; "
                            ' A subject with Khong_tinh_TBCHT still gets its header and note. It
                            ' adds an empty entry to ListHeaderDynamicTable, so the headers and the
                            ' dynamic lists stay one to one. The grade-scale branches likewise add
                            ' one arrDiem per subject.
                            If objMonHoc.Khong_tinh_TBCHT = False Then
                                ' One dictionary per subject. Its cells are added in this
                                ' sequence: the components present in s, then "Thi", then "TBC".
                                Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                                ' Every subject is checked against the same
                                ' clsDiem.ESSThanhPhanDiem list. Only components whose column
                                ' exists in s produce a cell.
                                For k As Integer = 0 To clsDiem.ESSThanhPhanDiem.Count - 1
                                    ' f1 is only the dictionary key, and f2 is the DataTable
                                    ' column holding the value. With Ky_hieu "TH", ID_mon 12 and
                                    ' ID_thanh_phan 3, f1 is "TH3" and f2 is "T123".
                                    Dim f1 As String = objMonHoc.Ky_hieu & clsDiem.ESSThanhPhanDiem(k).ID_thanh_phan.ToString
                                    Dim f2 As String = "T" & objMonHoc.ID_mon.ToString & clsDiem.ESSThanhPhanDiem(k).ID_thanh_phan.ToString
                                    ' A component gets a cell only if the summary table actually
                                    ' has its column, so components missing from the data are
                                    ' skipped rather than bound to an absent field.
                                    If s.Columns.Contains(f2) Then
                                        Dim row As String = clsDiem.ESSThanhPhanDiem(k).Ky_hieu
                                        ' The cell caption is the component's own Ky_hieu, and the
                                        ' cell binds to f2. Dictionary.Add throws on a repeated
                                        ' key, and such an exception would end the print in the
                                        ' Catch message.
                                        arrDiem.Add(f1, New TorvoLor.CellReport(row, 0, f2, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                                    End If
                                Next
                                ' Unlike the components, the exam cell bound to "T<ID_mon>Thi" and
                                ' the average cell bound to "M<ID_mon>" (captioned TBC) are added
                                ' without checking the columns of s.
                                arrDiem.Add("T" & objMonHoc.ID_mon.ToString & "Thi", New TorvoLor.CellReport("Thi", 0, "T" & objMonHoc.ID_mon.ToString & "Thi", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                                arrDiem.Add("M" & objMonHoc.ID_mon.ToString, New TorvoLor.CellReport("TBC", 0, "M" & objMonHoc.ID_mon.ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                                ' Dictionaries are appended in the same order as the "_dynamic"
                                ' headers, so the n-th dictionary belongs to the n-th subject
                                ' header.
                                TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            Else
                                TorvoLor.ReportModel.ListHeaderDynamicTable.Add(New Dictionary(Of String, TorvoLor.CellReport))
                            End If
                            objMonHoc = Nothing
                        End If
                    Next
                    ' The report receives the paper kind, the landscape flag, margins of 30 on
                    ' every side and the two titles. The header tables are not passed in, so the
                    ' columns reach it only through the shared ReportModel state filled above.
                    Dim rpt As New TorvoLor.GarviLin_Report_Complex(ks, lds, New System.Drawing.Printing.Margins(30, 30, 30, 30), 250, strTieuDeChung, strTieuDeLop, "", "", "", True, 9, 9, "", "")
                    rpt.DataSource = s
                    ' Printing reads the same DataTable the grid shows, so every bound field name
                    ' above must match a column of s.
                    TorvoLor.ReportModel.PrintXtraReport(rpt, False)
                Else
                    ' The eight combinations of the three boxes each get a branch. chkD10 selects
                    ' the "MI" column, chkDChu selects "MC" and chkDiemSo selects "MS", except
                    ' that chkD10 alone uses "M10_nLan". Unlike the component layout, every row of
                    ' dtMonHoc is used, with no Khong_xet_diem filter.
                    If (chkD10.Checked = True And chkDChu.Checked = True And chkDiemSo.Checked = True) Then
                        For Each row As DataRow In dtMonHoc.Rows
                            ' The subject caption is Ten_mon when chkMonhoc is checked and Ky_hieu
                            ' otherwise. IIf evaluates both arguments and returns an Object
                            ' holding the chosen string.
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & row("ID_mon").ToString,
                                                                    New TorvoLor.CellReport(IIf(chkMonhoc.Checked = True, _
                                                                                            row("Ten_mon").ToString, _
                                                                                            row("Ky_hieu").ToString),
                                                                                            0, "", "",
                                                                                            DevExpress.XtraPrinting.TextAlignment.MiddleCenter,
                                                                                            row("Ky_hieu"),
                                                                                            DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                            ' ky_hieu already ends with the subject id, and the keys below append
                            ' the id again. Ky_hieu "TA" with ID_mon 7 gives ky_hieu "TA7" and
                            ' keys "TA77MI", "TA77MC" and "TA77MS".
                            Dim ky_hieu As String = row("Ky_hieu").ToString & row("ID_mon").ToString
                            Dim MI As String = "MI" & row("ID_mon").ToString
                            Dim MC As String = "MC" & row("ID_mon").ToString
                            Dim MS As String = "MS" & row("ID_mon").ToString
                            ' All three columns must exist for any cell to be added. If one is
                            ' missing, the subject keeps its header but gets an empty dictionary.
                            ' And evaluates all three tests, not just the first false one.
                            If s.Columns.Contains(MI) And s.Columns.Contains(MC) And s.Columns.Contains(MS) Then
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MI", New TorvoLor.CellReport("", 0, "MI" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                                ' In this three-column layout only the MC cell is captioned with
                                ' So_hoc_trinh, and the MI and MS cells have empty captions. Each
                                ' cell binds to its own column, for example "MC7", and carries the
                                ' combined ky_hieu where the header carried Ky_hieu alone.
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MC", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MC" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MS", New TorvoLor.CellReport("", 0, "MS" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ' This is added even when the dictionary is empty, so the list grows
                            ' by exactly one entry per header.
                            TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            ghichu = ghichu & row("Ky_hieu").ToString & " - " & row("Ten_mon").ToString & "; "
                        Next
                    ElseIf (chkD10.Checked = True And chkDChu.Checked = True And chkDiemSo.Checked = False) Then
                        ' The header is built the same way as in the other grade-scale branches.
                        ' Only the sub-cells differ, here MI and MC.
                        For Each row As DataRow In dtMonHoc.Rows
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & row("ID_mon").ToString, _
                                                                    New TorvoLor.CellReport(IIf(chkMonhoc.Checked = True, _
                                                                                            row("Ten_mon").ToString, _
                                                                                            row("Ky_hieu").ToString),
                                                                                            0, "", "", _
                                                                                            DevExpress.XtraPrinting.TextAlignment.MiddleCenter, _
                                                                                            row("Ky_hieu"), _
                                                                                            DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                            Dim ky_hieu As String = row("Ky_hieu").ToString & row("ID_mon").ToString
                            Dim MI As String = "MI" & row("ID_mon").ToString
                            Dim MC As String = "MC" & row("ID_mon").ToString
                            ' Both columns must be present, or the subject gets an empty
                            ' dictionary. Here both cells are captioned with the subject's
                            ' So_hoc_trinh, unlike the three-column layout.
                            If s.Columns.Contains(MI) And s.Columns.Contains(MC) Then
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MI", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MI" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MC", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MC" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If

                            TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            ghichu = ghichu & row("Ky_hieu").ToString & " - " & row("Ten_mon").ToString & "; "
                        Next
                    ElseIf (chkD10.Checked = True And chkDChu.Checked = False And chkDiemSo.Checked = True) Then
                        ' The layout here uses MI and MS, with the same header and note handling
                        ' as the branches around it.
                        For Each row As DataRow In dtMonHoc.Rows
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & row("ID_mon").ToString, _
                                                                    New TorvoLor.CellReport(IIf(chkMonhoc.Checked = True, _
                                                                                            row("Ten_mon").ToString, _
                                                                                            row("Ky_hieu").ToString), _
                                                                                            0, "", "",
                                                                                            DevExpress.XtraPrinting.TextAlignment.MiddleCenter,
                                                                                            row("Ky_hieu"),
                                                                                            DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                            Dim ky_hieu As String = row("Ky_hieu").ToString & row("ID_mon").ToString
                            Dim MI As String = "MI" & row("ID_mon").ToString
                            Dim MS As String = "MS" & row("ID_mon").ToString
                            ' With ID_mon 7, both "MI7" and "MS7" must be columns of s, and the
                            ' cells are then keyed by ky_hieu plus "7MI" and "7MS".
                            If s.Columns.Contains(MI) And s.Columns.Contains(MS) Then
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MI", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MI" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MS", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MS" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            ghichu = ghichu & row("Ky_hieu").ToString & " - " & row("Ten_mon").ToString & "; "
                        Next
                    ElseIf (chkD10.Checked = False And chkDChu.Checked = True And chkDiemSo.Checked = True) Then
                        ' The layout here uses MC and MS, and there is no MI cell.
                        For Each row As DataRow In dtMonHoc.Rows
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & row("ID_mon").ToString, _
                                                                    New TorvoLor.CellReport(IIf(chkMonhoc.Checked = True, _
                                                                                            row("Ten_mon").ToString, _
                                                                                            row("Ky_hieu").ToString), _
                                                                                            0, _
                                                                                            "", "", _
                                                                                            DevExpress.XtraPrinting.TextAlignment.MiddleCenter, _
                                                                                            row("Ky_hieu"), _
                                                                                            DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                            Dim ky_hieu As String = row("Ky_hieu").ToString & row("ID_mon").ToString
                            Dim MC As String = "MC" & row("ID_mon").ToString
                            Dim MS As String = "MS" & row("ID_mon").ToString
                            ' Both columns are required. If either is missing, the subject's
                            ' dictionary stays empty, but its header is still printed.
                            If s.Columns.Contains(MC) And s.Columns.Contains(MS) Then
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MC", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MC" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MS", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MS" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            ghichu = ghichu & row("Ky_hieu").ToString & " - " & row("Ten_mon").ToString & "; "
                        Next
                    ElseIf (chkD10.Checked = True And chkDChu.Checked = False And chkDiemSo.Checked = False) Then
                        ' Only chkD10 is checked, so each subject gets a single cell.
                        For Each row As DataRow In dtMonHoc.Rows
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & row("ID_mon").ToString, _
                                                                   New TorvoLor.CellReport(IIf(chkMonhoc.Checked = True, _
                                                                                           row("Ten_mon").ToString, _
                                                                                           row("Ky_hieu").ToString), _
                                                                                           0, "", "",
                                                                                           DevExpress.XtraPrinting.TextAlignment.MiddleCenter,
                                                                                           row("Ky_hieu"),
                                                                                           DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                            Dim ky_hieu As String = row("Ky_hieu").ToString & row("ID_mon").ToString
                            ' The value comes from "M10_nLan<ID_mon>" rather than "MI", for
                            ' example "M10_nLan7" for ID_mon 7.
                            Dim MI As String = "M10_nLan" & row("ID_mon").ToString
                            If s.Columns.Contains(MI) Then
                                ' The key here is ky_hieu plus the id plus "M10_nLan", for example
                                ' "TA77M10_nLan".
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "M10_nLan", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "M10_nLan" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            ghichu = ghichu & row("Ky_hieu").ToString & " - " & row("Ten_mon").ToString & "; "
                        Next
                    ElseIf (chkD10.Checked = False And chkDChu.Checked = True And chkDiemSo.Checked = False) Then
                        ' Only chkDChu is checked, so the single cell binds to "MC<ID_mon>".
                        For Each row As DataRow In dtMonHoc.Rows
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & row("ID_mon").ToString,
                                                                   New TorvoLor.CellReport(IIf(chkMonhoc.Checked = True,
                                                                                           row("Ten_mon").ToString,
                                                                                           row("Ky_hieu").ToString),
                                                                                           0, "", "",
                                                                                           DevExpress.XtraPrinting.TextAlignment.MiddleCenter,
                                                                                           row("Ky_hieu"),
                                                                                           DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                            Dim ky_hieu As String = row("Ky_hieu").ToString & row("ID_mon").ToString
                            Dim MC As String = "MC" & row("ID_mon").ToString
                            ' Without the MC column the subject gets an empty dictionary, which
                            ' keeps the header count and the list count equal.
                            If s.Columns.Contains(MC) Then
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MC", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MC" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            ghichu = ghichu & row("Ky_hieu").ToString & " - " & row("Ten_mon").ToString & "; "
                        Next
                    ElseIf (chkD10.Checked = False And chkDChu.Checked = False And chkDiemSo.Checked = True) Then
                        ' Only chkDiemSo is checked, so the single cell binds to "MS<ID_mon>".
                        For Each row As DataRow In dtMonHoc.Rows
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & row("ID_mon").ToString,
                                                                   New TorvoLor.CellReport(IIf(chkMonhoc.Checked = True,
                                                                                           row("Ten_mon").ToString,
                                                                                           row("Ky_hieu").ToString),
                                                                                           0, "", "",
                                                                                           DevExpress.XtraPrinting.TextAlignment.MiddleCenter, row("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                            Dim ky_hieu As String = row("Ky_hieu").ToString & row("ID_mon").ToString
                            Dim MS As String = "MS" & row("ID_mon").ToString
                            ' For ID_mon 7 the column tested is "MS7", and the cell key becomes
                            ' ky_hieu plus "7MS".
                            If s.Columns.Contains(MS) Then
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "MS", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "MS" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            ghichu = ghichu & row("Ky_hieu").ToString & " - " & row("Ten_mon").ToString & "; "
                        Next
                    Else
                        ' This branch runs only when none of the three boxes is checked. It binds
                        ' the cell to "M<ID_mon>".
                        For Each row As DataRow In dtMonHoc.Rows
                            TorvoLor.ReportModel.HeaderTable.Add("_dynamic" & row("ID_mon").ToString,
                                                                   New TorvoLor.CellReport(IIf(chkMonhoc.Checked = True,
                                                                                           row("Ten_mon").ToString,
                                                                                           row("Ky_hieu").ToString),
                                                                                           0, "", "",
                                                                                           DevExpress.XtraPrinting.TextAlignment.MiddleCenter, row("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim arrDiem As New Dictionary(Of String, TorvoLor.CellReport)
                            Dim ky_hieu As String = row("Ky_hieu").ToString & row("ID_mon").ToString
                            ' For ID_mon 7 the column is "M7", and the key becomes "TA77M" when
                            ' Ky_hieu is "TA".
                            Dim M As String = "M" & row("ID_mon").ToString
                            If s.Columns.Contains(M) Then
                                arrDiem.Add(ky_hieu & row("ID_mon").ToString & "M", New TorvoLor.CellReport(row("So_hoc_trinh").ToString, 0, "M" & row("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            TorvoLor.ReportModel.ListHeaderDynamicTable.Add(arrDiem)
                            ghichu = ghichu & row("Ky_hieu").ToString & " - " & row("Ten_mon").ToString & "; "
                        Next
                    End If
                    ' This is the same constructor call as in the component layout, except for the
                    ' numeric arguments 200 and 11, 11 in place of 250 and 9, 9.
                    Dim rpt As New TorvoLor.GarviLin_Report_Complex(ks, lds, New System.Drawing.Printing.Margins(30, 30, 30, 30), 200, strTieuDeChung, strTieuDeLop, "", "", "", True, 11, 11, "", "")
                    rpt.DataSource = s
                    ' Both layouts end with the same print call on a report bound to s.
                    TorvoLor.ReportModel.PrintXtraReport(rpt, False)
                End If
            Else
                ' Reached only when the grid has no data source.
                Thongbao("Bạn phải tổng hợp dữ liệu điểm trước", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            ' Any failure while building or printing ends here, for example a failed DataTable
            ' conversion, a repeated dictionary key or a report error. Only the exception message
            ' is shown.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        ' Reached after both a normal finish and a caught exception.
        Me.Cursor = Cursors.Default
    End Sub
End Class
