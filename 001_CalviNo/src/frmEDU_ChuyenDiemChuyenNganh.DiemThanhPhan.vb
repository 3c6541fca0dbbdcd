' Builds a one-row score breakdown in grvDiem for whichever row is focused in grvHocPhanThi. The
' handler reads the Hoc_ky, Nam_hoc, ID_sv, ID_mon and Ky_phu keys from the focused row and
' fetches two tables through clsDiem: the component list and the detailed score rows. It pivots
' these into a new table whose middle columns are named from each component's ID_thanh_phan. It
' then clears and rebuilds grvDiem's columns using the same field names before binding the table,
' so the data columns and grid columns must be created in the same pass. Any exception along the
' way ends in a message box rather than leaving the handler.
Imports ESS
Imports ESSData
Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.ESSBaseForm
Imports ESS.Core
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports ESS.SYS_Business
Imports ESS.Utility
Imports DevExpress.Data
Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every selection change in grvHocPhanThi and discards whatever grvDiem showed before.
    ''' Both the table and the grid columns are rebuilt from nothing each time, so no state carries
    ''' over from one student to the next.
    ''' </summary>
    Private Sub grvHocPhanThi_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs)
        Try
            ' With no focused data row (for example, an empty grid or a group row), there is
            ' nothing to look up, so the handler leaves grvDiem as it was.
            If grvHocPhanThi.GetFocusedDataRow() Is Nothing Then Exit Sub

            ' IIf evaluates both branches, but only the chosen value is converted. A null or empty
            ' Hoc_ky turns into "" through ToString and becomes 0, so the lookups still run with 0
            ' for that key.
            Dim HK As Integer = IIf(grvHocPhanThi.GetFocusedDataRow()("Hoc_ky").ToString() <> "", grvHocPhanThi.GetFocusedDataRow()("Hoc_ky"), 0)
            Dim NH As String = grvHocPhanThi.GetFocusedDataRow()("Nam_hoc").ToString()
            ' ID_sv and ID_mon get no empty-value guard. A DBNull here fails the conversion to
            ' Integer, and the Catch block reports it.
            Dim ID_sv As Integer = grvHocPhanThi.GetFocusedDataRow()("ID_sv")
            Dim ID_mon As Integer = grvHocPhanThi.GetFocusedDataRow()("ID_mon")

            ' Ky_phu gets the same empty-to-0 treatment as Hoc_ky.
            Dim Ky_phu As Integer = IIf(grvHocPhanThi.GetFocusedDataRow()("Ky_phu").ToString() <> "", grvHocPhanThi.GetFocusedDataRow()("Ky_phu"), 0)

            ' Both lookups take the same "P1" first argument and the same five keys, so the
            ' component list and the score rows describe the same selection.
            Dim tblThanhPhan As DataTable = clsDiem.HienThi_ThanhPhanMon_TheoMon("P1", ID_sv, ID_mon, HK, NH, Ky_phu)

            Dim tblDiem As DataTable = clsDiem.HienThi_BangDiemChiTietSinhVien_TheoMon("P1", _
                                                                                       ID_sv, ID_mon, HK, NH, Ky_phu)

            ' Output table layout: three fixed fields, then three columns per distinct component,
            ' then eight result columns (four for Lan_thi 1 and four for Lan_thi 2). It only ever
            ' holds one row.
            Dim tblDiemTS As DataTable = New DataTable()
            tblDiemTS.Columns.Add("ID_diem", GetType(Integer))
            tblDiemTS.Columns.Add("Hoc_ky", GetType(Integer))
            tblDiemTS.Columns.Add("Nam_hoc", GetType(String))
            Dim rowDiemTP As DataRow
            Dim i As Integer

            ' Components are added in the order tblThanhPhan returns them, and that order later
            ' decides their left-to-right place in the grid.
            For i = 0 To tblThanhPhan.Rows.Count - 1
                ' A repeated ID_thanh_phan would otherwise throw a duplicate-column error, so only
                ' its first occurrence creates columns. For example, the id 5 yields
                ' ID_thanh_phan5 (a text score), Nhom5 and Ty_le_nhom5.
                If Not tblDiemTS.Columns.Contains("ID_thanh_phan" & tblThanhPhan.Rows(i)("ID_thanh_phan")) Then
                    tblDiemTS.Columns.Add("ID_thanh_phan" & tblThanhPhan.Rows(i)("ID_thanh_phan"), GetType(String))
                    tblDiemTS.Columns.Add("Nhom" & tblThanhPhan.Rows(i)("ID_thanh_phan"), GetType(Integer))
                    tblDiemTS.Columns.Add("Ty_le_nhom" & tblThanhPhan.Rows(i)("ID_thanh_phan"), GetType(Integer))
                End If
            Next

            ' Result columns come after the component columns. Suffix 1 holds values from
            ' Lan_thi=1 rows and suffix 2 holds values from Lan_thi=2 rows.
            tblDiemTS.Columns.Add("Diem_thi1", GetType(Double))
            tblDiemTS.Columns.Add("TBCMH1", GetType(Double))
            tblDiemTS.Columns.Add("Diem_chu1", GetType(String))
            tblDiemTS.Columns.Add("Diem_so1", GetType(Double))
            tblDiemTS.Columns.Add("Diem_thi2", GetType(Double))
            tblDiemTS.Columns.Add("TBCMH2", GetType(Double))
            tblDiemTS.Columns.Add("Diem_chu2", GetType(String))
            tblDiemTS.Columns.Add("Diem_so2", GetType(Double))
            ' A single row collects every value. It is only added to the table after all loops
            ' finish, and any field never written stays DBNull.
            rowDiemTP = tblDiemTS.NewRow()

            ' The filter runs on a copy of tblDiem, so changing RowFilter never alters the table
            ' returned by clsDiem.
            Dim dv As DataView = tblDiem.DefaultView.ToTable().DefaultView
            ' The loop body does not use i: each pass applies the same two filters and writes the
            ' same values again. With zero score rows, nothing is written and the row stays all
            ' null.
            For i = 0 To tblDiem.Rows.Count - 1
                ' Lan_thi=1 rows supply the component scores and the suffix-1 results. For the
                ' fields that every row writes, the last matching row's values are the ones left
                ' in the row.
                dv.RowFilter = "Lan_thi=1"
                For j As Integer = 0 To dv.Count - 1
                    ' ID_diem, Hoc_ky and Nam_hoc come from the _TP fields of each Lan_thi=1 row,
                    ' so later rows overwrite earlier ones.
                    rowDiemTP("ID_diem") = dv(j)("ID_diem")
                    rowDiemTP("Hoc_ky") = dv(j)("Hoc_ky_TP")
                    rowDiemTP("Nam_hoc") = dv(j)("Nam_hoc_TP")
                    ' Each score row is matched to its component by comparing ID_thanh_phan
                    ' values. A row whose id matches no component contributes only to the shared
                    ' and result fields.
                    For k As Integer = 0 To tblThanhPhan.Rows.Count - 1
                        If dv(j)("ID_thanh_phan") = tblThanhPhan.Rows(k)("ID_thanh_phan") Then
                            ' An empty Diem clears the component cell rather than skipping it, so
                            ' a later empty row can blank a value an earlier row set.
                            If dv(j)("Diem").ToString() <> "" Then
                                rowDiemTP("ID_thanh_phan" & tblThanhPhan.Rows(k)("ID_thanh_phan")) = dv(j)("Diem")
                                ' Nhom and Ty_le_nhom are copied only when the score table
                                ' actually carries those fields. Otherwise the per-component group
                                ' columns stay DBNull.
                                If (dv.ToTable().Columns.Contains("Nhom")) Then rowDiemTP("Nhom" & tblThanhPhan.Rows(k)("ID_thanh_phan")) = dv(j)("Nhom")
                                If (dv.ToTable().Columns.Contains("Ty_le_nhom")) Then rowDiemTP("Ty_le_nhom" & tblThanhPhan.Rows(k)("ID_thanh_phan")) = dv(j)("Ty_le_nhom")
                            Else
                                rowDiemTP("ID_thanh_phan" & tblThanhPhan.Rows(k)("ID_thanh_phan")) = DBNull.Value
                                If (dv.ToTable().Columns.Contains("Nhom")) Then rowDiemTP("Nhom" & tblThanhPhan.Rows(k)("ID_thanh_phan")) = DBNull.Value
                                If (dv.ToTable().Columns.Contains("Ty_le_nhom")) Then rowDiemTP("Ty_le_nhom" & tblThanhPhan.Rows(k)("ID_thanh_phan")) = DBNull.Value
                            End If
                        End If
                    Next

                    ' Each result field maps an empty source value to DBNull, because ToString of
                    ' DBNull is "", instead of converting it and failing.
                    If dv(j)("Diem_thi").ToString() <> "" Then
                        ' Diem_thi and TBCMH are rounded to one decimal place before storing, for
                        ' example 6.67 becomes 6.7. Diem_chu and Diem_so are stored as they come.
                        rowDiemTP("Diem_thi1") = Math.Round(dv(j)("Diem_thi"), 1)
                    Else
                        rowDiemTP("Diem_thi1") = DBNull.Value
                    End If
                    If dv(j)("TBCMH").ToString() <> "" Then
                        rowDiemTP("TBCMH1") = Math.Round(dv(j)("TBCMH"), 1)
                    Else
                        rowDiemTP("TBCMH1") = DBNull.Value
                    End If
                    If dv(j)("Diem_chu").ToString() <> "" Then
                        rowDiemTP("Diem_chu1") = dv(j)("Diem_chu")
                    Else
                        rowDiemTP("Diem_chu1") = DBNull.Value
                    End If
                    If dv(j)("Diem_so").ToString() <> "" Then
                        rowDiemTP("Diem_so1") = dv(j)("Diem_so")
                    Else
                        rowDiemTP("Diem_so1") = DBNull.Value
                    End If
                Next

                ' Reusing the same view, the filter switches to Lan_thi=2. These rows fill only
                ' the suffix-2 result fields and never touch the component columns or ID_diem.
                dv.RowFilter = "Lan_thi=2"
                ' With no Lan_thi=2 rows, the suffix-2 fields stay DBNull and their grid cells
                ' show empty.
                For j As Integer = 0 To dv.Count - 1
                    If dv(j)("Diem_thi").ToString() <> "" Then
                        rowDiemTP("Diem_thi2") = Math.Round(dv(j)("Diem_thi"), 1)
                    Else
                        rowDiemTP("Diem_thi2") = DBNull.Value
                    End If
                    If dv(j)("TBCMH").ToString() <> "" Then
                        rowDiemTP("TBCMH2") = Math.Round(dv(j)("TBCMH"), 1)
                    Else
                        rowDiemTP("TBCMH2") = DBNull.Value
                    End If
                    If dv(j)("Diem_chu").ToString() <> "" Then
                        rowDiemTP("Diem_chu2") = dv(j)("Diem_chu")
                    Else
                        rowDiemTP("Diem_chu2") = DBNull.Value
                    End If
                    If dv(j)("Diem_so").ToString() <> "" Then
                        rowDiemTP("Diem_so2") = dv(j)("Diem_so")
                    Else
                        rowDiemTP("Diem_so2") = DBNull.Value
                    End If
                Next
            Next

            ' The row is added only after both filters have filled it, so the table always ends up
            ' with exactly one row.
            tblDiemTS.Rows.Add(rowDiemTP)
            ' AcceptChanges marks the row as Unchanged, so the bound grid starts with no pending
            ' edits on it.
            tblDiemTS.AcceptChanges()
            ' The previous student's columns must be removed first. Component sets differ between
            ' students, so stale component columns would otherwise remain beside the new ones.
            grvDiem.Columns.Clear()

            ' Grid columns are created only for the component score fields. The ID_diem, Hoc_ky,
            ' Nam_hoc, Nhom and Ty_le_nhom fields get no column here and stay in the table only.
            For i = 0 To tblThanhPhan.Rows.Count - 1
                ' This skips a repeated component id, mirroring the table-building loop, so each
                ' field gets at most one grid column.
                If grvDiem.Columns.ColumnByFieldName("ID_thanh_phan" & tblThanhPhan.Rows(i)("ID_thanh_phan")) IsNot Nothing Then Continue For
                Dim colThanhPhan As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
                'Thiết lập color mặc định cho tất cả các cột
                colThanhPhan.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
                colThanhPhan.AppearanceCell.Options.UseBackColor = True
                colThanhPhan.AppearanceCell.Options.UseTextOptions = True
                colThanhPhan.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                colThanhPhan.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

                'Thiết lập color mặc định cho cột header
                colThanhPhan.AppearanceHeader.Options.UseTextOptions = True
                colThanhPhan.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                colThanhPhan.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                colThanhPhan.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

                ' The header shows the component's Ky_hieu, while the binding below uses the
                ' id-based field name created in the table loop.
                colThanhPhan.Caption = tblThanhPhan.Rows(i)("Ky_hieu").ToString()

                ' FieldName has to match the table column name exactly: "ID_thanh_phan" followed
                ' by the same id. Otherwise the column binds to nothing and shows empty cells.
                colThanhPhan.FieldName = "ID_thanh_phan" & tblThanhPhan.Rows(i)("ID_thanh_phan")
                colThanhPhan.Name = "colID_thanh_phan" & tblThanhPhan.Rows(i)("ID_thanh_phan")
                ' Every column built here is read-only. The grid only displays scores.
                colThanhPhan.OptionsColumn.AllowEdit = False
                colThanhPhan.Visible = True
                ' Components take visible positions 0 through count-1, in the order of
                ' tblThanhPhan.
                colThanhPhan.VisibleIndex = i
                colThanhPhan.Width = 80
                grvDiem.Columns.Add(colThanhPhan)

            Next

            ' The eight result columns follow, each offset from the component count. With 3
            ' components, Diem_thi1 sits at position 3 and Diem_so2 at position 10.
            Dim colDiem_thi1 As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
            'Thiết lập color mặc định cho tất cả các cột
            colDiem_thi1.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_thi1.AppearanceCell.Options.UseBackColor = True
            colDiem_thi1.AppearanceCell.Options.UseTextOptions = True
            colDiem_thi1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_thi1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            'Thiết lập color mặc định cho cột header
            colDiem_thi1.AppearanceHeader.Options.UseTextOptions = True
            colDiem_thi1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_thi1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_thi1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

            colDiem_thi1.Caption = "Điểm thi 1"

            colDiem_thi1.FieldName = "Diem_thi1"
            colDiem_thi1.Name = "colDiem_thi1"
            colDiem_thi1.OptionsColumn.AllowEdit = False
            colDiem_thi1.Visible = True
            ' Both branches give the same value, because a count of 0 plus the offset equals the
            ' offset alone.
            If tblThanhPhan.Rows.Count > 0 Then
                colDiem_thi1.VisibleIndex = tblThanhPhan.Rows.Count
            Else
                colDiem_thi1.VisibleIndex = 0
            End If
            colDiem_thi1.Width = 80
            grvDiem.Columns.Add(colDiem_thi1)


            ' The average for the first Lan_thi goes in the slot after Diem_thi1, at count+1.
            Dim colTBCMH1 As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
            'Thiết lập color mặc định cho tất cả các cột
            colTBCMH1.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colTBCMH1.AppearanceCell.Options.UseBackColor = True
            colTBCMH1.AppearanceCell.Options.UseTextOptions = True
            colTBCMH1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTBCMH1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            'Thiết lập color mặc định cho cột header
            colTBCMH1.AppearanceHeader.Options.UseTextOptions = True
            colTBCMH1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTBCMH1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colTBCMH1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

            colTBCMH1.Caption = "Điểm HP 1"

            colTBCMH1.FieldName = "TBCMH1"
            colTBCMH1.Name = "colTBCMH1"
            colTBCMH1.OptionsColumn.AllowEdit = False
            colTBCMH1.Visible = True
            ' With no components, the result columns take indexes 0 to 7.
            If tblThanhPhan.Rows.Count > 0 Then
                colTBCMH1.VisibleIndex = tblThanhPhan.Rows.Count + 1
            Else
                colTBCMH1.VisibleIndex = 1
            End If
            colTBCMH1.Width = 80
            grvDiem.Columns.Add(colTBCMH1)


            ' The letter result for the first Lan_thi is at count+2, bound to Diem_chu1.
            Dim colDiem_chu1 As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
            'Thiết lập color mặc định cho tất cả các cột
            colDiem_chu1.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_chu1.AppearanceCell.Options.UseBackColor = True
            colDiem_chu1.AppearanceCell.Options.UseTextOptions = True
            colDiem_chu1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_chu1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            'Thiết lập color mặc định cho cột header
            colDiem_chu1.AppearanceHeader.Options.UseTextOptions = True
            colDiem_chu1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_chu1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_chu1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

            colDiem_chu1.Caption = "Điểm chữ 1"

            colDiem_chu1.FieldName = "Diem_chu1"
            colDiem_chu1.Name = "colDiem_chu1"
            colDiem_chu1.OptionsColumn.AllowEdit = False
            colDiem_chu1.Visible = True
            If tblThanhPhan.Rows.Count > 0 Then
                colDiem_chu1.VisibleIndex = tblThanhPhan.Rows.Count + 2
            Else
                colDiem_chu1.VisibleIndex = 2
            End If
            colDiem_chu1.Width = 80
            grvDiem.Columns.Add(colDiem_chu1)


            ' The numeric result for the first Lan_thi is at count+3, the last column of the
            ' Lan_thi 1 group.
            Dim colDiem_so1 As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
            'Thiết lập color mặc định cho tất cả các cột
            colDiem_so1.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_so1.AppearanceCell.Options.UseBackColor = True
            colDiem_so1.AppearanceCell.Options.UseTextOptions = True
            colDiem_so1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_so1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            'Thiết lập color mặc định cho cột header
            colDiem_so1.AppearanceHeader.Options.UseTextOptions = True
            colDiem_so1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_so1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_so1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

            colDiem_so1.Caption = "Điểm số 1"

            colDiem_so1.FieldName = "Diem_so1"
            colDiem_so1.Name = "colDiem_so1"
            colDiem_so1.OptionsColumn.AllowEdit = False
            colDiem_so1.Visible = True
            If tblThanhPhan.Rows.Count > 0 Then
                colDiem_so1.VisibleIndex = tblThanhPhan.Rows.Count + 3
            Else
                colDiem_so1.VisibleIndex = 3
            End If
            colDiem_so1.Width = 80
            grvDiem.Columns.Add(colDiem_so1)


            ' The Lan_thi 2 group starts at count+4 and repeats the same four-field layout, bound
            ' to the suffix-2 fields.
            Dim colDiem_thi2 As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
            'Thiết lập color mặc định cho tất cả các cột
            colDiem_thi2.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_thi2.AppearanceCell.Options.UseBackColor = True
            colDiem_thi2.AppearanceCell.Options.UseTextOptions = True
            colDiem_thi2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_thi2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            'Thiết lập color mặc định cho cột header
            colDiem_thi2.AppearanceHeader.Options.UseTextOptions = True
            colDiem_thi2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_thi2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_thi2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

            colDiem_thi2.Caption = "Điểm thi 2"

            colDiem_thi2.FieldName = "Diem_thi2"
            colDiem_thi2.Name = "colDiem_thi2"
            colDiem_thi2.OptionsColumn.AllowEdit = False
            colDiem_thi2.Visible = True
            If tblThanhPhan.Rows.Count > 0 Then
                colDiem_thi2.VisibleIndex = tblThanhPhan.Rows.Count + 4
            Else
                colDiem_thi2.VisibleIndex = 4
            End If
            colDiem_thi2.Width = 80
            grvDiem.Columns.Add(colDiem_thi2)


            ' The average for the second Lan_thi sits at count+5, bound to TBCMH2.
            Dim colTBCMH2 As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
            'Thiết lập color mặc định cho tất cả các cột
            colTBCMH2.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colTBCMH2.AppearanceCell.Options.UseBackColor = True
            colTBCMH2.AppearanceCell.Options.UseTextOptions = True
            colTBCMH2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTBCMH2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            'Thiết lập color mặc định cho cột header
            colTBCMH2.AppearanceHeader.Options.UseTextOptions = True
            colTBCMH2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTBCMH2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colTBCMH2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

            colTBCMH2.Caption = "Điểm HP 2"

            colTBCMH2.FieldName = "TBCMH2"
            colTBCMH2.Name = "colTBCMH2"
            colTBCMH2.OptionsColumn.AllowEdit = False
            colTBCMH2.Visible = True
            If tblThanhPhan.Rows.Count > 0 Then
                colTBCMH2.VisibleIndex = tblThanhPhan.Rows.Count + 5
            Else
                colTBCMH2.VisibleIndex = 5
            End If
            colTBCMH2.Width = 80
            grvDiem.Columns.Add(colTBCMH2)


            ' The letter result for the second Lan_thi sits at count+6.
            Dim colDiem_chu2 As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
            'Thiết lập color mặc định cho tất cả các cột
            colDiem_chu2.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_chu2.AppearanceCell.Options.UseBackColor = True
            colDiem_chu2.AppearanceCell.Options.UseTextOptions = True
            colDiem_chu2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_chu2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            'Thiết lập color mặc định cho cột header
            colDiem_chu2.AppearanceHeader.Options.UseTextOptions = True
            colDiem_chu2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_chu2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_chu2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

            colDiem_chu2.Caption = "Điểm chữ 2"

            colDiem_chu2.FieldName = "Diem_chu2"
            colDiem_chu2.Name = "colDiem_chu2"
            colDiem_chu2.OptionsColumn.AllowEdit = False
            colDiem_chu2.Visible = True
            If tblThanhPhan.Rows.Count > 0 Then
                colDiem_chu2.VisibleIndex = tblThanhPhan.Rows.Count + 6
            Else
                colDiem_chu2.VisibleIndex = 6
            End If
            colDiem_chu2.Width = 80
            grvDiem.Columns.Add(colDiem_chu2)


            ' The final column, bound to Diem_so2, takes the highest visible index.
            Dim colDiem_so2 As DevExpress.XtraGrid.Columns.GridColumn = New DevExpress.XtraGrid.Columns.GridColumn()
            'Thiết lập color mặc định cho tất cả các cột
            colDiem_so2.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_so2.AppearanceCell.Options.UseBackColor = True
            colDiem_so2.AppearanceCell.Options.UseTextOptions = True
            colDiem_so2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_so2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            'Thiết lập color mặc định cho cột header
            colDiem_so2.AppearanceHeader.Options.UseTextOptions = True
            colDiem_so2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_so2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_so2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap

            colDiem_so2.Caption = "Điểm số 2"

            colDiem_so2.FieldName = "Diem_so2"
            colDiem_so2.Name = "colDiem_so2"
            colDiem_so2.OptionsColumn.AllowEdit = False
            colDiem_so2.Visible = True
            If tblThanhPhan.Rows.Count > 0 Then
                colDiem_so2.VisibleIndex = tblThanhPhan.Rows.Count + 7
            Else
                colDiem_so2.VisibleIndex = 7
            End If
            colDiem_so2.Width = 80
            grvDiem.Columns.Add(colDiem_so2)

            ' Binding happens last, after every grid column exists, so each one matches a table
            ' field by its FieldName when the data arrives.
            grcDiem.DataSource = tblDiemTS.DefaultView
        Catch ex As Exception
            ' Any failure in lookup, conversion or column building ends here. The exception text
            ' is shown through Thongbao, and grvDiem may be left with cleared or partly rebuilt
            ' columns.
            Thongbao("Lỗi xuất hiện với sinh viên này: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
