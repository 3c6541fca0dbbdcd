' Builds and prints the school-year results report from the data already aggregated into the
' fgTongHopKy grid when the print button is clicked. The handler takes the DataTable bound to the
' grid and picks a paper size and orientation flag from cmbKho_giay. It then fills
' ReportModel.HeaderTable with fixed columns, one _dynamic header per subject and trailing total
' columns, and adds one sub-column dictionary to ReportModel.ListHeaderDynamicTable for each
' _dynamic header. chkThanh_phan chooses between two layouts: component scores taken from
' clsDiem.ESSMonHoc and clsDiem.ESSThanhPhanDiem, or a subject list from clsDiem.DanhSachMonHoc in
' which chkD10, chkDChu and chkDiemSo pick the MI, MC and MS columns. A GarviLin_Report_Complex
' bound to the same DataTable is passed to ReportModel.PrintXtraReport, and any exception raised
' along the way is shown as a message.
Imports ESS.Bussines
Imports TorvoLor
Imports System.Drawing.Printing
Imports ESS.Objects

Partial Public Class lorlaVia_TongHop_DiemNamHoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The print handler reads these controls: chkThanh_phan picks the layout, cmbNam_hoc supplies
    ''' the year text for the title, and cmbKho_giay's selected index sets the paper size.
    ''' </summary>
    Friend WithEvents chkThanh_phan As System.Windows.Forms.CheckBox
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKho_giay As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The handler reads ID_Lop from this tree to decide whether a class column is needed, and
    ''' reads Tieu_de_chung for the report subtitle.
    ''' </summary>
    Friend WithEvents TreeViewLop As CalviNo.TreeViewLop

    ''' <summary>
    ''' Lays out the report columns in the order they are added: fixed student columns, then
    ''' per-subject groups, then totals. Each _dynamic header added to HeaderTable is matched by
    ''' exactly one dictionary in ListHeaderDynamicTable, including empty ones, so both collections
    ''' grow together subject by subject.
    ''' </summary>
    Private Sub cmdPrint1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint1.ItemClick
        ' The wait cursor is set before the Try block and reset after End Try. Because the Catch
        ' handles every Exception, the reset runs on both success and failure.
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Without a bound DataSource there is nothing to print, so the handler skips straight
            ' to the message that asks the user to aggregate the scores first.
            If Not CType(fgTongHopKy, C1.Win.C1FlexGrid.C1FlexGridBase).DataSource Is Nothing Then

                Dim ghi_chu As String = "Ghi chú: "
                Dim cTieu_de_chung, cTieu_de_phu, cNgay_thang As String
                ' The main title is the fixed text followed by the year exactly as shown in
                ' cmbNam_hoc.
                cTieu_de_chung = "KẾT QUẢ HỌC TẬP NĂM HỌC " & cmbNam_hoc.Text
                cTieu_de_phu = TreeViewLop.Tieu_de_chung

                Dim dt_monhoc As DataTable = clsDiem.DanhSachMonHoc()
                ' This is the same DataTable the grid displays. It is used both to check which
                ' score columns exist and as the report's DataSource below.
                Dim dt As DataTable = CType(fgTongHopKy, C1.Win.C1FlexGrid.C1FlexGridBase).DataSource
                Dim xKho_Giay As PaperKind
                Dim xViewBois As Boolean = False
                ' Index 0 and 2 choose A4 and A3 with xViewBois False, and index 1 and 3 choose
                ' the same sizes with xViewBois True. If nothing is selected, xKho_Giay keeps the
                ' PaperKind default value and xViewBois stays False.
                If cmbKho_giay.SelectedIndex >= 0 Then
                    Select Case cmbKho_giay.SelectedIndex
                        Case 0
                            xKho_Giay = Drawing.Printing.PaperKind.A4
                            xViewBois = False
                        Case 1
                            xKho_Giay = Drawing.Printing.PaperKind.A4
                            xViewBois = True
                        Case 2
                            xKho_Giay = Drawing.Printing.PaperKind.A3
                            xViewBois = False
                        Case 3
                            xKho_Giay = Drawing.Printing.PaperKind.A3
                            xViewBois = True
                    End Select
                End If
                ' ReportModel is shared, so the header is loaded for the current user's unit and
                ' ID, and Init runs before any column is added.
                ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
                ReportModel.Init()
                ' The STT column passes an empty data field, unlike the next columns, which bind
                ' to Ma_sv and Ho_ten.
                ReportModel.HeaderTable.Add("STT", New CellReport("STT", 25.0F, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("Ma_sv", New CellReport("Mã SV", 80.0F, "Ma_sv", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("Ho_ten", New CellReport("Họ và tên", 120.0F, "Ho_ten", "", DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ' A Lớp column bound to Ten_lop is added only when the tree's ID_Lop is 0.
                If TreeViewLop.ID_Lop = 0 Then
                    ReportModel.HeaderTable.Add("Ten_lop", New CellReport("Lớp", 70.0F, "Ten_lop", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                End If

                If chkThanh_phan.Checked Then

                    ' Component-score layout: each subject in clsDiem.ESSMonHoc becomes one
                    ' _dynamic header. Its sub-columns are one per score component found in dt,
                    ' plus Thi and TBC.
                    For i As Integer = 0 To clsDiem.ESSMonHoc.Count - 1

                        ' Subjects flagged Khong_xet_diem are skipped before anything is added.
                        ' They get no header, no dictionary and no note entry, so the header and
                        ' dictionary lists stay paired.
                        If clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i).Khong_xet_diem Then Continue For


                        Dim dmh2 As ESSChuongTrinhDaoTaoChiTiet = clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i)

                        ' The key is "_dynamic" plus the subject ID, so subject 12 becomes
                        ' "_dynamic12". The caption is the full subject name, with width 0 and
                        ' Ky_hieu passed alongside it.
                        ReportModel.HeaderTable.Add("_dynamic" & dmh2.ID_mon.ToString, New CellReport(dmh2.Ten_mon, 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dmh2.Ky_hieu, DevExpress.XtraPrinting.BorderSide.All, 90))
                        ghi_chu &= dmh2.Ky_hieu & " - " & dmh2.Ten_mon & "; "

                        ' Subjects excluded from TBCHT still get their _dynamic header and a note
                        ' entry, and an empty sub-column dictionary, so ListHeaderDynamicTable
                        ' keeps one entry per _dynamic header.
                        If dmh2.Khong_tinh_TBCHT Then
                            ReportModel.ListHeaderDynamicTable.Add(New Generic.Dictionary(Of String, CellReport))
                            Continue For
                        End If

                        Dim dictHeader As New Generic.Dictionary(Of String, CellReport)

                        For j As Integer = 0 To clsDiem.ESSThanhPhanDiem.Count - 1

                            ' The dictionary key is the subject's Ky_hieu plus the component ID,
                            ' while the bound column is "T" plus subject ID plus component ID. For
                            ' subject 12 and component 3, the handler looks for column "T123".
                            Dim bienCheck As String = dmh2.Ky_hieu & clsDiem.ESSThanhPhanDiem.ESSThanhPhanDiem(j).ID_thanh_phan.ToString
                            Dim strMaBien As String = "T" & dmh2.ID_mon.ToString & clsDiem.ESSThanhPhanDiem.ESSThanhPhanDiem(j).ID_thanh_phan.ToString

                            ' A sub-column is added only when dt actually has that component
                            ' column, so components with no data for this subject are left out of
                            ' its group.
                            If dt.Columns.Contains(strMaBien) Then
                                Dim kyHieu As String = clsDiem.ESSThanhPhanDiem.ESSThanhPhanDiem(j).Ky_hieu
                                ' Dictionary.Add throws on a duplicate key. Such an exception is
                                ' caught below and shown as a message, and nothing is printed.
                                dictHeader.Add(bienCheck, New CellReport(kyHieu, 0, strMaBien, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If

                        Next

                        ' The Thi and TBC sub-columns are added for every included subject without
                        ' checking dt, bound to "T<ID>Thi" and "M<ID>", for example "T12Thi" and
                        ' "M12".
                        dictHeader.Add("T" & dmh2.ID_mon.ToString & "Thi", New CellReport("Thi", 0, "T" & dmh2.ID_mon.ToString & "Thi", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                        dictHeader.Add("M" & dmh2.ID_mon.ToString, New CellReport("TBC", 0, "M" & dmh2.ID_mon.ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))

                        ReportModel.ListHeaderDynamicTable.Add(dictHeader)

                    Next

                    ' Trailing total columns, each 25 wide except Xếp loại at 40. The averages use
                    ' "{0:n2}", so 7.456 prints as 7.46.
                    ReportModel.HeaderTable.Add("So_hoc_trinh", New CellReport("Số TCHT", 25.0F, "So_hoc_trinh", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("So_hoc_trinh_tl", New CellReport("Số TCTL", 25.0F, "So_hoc_trinh_tl", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("TBCTL", New CellReport("Điểm TBC tích lũy", 25.0F, "TBCTL", "{0:n2}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("TBCHT", New CellReport("Điểm TBC T4", 25.0F, "TBCHT", "{0:n2}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("TBCHT10", New CellReport("Điểm TBC T10", 25.0F, "TBCHT10", "{0:n2}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("Xep_loai", New CellReport("Xếp loại HT", 40.0F, "Xep_loai", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("So_mon_no", New CellReport("Nợ HP", 25.0F, "So_mon_no", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))

                    ' The component layout uses 30 on all four margins and 250 for the argument
                    ' after the margins. The same DataTable that produced the headers is bound as
                    ' the report's data.
                    Dim TotNghiep As New GarviLin_Report_Complex(xKho_Giay, xViewBois, New Margins(30, 30, 30, 30), 250, cTieu_de_chung, cTieu_de_phu, "", "", "", True, 7, 6, "", "")
                    TotNghiep.DataSource = dt

                    ReportModel.PrintXtraReport(TotNghiep, False)

                Else

                    ' Subject-list layout: the seven If/ElseIf tests cover every on/off
                    ' combination of chkD10, chkDChu and chkDiemSo, so the final Else runs only
                    ' when all three are off. chkD10 selects MI columns, chkDChu selects MC
                    ' columns and chkDiemSo selects MS columns.
                    If chkD10.Checked And chkDChu.Checked And chkDiemSo.Checked Then
                        For Each dr As DataRow In dt_monhoc.Rows
                            ' The caption is the full subject name when chkMonhoc is checked and
                            ' Ky_hieu otherwise. The _dynamic key and the other arguments are
                            ' built the same way in every branch.
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dr("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim dictHeader As New Generic.Dictionary(Of String, CellReport)
                            ' The sub-column key is bienCheck, the ID again and a suffix. For
                            ' Ky_hieu "TH" and ID_mon 5, bienCheck is "TH5" and the MI key is
                            ' "TH55MI".
                            Dim bienCheck As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim strMSHT As String = "MI" & dr("ID_mon").ToString
                            Dim strMSHTi As String = "MC" & dr("ID_mon").ToString
                            Dim strMS As String = "MS" & dr("ID_mon").ToString
                            ' All three columns must exist in dt. If any one is missing, the
                            ' subject keeps an empty dictionary, which is still added below so its
                            ' _dynamic header stays paired.
                            If dt.Columns.Contains(strMSHT) And dt.Columns.Contains(strMSHTi) And dt.Columns.Contains(strMS) Then
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MI", New CellReport("", 0, "MI" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                                ' In this three-column branch only the MC sub-column shows
                                ' So_hoc_trinh as its caption; MI and MS have empty captions.
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MC", New CellReport(dr("So_hoc_trinh").ToString, 0, "MC" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MS", New CellReport("", 0, "MS" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ' The dictionary is added whether it is filled or empty, which keeps
                            ' exactly one entry per _dynamic header in every branch.
                            ReportModel.ListHeaderDynamicTable.Add(dictHeader)
                            ghi_chu &= dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf chkD10.Checked And chkDChu.Checked And chkDiemSo.Checked = False Then
                        For Each dr As DataRow In dt_monhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dr("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim dictHeader As New Generic.Dictionary(Of String, CellReport)
                            Dim bienCheck As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim strMSHT As String = "MI" & dr("ID_mon").ToString
                            Dim strMSHTi As String = "MC" & dr("ID_mon").ToString

                            ' MI and MC only: both columns must be present, and both sub-columns
                            ' are captioned with So_hoc_trinh.
                            If dt.Columns.Contains(strMSHT) And dt.Columns.Contains(strMSHTi) Then
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MI", New CellReport(dr("So_hoc_trinh").ToString, 0, "MI" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MC", New CellReport(dr("So_hoc_trinh").ToString, 0, "MC" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(dictHeader)
                            ghi_chu &= dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf chkD10.Checked And chkDChu.Checked = False And chkDiemSo.Checked Then
                        For Each dr As DataRow In dt_monhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dr("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim dictHeader As New Generic.Dictionary(Of String, CellReport)
                            Dim bienCheck As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim strMSHT As String = "MI" & dr("ID_mon").ToString
                            Dim strMS As String = "MS" & dr("ID_mon").ToString

                            ' MI and MS only: both columns must be present, or the subject's group
                            ' stays empty.
                            If dt.Columns.Contains(strMSHT) And dt.Columns.Contains(strMS) Then
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MI", New CellReport(dr("So_hoc_trinh").ToString, 0, "MI" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MS", New CellReport(dr("So_hoc_trinh").ToString, 0, "MS" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(dictHeader)
                            ghi_chu &= dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf chkD10.Checked = False And chkDChu.Checked And chkDiemSo.Checked Then
                        For Each dr As DataRow In dt_monhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dr("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim dictHeader As New Generic.Dictionary(Of String, CellReport)
                            Dim bienCheck As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim strMSHTi As String = "MC" & dr("ID_mon").ToString
                            Dim strMS As String = "MS" & dr("ID_mon").ToString

                            ' MC and MS only: both columns must be present, or the subject's group
                            ' stays empty.
                            If dt.Columns.Contains(strMSHTi) And dt.Columns.Contains(strMS) Then
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MC", New CellReport(dr("So_hoc_trinh").ToString, 0, "MC" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MS", New CellReport(dr("So_hoc_trinh").ToString, 0, "MS" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(dictHeader)
                            ghi_chu &= dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf chkD10.Checked And chkDChu.Checked = False And chkDiemSo.Checked = False Then
                        For Each dr As DataRow In dt_monhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dr("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim dictHeader As New Generic.Dictionary(Of String, CellReport)
                            Dim bienCheck As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim strMSHT As String = "MI" & dr("ID_mon").ToString

                            ' Only chkD10 is on, so each subject has at most one sub-column, bound
                            ' to "MI<ID>".
                            If dt.Columns.Contains(strMSHT) Then
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MI", New CellReport(dr("So_hoc_trinh").ToString, 0, "MI" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(dictHeader)
                            ghi_chu &= dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf chkD10.Checked = False And chkDChu.Checked And chkDiemSo.Checked = False Then
                        For Each dr As DataRow In dt_monhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dr("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))
                            Dim dictHeader As New Generic.Dictionary(Of String, CellReport)
                            Dim bienCheck As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim strMSHTi As String = "MC" & dr("ID_mon").ToString

                            ' Only chkDChu is on, so each subject has at most one sub-column,
                            ' bound to "MC<ID>".
                            If dt.Columns.Contains(strMSHTi) Then
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MC", New CellReport(dr("So_hoc_trinh").ToString, 0, "MC" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(dictHeader)
                            ghi_chu &= dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf chkD10.Checked = False And chkDChu.Checked = False And chkDiemSo.Checked Then
                        For Each dr As DataRow In dt_monhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dr("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))

                            Dim dictHeader As New Generic.Dictionary(Of String, CellReport)
                            Dim bienCheck As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim strMS As String = "MS" & dr("ID_mon").ToString

                            ' Only chkDiemSo is on, so each subject has at most one sub-column,
                            ' bound to "MS<ID>".
                            If dt.Columns.Contains(strMS) Then
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "MS", New CellReport(dr("So_hoc_trinh").ToString, 0, "MS" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(dictHeader)
                            ghi_chu &= dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    Else
                        For Each dr As DataRow In dt_monhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, dr("Ky_hieu"), DevExpress.XtraPrinting.BorderSide.All, 90))

                            Dim dictHeader As New Generic.Dictionary(Of String, CellReport)
                            Dim bienCheck As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            ' With all three boxes off, each subject's group falls back to the
                            ' single column "M" plus the subject ID, for example "M5", using
                            ' suffix "M" in its key.
                            Dim strM As String = "M" & dr("ID_mon").ToString

                            If dt.Columns.Contains(strM) Then
                                dictHeader.Add(bienCheck & dr("ID_mon").ToString & "M", New CellReport(dr("So_hoc_trinh").ToString, 0, "M" & dr("ID_mon").ToString, "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, bienCheck, DevExpress.XtraPrinting.BorderSide.All, 0))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(dictHeader)
                            ghi_chu &= dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    End If

                    ' The same trailing total columns as in the component layout, added after
                    ' every subject group so they follow the subject columns.
                    ReportModel.HeaderTable.Add("So_hoc_trinh", New CellReport("Số TCHT", 25.0F, "So_hoc_trinh", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("So_hoc_trinh_tl", New CellReport("Số TCTL", 25.0F, "So_hoc_trinh_tl", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("TBCTL", New CellReport("Điểm TBC tích lũy", 25.0F, "TBCTL", "{0:n2}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("TBCHT", New CellReport("Điểm TBC T4", 25.0F, "TBCHT", "{0:n2}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("TBCHT10", New CellReport("Điểm TBC T10", 25.0F, "TBCHT10", "{0:n2}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("Xep_loai", New CellReport("Xếp loại HT", 40.0F, "Xep_loai", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))
                    ReportModel.HeaderTable.Add("So_mon_no", New CellReport("Nợ HP", 25.0F, "So_mon_no", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 90))

                    ' The subject-list layout uses a 45 left margin and 30 on the other three
                    ' sides, with 200 in place of the 250 used by the component layout.
                    Dim TotNghiep As New GarviLin_Report_Complex(xKho_Giay, xViewBois, New Margins(45, 30, 30, 30), 200, cTieu_de_chung, cTieu_de_phu, "", "", "", True, 7, 6, "", "")
                    TotNghiep.DataSource = dt

                    ReportModel.PrintXtraReport(TotNghiep, False)

                End If
            Else
                ' Reached only when the grid has no DataSource, so no ReportModel state is touched
                ' on this path.
                Thongbao("Bạn phải tổng hợp dữ liệu điểm trước", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            ' Any exception from building headers or printing, including a duplicate dictionary
            ' key, is reported with its message. Whatever part of the report was built is not
            ' printed.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


End Class
