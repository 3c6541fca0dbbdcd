' Builds and prints the year-end results report from the summary grid when the print item is
' clicked. The grid's DataTable becomes the report's data source. The handler fills ReportModel in
' three steps: fixed student columns go into ReportModel.HeaderTable, then each subject gets one
' "_dynamic" header with a matching dictionary of sub-columns in
' ReportModel.ListHeaderDynamicTable. Those sub-columns come from grading components when
' chkThanh_phan is checked, or from the score kinds chosen with chkD10, chkDChu and chkDiemSo
' otherwise. A GarviLin_Report_Complex is then built and passed to ReportModel.PrintXtraReport.
Imports ESS.Bussines
Imports ESS.Objects
Imports System.Drawing.Printing
Imports TorvoLor.ReportModel
Imports TorvoLor
Imports DevExpress.XtraReports.UI
Imports ESSUtility
Imports DevExpress.XtraPrinting

Partial Public Class lorlaVia_TongHop_DiemNamHoc
    Inherits System.Windows.Forms.Form

#Region " START INLINE CODE "


#End Region
    ''' <summary>
    ''' Click handler for the print item. It reads the grid, the year, the class tree, the paper
    ''' combo and the check boxes, and only prints if the grid already has data.
    ''' </summary>
    Private Sub cmdPrint3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint3.ItemClick
        ' Accumulates a legend of the form "Ky_hieu - Ten_mon; " for each subject header that is
        ' added. For example, Ky_hieu "TOAN" and Ten_mon "Toán" append "TOAN - Toán; ".
        Dim strNote As String
        Dim strHeaderTitle As String
        Dim strHeaderTitle1 As String
        ' The wait cursor is set before the Try block. The reset at the end of the method runs
        ' after success, after the empty-grid message, or after a caught exception.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An empty DataSource means nothing has been summarised yet, so the user gets a
            ' message instead of an empty report.
            If Me.fgTongHopKy.DataSource IsNot Nothing Then
                strNote = "Ghi chú: "
                strHeaderTitle = "KẾT QUẢ HỌC TẬP NĂM HỌC " & Me.cmbNam_hoc.Text
                ' The second title line is the class tree's shared caption. It is passed to the
                ' report unchanged next to the year title.
                strHeaderTitle1 = Me.TreeViewLop.Tieu_de_chung

                ' The subject list is read here but only used in the score-kind branch. The
                ' component branch reads subjects from clsDiem.ESSMonHoc instead.
                Dim dtmonhoc As DataTable = clsDiem.DanhSachMonHoc
                ' Implicit conversion from the grid's DataSource. If the source is not a
                ' DataTable, the cast throws and the Catch below shows the message.
                Dim dt As DataTable = Me.fgTongHopKy.DataSource

                ' These defaults stand when no paper entry is selected or the index is above 3. In
                ' that case paper keeps its default enum value and the page is portrait.
                Dim landscape As Boolean = False
                Dim paper As PaperKind
                If Me.cmbKho_giay.SelectedIndex >= 0 Then
                    ' Index 0 gives A4 portrait, 1 gives A4 landscape, 2 gives A3 portrait and 3
                    ' gives A3 landscape. The combo items must stay in this order.
                    Select Case Me.cmbKho_giay.SelectedIndex
                        Case 0
                            paper = PaperKind.A4
                            landscape = False
                        Case 1
                            paper = PaperKind.A4
                            landscape = True
                        Case 2
                            paper = PaperKind.A3
                            landscape = False
                        Case 3
                            paper = PaperKind.A3
                            landscape = True
                    End Select
                End If

                'Tạo report
                ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
                ' GetReportHeader and Init both run before any column is registered. The
                ' HeaderTable and ListHeaderDynamicTable filled below are the ones reset here.
                ReportModel.Init()


                ' The first argument of each CellReport is the caption, the second is the width,
                ' and the third is the DataTable column it binds to. STT binds to no column. Every
                ' cell here uses all four borders.
                ReportModel.HeaderTable.Add("STT", New CellReport("STT", 30, "", "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                ReportModel.HeaderTable.Add("Ma_sv", New CellReport("Mã SV", 100, "Ma_sv", "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                ReportModel.HeaderTable.Add("Ho_ten", New CellReport("Họ và tên", 150, "Ho_ten", "", TextAlignment.MiddleLeft, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                ' The Lớp column is added only when TreeViewLop.ID_Lop is 0. Any other value
                ' leaves the report without a class column.
                If Me.TreeViewLop.ID_Lop = 0 Then
                    ReportModel.HeaderTable.Add("Ten_lop", New CellReport("Lớp", 70, "Ten_lop", "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                End If

                ' These four summary columns, and the subject headers below, pass an extra
                ' trailing argument of 90. The plain student columns above do not pass it.
                ReportModel.HeaderTable.Add("So_hoc_trinh", New CellReport("Số TCHT", 35, "So_hoc_trinh", "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                ReportModel.HeaderTable.Add("TBCHT10", New CellReport("Điểm TBC T10", 35, "TBCHT10", "{0:n2}", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                ReportModel.HeaderTable.Add("Xep_loai", New CellReport("Xếp loại", 75, "Xep_loai", "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                ReportModel.HeaderTable.Add("So_mon_no", New CellReport("Nợ HP", 25, "So_mon_no", "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))

                ' Component mode: each subject's group holds one column per grading component
                ' found in dt, followed by the exam column and the average column.
                If Me.chkThanh_phan.Checked Then
                    ' The loop walks clsDiem.ESSMonHoc by index and reads
                    ' ESSChuongTrinhDaoTaoChiTiet(i). So Count and that indexer must describe the
                    ' same list.
                    For i As Integer = 0 To Me.clsDiem.ESSMonHoc.Count - 1
                        ' Subjects flagged Khong_xet_diem get no header, no group and no legend
                        ' entry. This keeps HeaderTable and ListHeaderDynamicTable aligned.
                        If Not Me.clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i).Khong_xet_diem Then
                            With Me.clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i)
                                ' The subject header has width 0 and binds to no column; its
                                ' Ky_hieu is passed as the group label. The key "_dynamic" &
                                ' ID_mon gives a subject with ID 12 the key "_dynamic12".
                                ReportModel.HeaderTable.Add("_dynamic" & .ID_mon.ToString, New CellReport(.Ten_mon, 0, "", "", TextAlignment.MiddleCenter, .Ky_hieu, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))

                                '----Chuỗi header của report
                                strNote = strNote & .Ky_hieu & " - " & .Ten_mon & "; "
                                '-------------------------

                                If Not .Khong_tinh_TBCHT Then
                                    ' Subjects flagged Khong_tinh_TBCHT keep their header cell and
                                    ' note entry and add an empty group (Else below), so every
                                    ' "_dynamic" header has its group in ListHeaderDynamicTable.
                                    Dim objDic As New Dictionary(Of String, CellReport)
                                    ' Each grading component of clsDiem.ESSThanhPhanDiem is
                                    ' checked against the data. Only components that exist as
                                    ' columns in dt become sub-columns.
                                    For j As Integer = 0 To Me.clsDiem.ESSThanhPhanDiem.Count - 1
                                        ' The group key joins the subject symbol and component ID,
                                        ' and the bound column joins "T", the subject ID and the
                                        ' component ID. For example, Ky_hieu "TOAN", ID_mon 12 and
                                        ' ID_thanh_phan 3 give key "TOAN3" and column "T123".
                                        Dim dicKey As String = .Ky_hieu & Me.clsDiem.ESSThanhPhanDiem.ESSThanhPhanDiem(j).ID_thanh_phan.ToString
                                        Dim dicValue As String = "T" & .ID_mon.ToString & Me.clsDiem.ESSThanhPhanDiem.ESSThanhPhanDiem(j).ID_thanh_phan.ToString
                                        If dt.Columns.Contains(dicValue) Then 'Nếu tên cột tồn tại trong table
                                            Dim display As String = Me.clsDiem.ESSThanhPhanDiem.ESSThanhPhanDiem(j).Ky_hieu
                                            ' Dictionary.Add throws on a repeated key. Two
                                            ' components with the same ID_thanh_phan would
                                            ' therefore end in the Catch message instead of a
                                            ' report.
                                            objDic.Add(dicKey, New CellReport(display, 0, dicValue, "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                                        End If
                                    Next
                                    ' The exam and average sub-columns are added without checking
                                    ' dt. For subject 12 they bind to "T12Thi" and "M12", and they
                                    ' always come after the component columns.
                                    objDic.Add("T" & .ID_mon.ToString & "Thi", New CellReport("Thi", 0, "T" & .ID_mon.ToString & "Thi", "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                                    objDic.Add("M" & .ID_mon.ToString, New CellReport("TBC", 0, "M" & .ID_mon.ToString, "", TextAlignment.MiddleCenter, "", BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                                    ReportModel.ListHeaderDynamicTable.Add(objDic)
                                Else
                                    ReportModel.ListHeaderDynamicTable.Add(New Dictionary(Of String, CellReport))
                                End If
                            End With
                        End If
                    Next
                    ' The component report passes 250 and font-size-like arguments of 9, 9. The
                    ' score-kind report below uses 200 and 11, 11; the other layout arguments are
                    ' the same in both.
                    Dim xtra As New GarviLin_Report_Complex(paper, landscape, New Margins(30, 30, 30, 30), 250, strHeaderTitle, strHeaderTitle1, "", "", "", True, 9, 9)
                    ' The whole summary table is bound to the report. The registered headers
                    ' select which of its columns appear.
                    xtra.DataSource = dt
                    ReportModel.PrintXtraReport(xtra)
                Else
                    'Tạo header đtđt
                    If Me.chkD10.Checked = True And Me.chkDChu.Checked = True And Me.chkDiemSo.Checked = True Then
                        ' Score-kind mode, all three kinds checked: each subject gets MI, MC and
                        ' MS sub-columns. They are added only when all three columns exist in dt.
                        For Each dr As DataRow In dtmonhoc.Rows
                            ' IIf evaluates both captions. The full subject name shows when
                            ' chkMonhoc is checked, otherwise the symbol.
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked = True, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", TextAlignment.MiddleCenter, dr("Ky_hieu"), BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))

                            Dim objDic As New Dictionary(Of String, CellReport)
                            ' The group label is the symbol plus the subject ID, and each
                            ' dictionary key repeats the ID. For example, Ky_hieu "TOAN" and
                            ' ID_mon 12 give label "TOAN12" and keys "TOAN1212MI", "TOAN1212MC"
                            ' and "TOAN1212MS".
                            Dim dickey As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim MIdicValue As String = "MI" & dr("ID_mon").ToString
                            Dim MCdicValue As String = "MC" & dr("ID_mon").ToString
                            Dim MSdicValue As String = "MS" & dr("ID_mon").ToString
                            ' And evaluates every test. One missing column drops all three
                            ' sub-columns for that subject while its header stays.
                            If dt.Columns.Contains(MIdicValue) And dt.Columns.Contains(MCdicValue) And dt.Columns.Contains(MSdicValue) Then
                                objDic.Add(dickey & dr("ID_mon").ToString & "MI", New CellReport("", 0, "MI" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                                ' Only the MC cell is captioned with the subject's So_hoc_trinh in
                                ' this branch. The MI and MS cells have empty captions.
                                objDic.Add(dickey & dr("ID_mon").ToString & "MC", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MC" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                                objDic.Add(dickey & dr("ID_mon").ToString & "MS", New CellReport("", 0, "MS" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                            End If
                            ' The dictionary is added even when empty. This way every "_dynamic"
                            ' header keeps a group at the same position in ListHeaderDynamicTable.
                            ReportModel.ListHeaderDynamicTable.Add(objDic)
                            '----Chuỗi header của report
                            strNote = strNote & dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next


                    ElseIf Me.chkD10.Checked = True And Me.chkDChu.Checked = True And Me.chkDiemSo.Checked = False Then
                        ' Ten-point and letter kinds only: MI and MC sub-columns, both captioned
                        ' with So_hoc_trinh. They are added only when both columns exist.
                        For Each dr As DataRow In dtmonhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked = True, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", TextAlignment.MiddleCenter, dr("Ky_hieu"), BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                            Dim objDic As New Dictionary(Of String, CellReport)
                            Dim dickey As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim MIdicValue As String = "MI" & dr("ID_mon").ToString
                            Dim MCdicValue As String = "MC" & dr("ID_mon").ToString
                            If dt.Columns.Contains(MIdicValue) And dt.Columns.Contains(MCdicValue) Then
                                objDic.Add(dickey & dr("ID_mon").ToString & "MI", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MI" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                                objDic.Add(dickey & dr("ID_mon").ToString & "MC", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MC" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(objDic)
                            '----Chuỗi header của report
                            strNote = strNote & dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf Me.chkD10.Checked = True And Me.chkDChu.Checked = False And Me.chkDiemSo.Checked = True Then
                        ' Ten-point and numeric kinds only: MI and MS sub-columns. They are added
                        ' only when both columns exist.
                        For Each dr As DataRow In dtmonhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked = True, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", TextAlignment.MiddleCenter, dr("Ky_hieu"), BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                            Dim objDic As New Dictionary(Of String, CellReport)
                            Dim dickey As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim MIdicValue As String = "MI" & dr("ID_mon").ToString
                            Dim MSdicValue As String = "MS" & dr("ID_mon").ToString
                            If dt.Columns.Contains(MIdicValue) And dt.Columns.Contains(MSdicValue) Then
                                objDic.Add(dickey & dr("ID_mon").ToString & "MI", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MI" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                                objDic.Add(dickey & dr("ID_mon").ToString & "MS", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MS" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(objDic)
                            '----Chuỗi header của report
                            strNote = strNote & dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf Me.chkD10.Checked = False And Me.chkDChu.Checked = True And Me.chkDiemSo.Checked = True Then
                        ' Letter and numeric kinds only: MC and MS sub-columns. They are added
                        ' only when both columns exist.
                        For Each dr As DataRow In dtmonhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked = True, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", TextAlignment.MiddleCenter, dr("Ky_hieu"), BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                            Dim objDic As New Dictionary(Of String, CellReport)
                            Dim dickey As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim MCdicValue As String = "MC" & dr("ID_mon").ToString
                            Dim MSdicValue As String = "MS" & dr("ID_mon").ToString
                            If dt.Columns.Contains(MCdicValue) And dt.Columns.Contains(MSdicValue) Then
                                objDic.Add(dickey & dr("ID_mon").ToString & "MC", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MC" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                                objDic.Add(dickey & dr("ID_mon").ToString & "MS", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MS" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(objDic)
                            '----Chuỗi header của report
                            strNote = strNote & dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next

                    ElseIf Me.chkD10.Checked = True And Me.chkDChu.Checked = False And Me.chkDiemSo.Checked = False Then
                        ' Ten-point kind alone: one MI sub-column per subject, added when dt has
                        ' it.
                        For Each dr As DataRow In dtmonhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked = True, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", TextAlignment.MiddleCenter, dr("Ky_hieu"), BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                            Dim objDic As New Dictionary(Of String, CellReport)
                            Dim dickey As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim MIdicValue As String = "MI" & dr("ID_mon").ToString
                            If dt.Columns.Contains(MIdicValue) Then
                                objDic.Add(dickey & dr("ID_mon").ToString & "MI", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MI" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(objDic)
                            '----Chuỗi header của report
                            strNote = strNote & dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf Me.chkD10.Checked = False And Me.chkDChu.Checked = True And Me.chkDiemSo.Checked = False Then
                        ' Letter kind alone: one MC sub-column per subject, added when dt has it.
                        For Each dr As DataRow In dtmonhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked = True, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", TextAlignment.MiddleCenter, dr("Ky_hieu"), BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                            Dim objDic As New Dictionary(Of String, CellReport)
                            Dim dickey As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim MCdicValue As String = "MC" & dr("ID_mon").ToString
                            If dt.Columns.Contains(MCdicValue) Then
                                objDic.Add(dickey & dr("ID_mon").ToString & "MC", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MC" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(objDic)
                            '----Chuỗi header của report
                            strNote = strNote & dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    ElseIf Me.chkD10.Checked = False And Me.chkDChu.Checked = False And Me.chkDiemSo.Checked = True Then
                        ' Numeric kind alone: one MS sub-column per subject, added when dt has it.
                        For Each dr As DataRow In dtmonhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked = True, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", TextAlignment.MiddleCenter, dr("Ky_hieu"), BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))
                            Dim objDic As New Dictionary(Of String, CellReport)
                            Dim dickey As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            Dim MSdicValue As String = "MS" & dr("ID_mon").ToString
                            If dt.Columns.Contains(MSdicValue) Then
                                objDic.Add(dickey & dr("ID_mon").ToString & "MS", New CellReport(dr("So_hoc_trinh").ToString(), 0, "MS" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(objDic)
                            '----Chuỗi header của report
                            strNote = strNote & dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    Else
                        ' Reached only when none of the three kinds is checked. Each subject then
                        ' shows its single "M" column.
                        For Each dr As DataRow In dtmonhoc.Rows
                            ReportModel.HeaderTable.Add("_dynamic" & dr("ID_mon").ToString, New CellReport(IIf(chkMonhoc.Checked = True, dr("Ten_mon").ToString, dr("Ky_hieu").ToString), 0, "", "", TextAlignment.MiddleCenter, dr("Ky_hieu"), BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom, 90))

                            Dim objDic As New Dictionary(Of String, CellReport)
                            Dim dickey As String = dr("Ky_hieu").ToString & dr("ID_mon").ToString
                            ' For subject 12 the bound column is "M12" and the key is "TOAN1212M"
                            ' with Ky_hieu "TOAN".
                            Dim MdicValue As String = "M" & dr("ID_mon").ToString
                            If dt.Columns.Contains(MdicValue) Then 'Nếu tên cột tồn tại trong table
                                objDic.Add(dickey & dr("ID_mon").ToString & "M", New CellReport(dr("So_hoc_trinh").ToString(), 0, "M" & dr("ID_mon").ToString, "", TextAlignment.MiddleCenter, dickey, BorderSide.None Or BorderSide.Left Or BorderSide.Right Or BorderSide.Top Or BorderSide.Bottom))
                            End If
                            ReportModel.ListHeaderDynamicTable.Add(objDic)
                            '----Chuỗi header của report
                            strNote = strNote & dr("Ky_hieu").ToString & " - " & dr("Ten_mon").ToString & "; "
                        Next
                    End If

                    ' The report is built only after every header and group is registered in
                    ' ReportModel. It receives just the layout arguments and the titles.
                    Dim xtra As New GarviLin_Report_Complex(paper, landscape, New Margins(30, 30, 30, 30), 200, strHeaderTitle, strHeaderTitle1, "", "", "", True, 11, 11)
                    xtra.DataSource = dt
                    ReportModel.PrintXtraReport(xtra)
                End If
            Else
                ' Shown when the grid has no data source yet, meaning the summary has not been
                ' run.
                mdlMsg.Thongbao("Bạn phải tổng hợp dữ liệu điểm trước", MsgBoxStyle.Information, "Thông báo")
            End If
        Catch ex As Exception
            ' Any failure while building or printing is reduced to its message text in an
            ' information box.
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
        ' The cursor is restored here rather than in a Finally block. It is reached only when the
        ' Catch handler itself does not throw.
        Me.Cursor = Cursors.Default
    End Sub

End Class
