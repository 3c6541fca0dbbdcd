' Lays out a C1FlexGrid that sums up each student's scores for the year, with two fixed header
' rows above data bound from a DataTable. FormatFlexGrid first hides every bound column. It then
' shows the identity, average, ranking, debt and credit columns with Vietnamese captions, and adds
' one column per subject from clsDiem.ESSMonHoc. Subject columns are named "M" plus the subject
' ID, and their two header rows hold the title and the credit count. Allow_merge_3G is a separate
' merge setup that fills header rows with repeated text so that equal neighbouring cells merge.
Imports System.Data.OleDb
Imports System.IO.File
Imports ESS.Objects
Imports CalviNo.capitalize
Imports DevExpress.XtraGrid.Views.Grid
Imports C1.Win.C1FlexGrid

Partial Public Class lorlaVia_TongHop_DiemNamHoc
    Inherits System.Windows.Forms.Form

    Friend WithEvents fgTongHopKy As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents chkMonhoc As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Source of the subject list read by FormatFlexGrid; it must be assigned before that method
    ''' runs, or the loop over ESSMonHoc fails.
    ''' </summary>
    Private clsDiem As ESS.Bussines.Diem_Bussines

    ''' <summary>
    ''' Expects fg.DataSource to be a DataTable; every column it holds, and each column named below,
    ''' is looked up by name.
    ''' </summary>
    Private Sub FormatFlexGrid(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid)

        ' Row 0 holds the subject titles and row 1 the credit counts, hence two fixed rows; row 0
        ' is 40 pixels tall, twice the default of 20.
        fg.Cols.Fixed = 1
        fg.Rows.Fixed = 2
        fg.Rows.DefaultSize = 20
        fg.Rows(0).Height = 40
        fg.Cols(0).Width = 20
        Format_fix_region(fg)
        Allow_merge(fg)
        Dim tb As DataTable = fg.DataSource
        ' Hiding everything first means any column not turned back on below stays hidden,
        ' including subjects that the loop skips.
        For i As Integer = 0 To tb.Columns.Count - 1
            fg.Cols(tb.Columns(i).ColumnName.ToString()).Visible = False
        Next


        fg.Cols("Ma_sv").Visible = True
        fg.Cols("Ma_sv").Caption = "Mã sinh viên"
        fg.Cols("Ma_sv").Width = 80
        fg.Cols("Ma_sv").TextAlign = TextAlignEnum.CenterBottom

        fg.Cols("Ho_ten").Visible = True
        fg.Cols("Ho_ten").Caption = "Họ và tên"
        fg.Cols("Ho_ten").Width = 160
        fg.Cols("Ten_lop").Visible = True
        fg.Cols("Ten_lop").Caption = "Lớp"
        fg.Cols("Ten_lop").TextAlign = TextAlignEnum.CenterBottom
        fg.Cols("Ten_lop").Width = 70

        fg.Cols("TBCHT10").Visible = True
        fg.Cols("TBCHT10").Caption = "TBCHT H10"
        fg.Cols("TBCHT10").Format = "#0.00"
        fg.Cols("TBCHT10").Width = 80
        fg.Cols("TBCHT10").TextAlign = TextAlignEnum.CenterBottom

        fg.Cols("TBCHT").Visible = True
        fg.Cols("TBCHT").Caption = "TBCHT"
        fg.Cols("TBCHT").Format = "#0.00"
        fg.Cols("TBCHT").Width = 80
        fg.Cols("TBCHT").TextAlign = TextAlignEnum.CenterBottom

        fg.Cols("TBCTL").Visible = True
        fg.Cols("TBCTL").Width = 80
        fg.Cols("TBCTL").Format = "#0.00"

        fg.Cols("TBCTL").Caption = "TBCTL"
        fg.Cols("TBCTL").TextAlign = TextAlignEnum.CenterBottom

        fg.Cols("Xep_loai").Visible = True
        fg.Cols("Xep_loai").Caption = "Xếp loại"
        fg.Cols("Xep_loai").Width = 80
        fg.Cols("Xep_loai").TextAlign = TextAlignEnum.CenterBottom

        fg.Cols("So_mon_no").Visible = True
        fg.Cols("So_mon_no").Caption = "Nợ"
        fg.Cols("So_mon_no").Width = 30
        fg.Cols("So_mon_no").TextAlign = TextAlignEnum.CenterBottom

        fg.Cols("So_hoc_trinh_tl").Visible = True
        fg.Cols("So_hoc_trinh_tl").Caption = "Số TC TL"
        fg.Cols("So_hoc_trinh_tl").AllowMerging = True
        fg.Cols("So_hoc_trinh_tl").Width = 100
        fg.Cols("So_hoc_trinh_tl").TextAlign = TextAlignEnum.CenterBottom

        fg.Cols("So_hoc_trinh").Visible = True
        fg.Cols("So_hoc_trinh").Width = 80
        fg.Cols("So_hoc_trinh").Caption = "Số tín chỉ HT"
        fg.Cols("So_hoc_trinh").AllowMerging = True
        fg.Cols("So_hoc_trinh").TextAlign = TextAlignEnum.CenterBottom

        Dim tbl As DataTable = fgTongHopKy.DataSource
        For i As Integer = 0 To clsDiem.ESSMonHoc.Count - 1
            ' A subject gets a column only when both Khong_xet_diem and Khong_tinh_TBCHT are
            ' false; a subject with ID_mon 12 shows column "M12".
            If clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i).Khong_xet_diem = False Then

                With clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i)
                    If clsDiem.ESSMonHoc.ESSChuongTrinhDaoTaoChiTiet(i).Khong_tinh_TBCHT = False Then
                        fg.Cols("M" & .ID_mon.ToString()).Visible = True
                        ' The checkbox picks the header text: Ten_mon when checked, Ky_hieu
                        ' otherwise.
                        If chkMonhoc.Checked = True Then
                            fg(0, "M" & .ID_mon.ToString()) = .Ten_mon
                            fg.Cols("M" & .ID_mon.ToString()).Width = 70
                            fg.Cols("M" & .ID_mon.ToString()).TextAlign = TextAlignEnum.CenterBottom
                        Else
                            fg(0, "M" & .ID_mon.ToString()) = .Ky_hieu
                            fg.Cols("M" & .ID_mon.ToString()).Width = 70
                            fg.Cols("M" & .ID_mon.ToString()).TextAlign = TextAlignEnum.CenterBottom
                        End If
                        ' Odd positions store the credit count as text and even positions as a
                        ' Double, so with a count of 3, position 0 gets the number 3 and position
                        ' 1 the string "3"; the position counts every subject in the list,
                        ' including skipped ones.
                        If i Mod 2 > 0 Then
                            fg(1, "M" & .ID_mon.ToString()) = .So_hoc_trinh.ToString()
                        Else
                            fg(1, "M" & .ID_mon.ToString()) = CDbl(.So_hoc_trinh.ToString()) + 0
                        End If
                        fg.Cols("M" & .ID_mon.ToString()).Width = 70
                        fg.Cols("M" & .ID_mon.ToString()).TextAlign = TextAlignEnum.CenterBottom
                    End If
                End With
            End If

        Next
        Set_Style(fg)

    End Sub

    ''' <summary>
    ''' Assumes the grid has at least three rows and 39 columns, since it writes columns 1 to 38 of
    ''' rows 1 and 2 by index.
    ''' </summary>
    Private Sub Allow_merge_3G(ByVal fg As C1FlexGrid)
        fg.AllowMerging = AllowMergingEnum.FreeWithFixed
        fg.Rows(1).AllowMerging = True
        ' Writing the same text into every cell of a merge-enabled row lets neighbouring equal
        ' cells merge into one band: a blank band on row 1 and a single "Số tín chỉ" band on row
        ' 2.
        For i = 1 To 38
            fg(1, i) = " "
        Next
        fg.Rows(2).AllowMerging = True
        For i = 1 To 38
            fg(2, i) = "Số tín chỉ"
        Next

    End Sub

End Class
