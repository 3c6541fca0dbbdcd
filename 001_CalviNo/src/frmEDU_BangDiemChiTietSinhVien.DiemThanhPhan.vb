' When the focused row of grvHocPhanThi changes, the handler reads Hoc_ky, Nam_hoc, ID_sv, ID_mon
' and Ky_phu from that row. It then asks clsDiem for the subject's component list and for the
' student's detailed score rows, and reshapes them into a one-row DataTable. The table gets three
' columns per distinct component ID, plus four fixed columns for each of Lan_thi 1 and 2.
' grvDiem's columns are then rebuilt to match the component list and bound to that table. Any
' exception along the way is shown through Thongbao instead of propagating.
Imports ESS.Bussines
Imports C1.Win.C1PrintPreview
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient


Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every selection change of grvHocPhanThi, so each call fully rebuilds both the data
    ''' table and the grid layout. Nothing from a previous selection is reused, because the
    ''' component set can differ from one subject to the next.
    ''' </summary>
    Private Sub grvHocPhanThi_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles grvHocPhanThi.SelectionChanged
        Try
            ' A selection change can leave no focused row, for example on an empty grid. Returning
            ' here leaves grvDiem showing the previous student's scores.
            If grvHocPhanThi.GetFocusedDataRow Is Nothing Then
                Exit Sub
            End If
            ' A DBNull Hoc_ky turns into an empty string through ToString, so it maps to 0. IIf
            ' evaluates both branches and returns Object, which is then converted implicitly to
            ' Integer.
            Dim Hoc_ky As Integer = IIf(grvHocPhanThi.GetFocusedDataRow.Item("Hoc_ky").ToString() <> "", grvHocPhanThi.GetFocusedDataRow.Item("Hoc_ky"), 0)
            Dim Nam_hoc As String = grvHocPhanThi.GetFocusedDataRow.Item("Nam_hoc").ToString()
            ' ID_sv and ID_mon get no empty check, so a DBNull here throws InvalidCastException,
            ' which the Catch block reports.
            Dim ID_sv As Integer = grvHocPhanThi.GetFocusedDataRow.Item("ID_sv")
            Dim ID_mon As Integer = grvHocPhanThi.GetFocusedDataRow.Item("ID_mon")
            ' Same rule as Hoc_ky: an empty or DBNull Ky_phu becomes 0 before it is passed to both
            ' clsDiem queries.
            Dim Ky_phu As Integer = IIf(grvHocPhanThi.GetFocusedDataRow.Item("Ky_phu").ToString() <> "", grvHocPhanThi.GetFocusedDataRow.Item("Ky_phu"), 0)

            Dim tb_TPMon_tg As DataTable
            Dim tb_BangDiemSV_tg As DataTable
            ' Both queries take the same key set, so the component list and the score rows
            ' describe the same student, subject, Hoc_ky, Nam_hoc and Ky_phu. The component table
            ' drives both the dynamic data columns and the dynamic grid columns below.
            tb_TPMon_tg = clsDiem.HienThi_ThanhPhanMon_TheoMon("P1", ID_sv, ID_mon, Hoc_ky, Nam_hoc, Ky_phu)
            tb_BangDiemSV_tg = clsDiem.HienThi_BangDiemChiTietSinhVien_TheoMon("P1", ID_sv, ID_mon, Hoc_ky, Nam_hoc, Ky_phu)

            ' tbTemp is the grid's data source. It ends up with exactly one row holding all of the
            ' selected subject's scores, laid out horizontally.
            Dim tbTemp As DataTable = New DataTable
            tbTemp.Columns.Add("ID_diem", GetType(Integer))
            tbTemp.Columns.Add("Hoc_ky", GetType(Integer))
            tbTemp.Columns.Add("Nam_hoc", GetType(String))

            '''''''''''''''Add Col thanh phần môn học theo từng sinh viên

            Dim i As Integer
            For i = 0 To tb_TPMon_tg.Rows.Count - 1
                ' Column names are built by appending the component ID. For example, ID_thanh_phan
                ' 5 yields ID_thanh_phan5, Nhom5 and Ty_le_nhom5. The Contains check keeps a
                ' component that appears twice in the list from causing a duplicate-column
                ' exception.
                If tbTemp.Columns.Contains("ID_thanh_phan" & tb_TPMon_tg.Rows(i)("ID_thanh_phan")) = False Then
                    ' The component score column is typed String, while the fixed Diem_thi, TBCMH
                    ' and Diem_so columns are Double.
                    tbTemp.Columns.Add("ID_thanh_phan" & tb_TPMon_tg.Rows(i)("ID_thanh_phan"), GetType(String))
                    tbTemp.Columns.Add("Nhom" & tb_TPMon_tg.Rows(i)("ID_thanh_phan"), GetType(Integer))
                    tbTemp.Columns.Add("Ty_le_nhom" & tb_TPMon_tg.Rows(i)("ID_thanh_phan"), GetType(Integer))
                End If
            Next
            ' The fixed columns are added after the dynamic ones. This keeps tbTemp's column order
            ' aligned with the VisibleIndex values assigned to the grid columns later.
            tbTemp.Columns.Add("Diem_thi1", GetType(Double))
            tbTemp.Columns.Add("TBCMH1", GetType(Double))
            tbTemp.Columns.Add("Diem_chu1", GetType(String))
            tbTemp.Columns.Add("Diem_so1", GetType(Double))

            tbTemp.Columns.Add("Diem_thi2", GetType(Double))
            tbTemp.Columns.Add("TBCMH2", GetType(Double))
            tbTemp.Columns.Add("Diem_chu2", GetType(String))
            tbTemp.Columns.Add("Diem_so2", GetType(Double))

            ' Only one row is created. Every write below targets it, and it is added to tbTemp
            ' once, after all score rows have been processed.
            Dim New_row As DataRow = tbTemp.NewRow

            ' ToTable copies the score table, so the RowFilter changes below act on a view of that
            ' copy. They do not touch tb_BangDiemSV_tg.DefaultView.
            Dim Dv As DataView = tb_BangDiemSV_tg.DefaultView.ToTable.DefaultView

            Dim j As Integer
            Dim k As Integer
            ' Each pass applies the same two filters to the whole view and writes into the same
            ' New_row. If tb_BangDiemSV_tg has no rows, this loop does nothing, and New_row is
            ' still added with every cell null.
            For j = 0 To tb_BangDiemSV_tg.Rows.Count - 1
                ' Only Lan_thi 1 rows supply the component cells; Lan_thi 2 rows below fill only
                ' the second fixed set.
                Dv.RowFilter = "Lan_thi=1"
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''Lá»—i láº§n 1
                Dim row As Integer
                ' When several Lan_thi 1 rows exist, the last one wins for ID_diem, Hoc_ky,
                ' Nam_hoc and the four fixed columns. Each component column keeps the value from
                ' the last row carrying that component's ID.
                For row = 0 To Dv.Count - 1
                    New_row("ID_diem") = Dv(row)("ID_diem")
                    ' Hoc_ky and Nam_hoc come from the score row's Hoc_ky_TP and Nam_hoc_TP, not
                    ' from the row selected in grvHocPhanThi.
                    New_row("Hoc_ky") = Dv(row)("Hoc_ky_TP")
                    New_row("Nam_hoc") = Dv(row)("Nam_hoc_TP")
                    'chi tiet thanh phan diem
                    For k = 0 To tb_TPMon_tg.Rows.Count - 1
                        ' The values are compared as Object, which relies on late binding. A score
                        ' row whose component ID is not in tb_TPMon_tg matches nothing and is
                        ' ignored.
                        If Dv(row)("ID_thanh_phan") = tb_TPMon_tg.Rows(k)("ID_thanh_phan") Then
                            ' DBNull and empty text both count as missing, and the cell is then
                            ' cleared explicitly rather than left as it was.
                            If Dv(row)("Diem").ToString() <> "" Then
                                New_row("ID_thanh_phan" & tb_TPMon_tg.Rows(k)("ID_thanh_phan")) = Dv(row)("Diem")
                                ' Nhom and Ty_le_nhom are copied only when the score result has
                                ' those columns. Otherwise, the component's group cells stay null.
                                ' Dv.ToTable builds a fresh copy for each check.
                                If Dv.ToTable.Columns.Contains("Nhom") Then New_row("Nhom" & tb_TPMon_tg.Rows(k)("ID_thanh_phan")) = Dv(row)("Nhom")
                                If Dv.ToTable.Columns.Contains("Ty_le_nhom") Then New_row("Ty_le_nhom" & tb_TPMon_tg.Rows(k)("ID_thanh_phan")) = Dv(row)("Ty_le_nhom")
                            Else
                                New_row("ID_thanh_phan" & tb_TPMon_tg.Rows(k)("ID_thanh_phan")) = DBNull.Value
                                If Dv.ToTable.Columns.Contains("Nhom") Then New_row("Nhom" & tb_TPMon_tg.Rows(k)("ID_thanh_phan")) = DBNull.Value
                                If Dv.ToTable.Columns.Contains("Ty_le_nhom") Then New_row("Ty_le_nhom" & tb_TPMon_tg.Rows(k)("ID_thanh_phan")) = DBNull.Value
                            End If
                        End If
                    Next

                    ' An empty or DBNull Diem_thi yields a null cell, so the grid shows a blank
                    ' instead of 0.
                    If Dv(row)("Diem_thi").ToString() <> "" Then
                        ' Math.Round with no mode argument rounds half to even, so 7.25 becomes
                        ' 7.2 and 7.75 becomes 7.8. A non-numeric value throws during conversion
                        ' and lands in the Catch block.
                        New_row("Diem_thi1") = Math.Round(Dv(row).Item("Diem_thi"), 1)
                    Else
                        New_row("Diem_thi1") = DBNull.Value
                    End If
                    If Dv(row)("TBCMH").ToString() <> "" Then
                        New_row("TBCMH1") = Math.Round(Dv(row).Item("TBCMH"), 1)
                    Else
                        New_row("TBCMH1") = DBNull.Value
                    End If
                    If Dv(row)("Diem_chu").ToString() <> "" Then
                        New_row("Diem_chu1") = Dv(row)("Diem_chu")
                    Else
                        New_row("Diem_chu1") = DBNull.Value
                    End If
                    ' Diem_so is copied without rounding, unlike Diem_thi and TBCMH.
                    If Dv(row)("Diem_so").ToString() <> "" Then
                        New_row("Diem_so1") = Dv(row)("Diem_so")
                    Else
                        New_row("Diem_so1") = DBNull.Value
                    End If
                Next

                ' Switching the filter on the same view reuses it for Lan_thi 2. Those rows fill
                ' only the columns suffixed 2, and when no such row exists those cells stay null.
                Dv.RowFilter = "Lan_thi=2"

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''Lá»—i láº§n 2

                For row = 0 To Dv.Count - 1
                    If Dv(row)("Diem_thi").ToString() <> "" Then
                        New_row("Diem_thi2") = Math.Round(Dv(row).Item("Diem_thi"), 1)
                    Else
                        New_row("Diem_thi2") = DBNull.Value
                    End If
                    If Dv(row).Item("TBCMH").ToString() <> "" Then
                        New_row("TBCMH2") = Math.Round(Dv(row).Item("TBCMH"), 1)
                    Else
                        New_row("TBCMH2") = DBNull.Value
                    End If
                    If Dv(row)("Diem_chu").ToString() <> "" Then
                        New_row("Diem_chu2") = Dv(row)("Diem_chu")
                    Else
                        New_row("Diem_chu2") = DBNull.Value
                    End If
                    If Dv(row)("Diem_so").ToString() <> "" Then
                        New_row("Diem_so2") = Dv(row)("Diem_so")
                    Else
                        New_row("Diem_so2") = DBNull.Value
                    End If

                Next
            Next
            ' AcceptChanges marks the single row as unchanged, so the bound table carries no
            ' pending-added state.
            tbTemp.Rows.Add(New_row)
            tbTemp.AcceptChanges()

            ' The old columns are removed because the previous subject may have had a different
            ' number of components or different component IDs.
            grvDiem.Columns.Clear()

            Dim s As Integer
            ' One grid column is created per row of the component list. Only the score column is
            ' shown; Nhom and Ty_le_nhom stay in the data source with no grid column.
            For s = 0 To tb_TPMon_tg.Rows.Count - 1
                Dim Column As New DevExpress.XtraGrid.Columns.GridColumn
                ' Each byte is 255, which produces a white cell background; UseBackColor on the
                ' next line makes it take effect.
                Column.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
                Column.AppearanceCell.Options.UseBackColor = True
                Column.AppearanceCell.Options.UseTextOptions = True
                Column.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Column.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                Column.AppearanceHeader.Options.UseTextOptions = True
                Column.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Column.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                Column.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
                ' The header shows the component's Ky_hieu. FieldName must match the tbTemp column
                ' name built earlier, or the column binds to nothing and stays blank.
                Column.Caption = tb_TPMon_tg.Rows(s)("Ky_hieu").ToString()
                Column.FieldName = "ID_thanh_phan" & tb_TPMon_tg.Rows(s)("ID_thanh_phan")
                Column.Name = "colID_thanh_phan" & tb_TPMon_tg.Rows(s)("ID_thanh_phan")
                ' The grid is read-only here: edits are blocked on every column created by this
                ' method.
                Column.OptionsColumn.AllowEdit = False
                Column.Visible = True
                ' Component columns take the leading positions, starting at 0 and in the order of
                ' tb_TPMon_tg.
                Column.VisibleIndex = s
                Column.Width = 80
                grvDiem.Columns.Add(Column)
            Next

            ' The eight fixed columns below share the same white, centred, non-wrapping,
            ' read-only, width-80 setup. They differ only in caption, field name and position.
            Dim colDiem_thi1 As New DevExpress.XtraGrid.Columns.GridColumn
            colDiem_thi1.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_thi1.AppearanceCell.Options.UseBackColor = True
            colDiem_thi1.AppearanceCell.Options.UseTextOptions = True
            colDiem_thi1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_thi1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_thi1.AppearanceHeader.Options.UseTextOptions = True
            colDiem_thi1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_thi1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_thi1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            colDiem_thi1.Caption = "Điểm thi 1"
            colDiem_thi1.FieldName = "Diem_thi1"
            colDiem_thi1.Name = "colDiem_thi1"
            colDiem_thi1.OptionsColumn.AllowEdit = False
            colDiem_thi1.Visible = True
            ' Fixed columns follow the component columns. With 3 components, those take indexes
            ' 0–2, Diem_thi1 gets 3, and Diem_so2 gets 10. With no components, the eight fixed
            ' columns take indexes 0–7.
            If tb_TPMon_tg.Rows.Count > 0 Then
                colDiem_thi1.VisibleIndex = tb_TPMon_tg.Rows.Count
            Else
                colDiem_thi1.VisibleIndex = 0
            End If
            colDiem_thi1.Width = 80
            grvDiem.Columns.Add(colDiem_thi1)

            Dim colTBCMH1 As New DevExpress.XtraGrid.Columns.GridColumn
            colTBCMH1.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colTBCMH1.AppearanceCell.Options.UseBackColor = True
            colTBCMH1.AppearanceCell.Options.UseTextOptions = True
            colTBCMH1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTBCMH1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colTBCMH1.AppearanceHeader.Options.UseTextOptions = True
            colTBCMH1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTBCMH1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colTBCMH1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            colTBCMH1.Caption = "Điểm HP 1"
            colTBCMH1.FieldName = "TBCMH1"
            colTBCMH1.Name = "colTBCMH1"
            colTBCMH1.OptionsColumn.AllowEdit = False
            colTBCMH1.Visible = True
            ' Same placement rule as Diem_thi1, shifted by one; for example, 3 components put this
            ' column at 4.
            If tb_TPMon_tg.Rows.Count > 0 Then
                colTBCMH1.VisibleIndex = tb_TPMon_tg.Rows.Count + 1
            Else
                colTBCMH1.VisibleIndex = 1
            End If
            colTBCMH1.Width = 80
            grvDiem.Columns.Add(colTBCMH1)

            Dim colDiem_chu1 As New DevExpress.XtraGrid.Columns.GridColumn
            colDiem_chu1.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_chu1.AppearanceCell.Options.UseBackColor = True
            colDiem_chu1.AppearanceCell.Options.UseTextOptions = True
            colDiem_chu1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_chu1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_chu1.AppearanceHeader.Options.UseTextOptions = True
            colDiem_chu1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_chu1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_chu1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            colDiem_chu1.Caption = "Điểm chữ 1"
            colDiem_chu1.FieldName = "Diem_chu1"
            colDiem_chu1.Name = "colDiem_chu1"
            colDiem_chu1.OptionsColumn.AllowEdit = False
            colDiem_chu1.Visible = True
            ' With 3 components, this column sits at 5; with none, at 2.
            If tb_TPMon_tg.Rows.Count > 0 Then
                colDiem_chu1.VisibleIndex = tb_TPMon_tg.Rows.Count + 2
            Else
                colDiem_chu1.VisibleIndex = 2
            End If
            colDiem_chu1.Width = 80
            grvDiem.Columns.Add(colDiem_chu1)

            Dim colDiem_so1 As New DevExpress.XtraGrid.Columns.GridColumn
            colDiem_so1.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_so1.AppearanceCell.Options.UseBackColor = True
            colDiem_so1.AppearanceCell.Options.UseTextOptions = True
            colDiem_so1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_so1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_so1.AppearanceHeader.Options.UseTextOptions = True
            colDiem_so1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_so1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_so1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            colDiem_so1.Caption = "Điểm số 1"
            colDiem_so1.FieldName = "Diem_so1"
            colDiem_so1.Name = "colDiem_so1"
            colDiem_so1.OptionsColumn.AllowEdit = False
            colDiem_so1.Visible = True
            ' With 3 components, this column sits at 6, right after the three Lan_thi 1 fixed
            ' columns.
            If tb_TPMon_tg.Rows.Count > 0 Then
                colDiem_so1.VisibleIndex = tb_TPMon_tg.Rows.Count + 3
            Else
                colDiem_so1.VisibleIndex = 3
            End If
            colDiem_so1.Width = 80
            grvDiem.Columns.Add(colDiem_so1)

            Dim colDiem_thi2 As New DevExpress.XtraGrid.Columns.GridColumn
            colDiem_thi2.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_thi2.AppearanceCell.Options.UseBackColor = True
            colDiem_thi2.AppearanceCell.Options.UseTextOptions = True
            colDiem_thi2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_thi2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_thi2.AppearanceHeader.Options.UseTextOptions = True
            colDiem_thi2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_thi2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_thi2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            colDiem_thi2.Caption = "Điểm thi 2"
            colDiem_thi2.FieldName = "Diem_thi2"
            colDiem_thi2.Name = "colDiem_thi2"
            colDiem_thi2.OptionsColumn.AllowEdit = False
            colDiem_thi2.Visible = True
            ' The Lan_thi 2 set starts immediately after the Lan_thi 1 set: with 3 components, at
            ' 7.
            If tb_TPMon_tg.Rows.Count > 0 Then
                colDiem_thi2.VisibleIndex = tb_TPMon_tg.Rows.Count + 4
            Else
                colDiem_thi2.VisibleIndex = 4
            End If
            colDiem_thi2.Width = 80
            grvDiem.Columns.Add(colDiem_thi2)

            Dim colTBCMH2 As New DevExpress.XtraGrid.Columns.GridColumn
            colTBCMH2.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colTBCMH2.AppearanceCell.Options.UseBackColor = True
            colTBCMH2.AppearanceCell.Options.UseTextOptions = True
            colTBCMH2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTBCMH2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colTBCMH2.AppearanceHeader.Options.UseTextOptions = True
            colTBCMH2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTBCMH2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colTBCMH2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            colTBCMH2.Caption = "Điểm HP 2"
            colTBCMH2.FieldName = "TBCMH2"
            colTBCMH2.Name = "colTBCMH2"
            colTBCMH2.OptionsColumn.AllowEdit = False
            colTBCMH2.Visible = True
            ' With 3 components, this column sits at 8.
            If tb_TPMon_tg.Rows.Count > 0 Then
                colTBCMH2.VisibleIndex = tb_TPMon_tg.Rows.Count + 5
            Else
                colTBCMH2.VisibleIndex = 5
            End If
            colTBCMH2.Width = 80
            grvDiem.Columns.Add(colTBCMH2)

            Dim colDiem_chu2 As New DevExpress.XtraGrid.Columns.GridColumn
            colDiem_chu2.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_chu2.AppearanceCell.Options.UseBackColor = True
            colDiem_chu2.AppearanceCell.Options.UseTextOptions = True
            colDiem_chu2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_chu2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_chu2.AppearanceHeader.Options.UseTextOptions = True
            colDiem_chu2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_chu2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_chu2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            colDiem_chu2.Caption = "Điểm chữ 2"
            colDiem_chu2.FieldName = "Diem_chu2"
            colDiem_chu2.Name = "colDiem_chu2"
            colDiem_chu2.OptionsColumn.AllowEdit = False
            colDiem_chu2.Visible = True
            ' With 3 components, this column sits at 9.
            If tb_TPMon_tg.Rows.Count > 0 Then
                colDiem_chu2.VisibleIndex = tb_TPMon_tg.Rows.Count + 6
            Else
                colDiem_chu2.VisibleIndex = 6
            End If
            colDiem_chu2.Width = 80
            grvDiem.Columns.Add(colDiem_chu2)

            Dim colDiem_so2 As New DevExpress.XtraGrid.Columns.GridColumn
            colDiem_so2.AppearanceCell.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            colDiem_so2.AppearanceCell.Options.UseBackColor = True
            colDiem_so2.AppearanceCell.Options.UseTextOptions = True
            colDiem_so2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_so2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_so2.AppearanceHeader.Options.UseTextOptions = True
            colDiem_so2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDiem_so2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colDiem_so2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            colDiem_so2.Caption = "Điểm số 2"
            colDiem_so2.FieldName = "Diem_so2"
            colDiem_so2.Name = "colDiem_so2"
            colDiem_so2.OptionsColumn.AllowEdit = False
            colDiem_so2.Visible = True
            If tb_TPMon_tg.Rows.Count > 0 Then
                colDiem_so2.VisibleIndex = tb_TPMon_tg.Rows.Count + 7
            Else
                colDiem_so2.VisibleIndex = 7
            End If
            colDiem_so2.Width = 80
            grvDiem.Columns.Add(colDiem_so2)

            ' Binding happens only after every grid column exists, so each FieldName finds its
            ' tbTemp column. The grid then shows tbTemp's single row.
            grcDiem.DataSource = tbTemp.DefaultView

        Catch ex As Exception
            ' Any failure ends the handler here with a message. If it happens after Columns.Clear,
            ' grvDiem keeps whatever columns were added so far, along with its previous data
            ' source.
            Thongbao("Lỗi xuất hiện với sinh viên này: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try


    End Sub

End Class
