' Lays out a C1FlexGrid that shows yearly score summaries per student, with three fixed header
' rows above the bound data. FormatFlexGrid_3G first sets the header geometry and calls
' Format_fix_region and Allow_merge_3G. It then hides every bound column and shows again only
' those the checkboxes select. For each subject in clsDiem.ESSMonHoc it shows the MI, MC and MS
' score columns asked for and fills the three header rows with subject label, score kind and
' credit count. Set_Style is called last, after visibility and captions are settled.
Imports ESS.Bussines
Partial Public Class lorlaVia_TongHop_DiemNamHoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows each subject's MI column, labelled "T10" in header row 1, and also gates the student
    ''' identity, average, classification and credit columns.
    ''' </summary>
    Friend WithEvents chkD10 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Shows each subject's MC column, labelled "Chữ" in header row 1.
    ''' </summary>
    Friend WithEvents chkDChu As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Shows each subject's MS column, labelled "T4" in header row 1.
    ''' </summary>
    Friend WithEvents chkDiemSo As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Expects fg.DataSource to be an already bound DataTable, because the hiding loop reads its
    ''' columns; a Nothing source fails at dt.Columns. Rows 0 to 2 stay fixed so that the
    ''' per-subject label, score kind and credits written below land in the header rather than in
    ''' data rows.
    ''' </summary>
    Private Sub FormatFlexGrid_3G(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid)
        fg.Cols.Fixed = 1
        fg.Rows.Fixed = 3             ' Dòng header
        fg.Rows.DefaultSize = 20
        ' Row 0 is taller because it carries the subject name or code above its score columns.
        fg.Rows(0).Height = 40
        fg.Cols(0).Width = 20
        Call Format_fix_region(fg)
        Call Allow_merge_3G(fg)
        ' Every bound column is hidden first, so only the ones switched on below end up visible;
        ' grid column keys match the DataTable column names.
        Dim dt As DataTable = fg.DataSource
        For i As Integer = 0 To dt.Columns.Count - 1
            fg.Cols(dt.Columns(i).ColumnName.ToString).Visible = False
        Next

        ' With chkD10 unchecked, the student columns stay hidden too, not just the T10 scores.
        ' Each column named here must exist in the bound table for these property sets to succeed.
        If chkD10.Checked Then
            fg.Cols("Ma_sv").Visible = True
            fg.Cols("Ma_sv").Caption = "Mã SV"
            fg.Cols("Ma_sv").Width = 90
            fg.Cols("Ma_sv").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            fg.Cols("Ho_ten").Visible = True
            fg.Cols("Ho_ten").Caption = "Họ và tên"
            fg.Cols("Ho_ten").Width = 160
            fg.Cols("Ten_lop").Visible = True
            fg.Cols("Ten_lop").Caption = "Lớp"
            fg.Cols("Ten_lop").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            fg.Cols("Ten_lop").Width = 70
            fg.Cols("TBCHT10").Visible = True
            fg.Cols("TBCHT10").Caption = "TBCHT H10"
            fg.Cols("TBCHT10").Format = "#0.00"
            fg.Cols("TBCHT10").Width = 80
            fg.Cols("TBCHT10").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("TBCHT").Visible = True
            fg.Cols("TBCHT").Caption = "TBCHT H4"
            fg.Cols("TBCHT").Format = "#0.00"
            fg.Cols("TBCHT").Width = 80
            fg.Cols("TBCHT").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("TBCTL").Visible = True
            fg.Cols("TBCTL").Width = 80
            fg.Cols("TBCTL").Format = "#0.00"
            fg.Cols("TBCTL").Caption = "TBCTL H4"
            fg.Cols("TBCTL").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("Xep_loai").Visible = True
            fg.Cols("Xep_loai").Caption = "Xếp loại"
            fg.Cols("Xep_loai").Width = 80
            fg.Cols("Xep_loai").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("So_mon_no").Visible = True
            fg.Cols("So_mon_no").Caption = "Nợ"
            fg.Cols("So_mon_no").Width = 30
            fg.Cols("So_mon_no").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            ' Credit columns allow merging, so equal adjacent values in them can join once the
            ' grid's merge mode is set below.
            fg.Cols("So_hoc_trinh_tl").Visible = True
            fg.Cols("So_hoc_trinh_tl").Caption = "Số TC TL"
            fg.Cols("So_hoc_trinh_tl").AllowMerging = True
            fg.Cols("So_hoc_trinh_tl").Width = 100
            fg.Cols("So_hoc_trinh_tl").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("So_hoc_trinh").Visible = True
            fg.Cols("So_hoc_trinh").Width = 80
            fg.Cols("So_hoc_trinh").Caption = "Số TC HT"
            fg.Cols("So_hoc_trinh").AllowMerging = True
            fg.Cols("So_hoc_trinh").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("Ma_sv").Visible = True
            fg.Cols("Ma_sv").Caption = "Mã SV"
            fg.Cols("Ma_sv").Width = 90
            fg.Cols("Ma_sv").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            fg.Cols("Ho_ten").Visible = True
            fg.Cols("Ho_ten").Caption = "Họ và tên"
            fg.Cols("Ho_ten").Width = 160
            fg.Cols("Ten_lop").Visible = True
            fg.Cols("Ten_lop").Caption = "Lớp"
            fg.Cols("Ten_lop").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            fg.Cols("Ten_lop").Width = 70

            fg.Cols("TBCHT10").Visible = True
            fg.Cols("TBCHT10").Caption = "TBCHT H10"
            fg.Cols("TBCHT10").Format = "#0.00"
            fg.Cols("TBCHT10").Width = 80
            fg.Cols("TBCHT10").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("TBCHT").Visible = True
            fg.Cols("TBCHT").Caption = "TBCHT H4"
            fg.Cols("TBCHT").Format = "#0.00"
            fg.Cols("TBCHT").Width = 80
            fg.Cols("TBCHT").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("TBCTL").Visible = True
            fg.Cols("TBCTL").Width = 80
            fg.Cols("TBCTL").Format = "#0.00"
            fg.Cols("TBCTL").Caption = "TBCTL H4"
            fg.Cols("TBCTL").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("Xep_loai").Visible = True
            fg.Cols("Xep_loai").Caption = "Xếp loại"
            fg.Cols("Xep_loai").Width = 80
            fg.Cols("Xep_loai").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("So_mon_no").Visible = True
            fg.Cols("So_mon_no").Caption = "Nợ"
            fg.Cols("So_mon_no").Width = 30
            fg.Cols("So_mon_no").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("So_hoc_trinh_tl").Visible = True
            fg.Cols("So_hoc_trinh_tl").Caption = "Số TC TL"
            fg.Cols("So_hoc_trinh_tl").AllowMerging = True
            fg.Cols("So_hoc_trinh_tl").Width = 100
            fg.Cols("So_hoc_trinh_tl").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            fg.Cols("So_hoc_trinh").Visible = True
            fg.Cols("So_hoc_trinh").Width = 80
            fg.Cols("So_hoc_trinh").Caption = "Số TC HT"
            fg.Cols("So_hoc_trinh").AllowMerging = True
            fg.Cols("So_hoc_trinh").TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        End If
        ' Index i counts every subject, including skipped ones, so the parity used for row 2
        ' follows list position rather than on-screen column order.
        For i As Integer = 0 To clsDiem.ESSMonHoc.Count - 1
            ' Subjects with Khong_xet_diem set get no header text, and their score columns stay
            ' hidden from the earlier loop.
            If clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i).Khong_xet_diem Then Continue For

            With clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i)
                ' Only the M column is checked; the MI, MC and MS columns for the same ID_mon are
                ' assumed to exist whenever it does.
                If fg.Cols("M" & .ID_mon.ToString) Is Nothing Then Continue For

                If chkD10.Checked Then
                    fg.Cols("MI" & .ID_mon.ToString).Visible = True
                    ' Header row 1 names the score kind under each subject's label.
                    fg("1", "MI" & .ID_mon.ToString) = "T10"
                End If
                If chkDChu.Checked Then
                    fg.Cols("MC" & .ID_mon.ToString).Visible = True
                    fg("1", "MC" & .ID_mon.ToString) = "Chữ"
                End If

                If chkDiemSo.Checked Then
                    fg.Cols("MS" & .ID_mon.ToString).Visible = True
                    fg("1", "MS" & .ID_mon.ToString) = "T4"
                End If
                ' RestrictCols with row 0 merging lets the identical subject text written into
                ' adjacent MI, MC and MS cells display as one caption.
                fg.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols
                fg.Rows(0).AllowMerging = True
                ' Row 0 is written for all three columns whether or not each is visible; chkMonhoc
                ' chooses Ten_mon, otherwise Ky_hieu is used.
                If chkMonhoc.Checked Then
                    fg("0", "MI" & .ID_mon.ToString) = .Ten_mon
                    fg("0", "MC" & .ID_mon.ToString) = .Ten_mon
                    fg("0", "MS" & .ID_mon.ToString) = .Ten_mon

                    fg.Cols("MI" & .ID_mon.ToString).Width = 80
                    fg.Cols("MC" & .ID_mon.ToString).Width = 80
                    fg.Cols("MS" & .ID_mon.ToString).Width = 80

                    fg.Cols("MI" & .ID_mon.ToString).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                    fg.Cols("MC" & .ID_mon.ToString).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                    fg.Cols("MS" & .ID_mon.ToString).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                Else
                    fg("0", "MI" & .ID_mon.ToString) = .Ky_hieu
                    fg("0", "MC" & .ID_mon.ToString) = .Ky_hieu
                    fg("0", "MS" & .ID_mon.ToString) = .Ky_hieu

                    fg.Cols("MI" & .ID_mon.ToString).Width = 80
                    fg.Cols("MC" & .ID_mon.ToString).Width = 80
                    fg.Cols("MS" & .ID_mon.ToString).Width = 80

                    fg.Cols("MI" & .ID_mon.ToString).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                    fg.Cols("MC" & .ID_mon.ToString).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                    fg.Cols("MS" & .ID_mon.ToString).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                End If
                fg.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols
                ' Row 2 also merges, so equal credit values in adjacent cells can join.
                fg.Rows(2).AllowMerging = True
                ' Odd list positions store the credit count as text, even ones as a Double; for
                ' So_hoc_trinh 3, i = 0 writes 3.0 and i = 1 writes "3". CDbl throws if the text
                ' form of So_hoc_trinh is not numeric.
                If i Mod 2 > 0 Then
                    fg("2", "MI" & .ID_mon.ToString) = .So_hoc_trinh.ToString
                    fg("2", "MC" & .ID_mon.ToString) = .So_hoc_trinh.ToString
                    fg("2", "MS" & .ID_mon.ToString) = .So_hoc_trinh.ToString

                Else
                    fg("2", "MI" & .ID_mon.ToString) = CDbl(.So_hoc_trinh.ToString) + 0
                    fg("2", "MC" & .ID_mon.ToString) = CDbl(.So_hoc_trinh.ToString) + 0
                    fg("2", "MS" & .ID_mon.ToString) = CDbl(.So_hoc_trinh.ToString) + 0
                End If
            End With
        Next
        ' Styling runs only after every column's visibility, caption and header text are final.
        Call Set_Style(fg)
    End Sub

End Class
