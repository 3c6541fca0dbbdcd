Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Namespace Stubs
    ''' <summary>
    ''' The grid and menus the screens are built from, as a user works them under Xvfb: what the
    ''' screens' handlers read after a click, an edit, an export or a menu choice.
    ''' </summary>
    <Collection("GiaoDien")>
    Public Class LuoiDevExpressTests
        ''' <summary>
        ''' The form is shown in the constructor, so the grid has real window controls for the tests
        ''' to click and type into. Every test starts from that shown, bound state.
        ''' </summary>
        Private ReadOnly mForm As New Form With {.Width = 500, .Height = 300}
        Private ReadOnly grcDanhSach As New GridControl With {.Dock = DockStyle.Fill}
        Private ReadOnly grvDanhSach As New GridView
        ''' <summary>
        ''' Rows go in out of ID order (3, 1, 2) so the ascending sort on the view has work to do.
        ''' After it, handle 0 is ID 1 "Nguyễn A", handle 1 is ID 2 "Lê B" and handle 2 is ID 3
        ''' "Trần C", the order every test below relies on.
        ''' </summary>
        Private ReadOnly dtSinhVien As New DataTable

        Public Sub New()
            dtSinhVien.Columns.Add("ID_sv", GetType(Integer))
            dtSinhVien.Columns.Add("Ho_ten", GetType(String))
            dtSinhVien.Columns.Add("Chon", GetType(Boolean))
            dtSinhVien.Rows.Add(3, "Trần C", False)
            dtSinhVien.Rows.Add(1, "Nguyễn A", False)
            dtSinhVien.Rows.Add(2, "Lê B", False)
            ' As the designers build them: columns by field name (here in another case), one hidden.
            grvDanhSach.Columns.AddRange({New GridColumn With {.FieldName = "id_SV", .Caption = "Mã", .Visible = False},
                                          New GridColumn With {.FieldName = "Ho_ten", .Caption = "Họ tên", .VisibleIndex = 2},
                                          New GridColumn With {.FieldName = "Chon", .Caption = "Chọn", .VisibleIndex = 5}})
            ' Columns("ID_sv") has to find the hidden column declared as "id_SV", so the name
            ' lookup ignores case. Sorting on that hidden column still orders the rows.
            grvDanhSach.SortInfo.AddRange({New GridColumnSortInfo(grvDanhSach.Columns("ID_sv"), DevExpress.Data.ColumnSortOrder.Ascending)})
            ' Needed by the first test, where two rows end up selected at once.
            grvDanhSach.OptionsSelection.MultiSelect = True
            ' Gives the grid control the panel with a filter TextBox that the auto-filter test
            ' types into.
            grvDanhSach.OptionsView.ShowAutoFilterRow = True
            grcDanhSach.MainView = grvDanhSach
            mForm.Controls.Add(grcDanhSach)
            mForm.Show()
            ' Binding comes after Show, and DoEvents then runs the queued window messages, so each
            ' test sees the rows already loaded and sorted.
            grcDanhSach.DataSource = dtSinhVien
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' The grid control's inner DataGridView. Tests set its current cell, select rows and open
        ''' editors on it as a user's mouse and keyboard would, then read the outcome back through
        ''' the GridView API the screens' handlers use.
        ''' </summary>
        Private ReadOnly Property Luoi As DataGridView
            Get
                Return grcDanhSach.Controls.OfType(Of DataGridView).First
            End Get
        End Property

        <Fact>
        Public Sub ChonDong_DenHandler_TheoThuTuSapXep()
            ' Starts at -1 so a handler that never runs fails the check for 0.
            Dim truoc As Integer = -1
            Dim dongChon As DataRow = Nothing
            AddHandler grvDanhSach.FocusedRowChanged, Sub(s, e)
                                                          truoc = e.PrevFocusedRowHandle
                                                          dongChon = grvDanhSach.GetFocusedDataRow
                                                      End Sub
            Assert.Equal(3, grvDanhSach.RowCount)
            Assert.Equal(1, grvDanhSach.GetDataRow(0)("ID_sv"))
            ' Shown columns get gap-free positions; the hidden one has none.
            Assert.Equal(1, grvDanhSach.Columns("Chon").VisibleIndex)
            Assert.Equal(-1, grvDanhSach.Columns("ID_sv").VisibleIndex)

            ' Display row 2 is handle 2, ID 3. Moving focus there from handle 0 raises
            ' FocusedRowChanged with PrevFocusedRowHandle 0, and the new focused row is already
            ' readable inside the handler.
            Luoi.CurrentCell = Luoi.Rows(2).Cells("Ho_ten")
            ' Selecting row 1 adds to the selection instead of replacing it, so with focused row 2
            ' the selected handles are 1 and 2, in ascending order.
            Luoi.Rows(1).Selected = True

            Assert.Equal(0, truoc)
            Assert.Equal(2, grvDanhSach.FocusedRowHandle)
            Assert.Equal("Trần C", dongChon("Ho_ten"))
            Assert.Equal({1, 2}, grvDanhSach.GetSelectedRows)
        End Sub

        <Fact>
        Public Sub SuaO_RoiBamDongKhac_HandlerThayDongDangSua()
            Dim oSua As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs = Nothing
            Dim dongDangSua As DataRow = Nothing
            ' The handler reads the focused row at the moment the event is raised. The asserts
            ' below show that this is still the edited row, not the row the user clicked next.
            AddHandler grvDanhSach.CellValueChanged, Sub(s, e)
                                                         oSua = e
                                                         dongDangSua = grvDanhSach.GetFocusedDataRow
                                                     End Sub
            ' The user types a new name in row 1 (ID_sv 2), then clicks row 2.
            Luoi.CurrentCell = Luoi.Rows(1).Cells("Ho_ten")
            ' BeginEdit(True) opens the editor. Setting EditingControl.Text stands for typing, and
            ' nothing is committed until the current cell moves.
            Luoi.BeginEdit(True)
            Luoi.EditingControl.Text = "Lê Văn B"
            ' Leaving the row commits the edit: CellValueChanged fires for handle 1 while focus is
            ' still there, and only afterwards does focus reach handle 2.
            Luoi.CurrentCell = Luoi.Rows(2).Cells("Ho_ten")
            Application.DoEvents()

            Assert.Equal(1, oSua.RowHandle)
            Assert.Equal("Ho_ten", oSua.Column.FieldName)
            Assert.Equal("Lê Văn B", oSua.Value)
            Assert.Equal(2, dongDangSua("ID_sv"))
            Assert.Equal(2, grvDanhSach.FocusedRowHandle)
            ' The Current version of the DataTable row holds the new name, so the edit reached the
            ' bound source and not only the grid's display.
            Assert.Equal("Lê Văn B", dtSinhVien.Select("ID_sv = 2")(0)("Ho_ten", DataRowVersion.Current))

            ' Handle 0 is ID 1 in sorted order. The lower-case field name "chon" still resolves to
            ' the Chon column, and a value set from code raises CellValueChanged as a typed one
            ' does.
            grvDanhSach.SetRowCellValue(0, "chon", True)
            Assert.Equal("Chon", oSua.Column.FieldName)
            Assert.True(CBool(dtSinhVien.Select("ID_sv = 1")(0)("Chon")))
        End Sub

        <Fact>
        Public Sub PhongThi_NhapSoSinhVien_DongCuoiNhanPhanConLai()
            Dim dtPhong As New DataTable
            dtPhong.Columns.Add("ID_phong_thi", GetType(Integer))
            dtPhong.Columns.Add("Ten_phong", GetType(String))
            dtPhong.Columns.Add("So_sv", GetType(Integer))
            dtPhong.Rows.Add(1, "P1", 0)
            dtPhong.Rows.Add(2, "P2", 3)
            dtPhong.Rows.Add(3, "P3", 0)
            Dim dlg As New CalviNo.frmEDU_ToChucThi_PhongThi
            ' ShowDialog blocks until the dialog closes, so the user's actions run in its Shown
            ' handler. That handler ends by closing the dialog, which lets ShowDialog return.
            AddHandler dlg.Shown, Sub()
                                      ' The user types 4 students for the first room and moves to the next row.
                                      Dim luoi As DataGridView = dlg.grcPhongChon.Controls.OfType(Of DataGridView).First
                                      ' The column is found by its bound field rather than by
                                      ' position.
                                      Dim cot As Integer = luoi.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "So_sv").Index
                                      luoi.CurrentCell = luoi.Rows(0).Cells(cot)
                                      luoi.BeginEdit(True)
                                      luoi.EditingControl.Text = "4"
                                      ' Moving to row 1 commits the typed 4, as in the edit test
                                      ' above. DoEvents lets the dialog's handlers react before it
                                      ' closes.
                                      luoi.CurrentCell = luoi.Rows(1).Cells(cot)
                                      Application.DoEvents()
                                      dlg.Close()
                                  End Sub
            ' The table is passed in and the dialog writes the rooms' counts back into it, so the
            ' asserts read dtPhong after the dialog is gone.
            dlg.ShowDialog(dtPhong, 10)
            dlg.Dispose()
            ' 10 students: 4 and 3 placed, the last room takes the other 3.
            Assert.Equal(4, dtPhong.Rows(0)("So_sv"))
            Assert.Equal(3, dtPhong.Rows(2)("So_sv"))
        End Sub

        <Fact>
        Public Sub LocTuDong_ChongLenLocCuaManHinh()
            ' The screen's own filter keeps IDs 2 and 3; text typed into the auto-filter row
            ' narrows what is left.
            dtSinhVien.DefaultView.RowFilter = "ID_sv > 1"
            Dim oLoc As TextBox = grcDanhSach.Controls.OfType(Of Panel).First.Controls.OfType(Of TextBox).First
            ' "l" matches "Lê B" despite the capital, so matching ignores case. "Trần C" has no l
            ' and "Nguyễn A" is already filtered out by the screen, leaving one row, which is also
            ' the focused row.
            oLoc.Text = "l"
            Assert.Equal(1, grvDanhSach.RowCount)
            Assert.Equal("Lê B", grvDanhSach.GetFocusedDataRow("Ho_ten"))
            ' Clearing the box gives 2 rows, not 3, because the screen's RowFilter still applies
            ' once the auto-filter is gone.
            oLoc.Text = ""
            Assert.Equal(2, grvDanhSach.RowCount)
        End Sub

        <Fact>
        Public Sub ExportToXls_GhiCotHienTheoThuTu()
            ' A GUID in the name keeps runs from colliding in the shared temp folder.
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "luoi_" & Guid.NewGuid.ToString("N") & ".xls")
            grvDanhSach.ExportToXls(path)
            Using file As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read)
                Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(file).GetSheetAt(0)
                ' Header cells follow visible order, Họ tên then Chọn. The hidden Mã column is not
                ' written, so the third header cell is absent.
                Assert.Equal("Họ tên", sheet.GetRow(0).GetCell(0).StringCellValue)
                Assert.Equal("Chọn", sheet.GetRow(0).GetCell(1).StringCellValue)
                Assert.Null(sheet.GetRow(0).GetCell(2))
                ' Data rows follow the view's sort, so ID 1 comes first. LastRowNum is 0-based, so
                ' 3 means the header plus the three students.
                Assert.Equal("Nguyễn A", sheet.GetRow(1).GetCell(0).StringCellValue)
                Assert.Equal(3, sheet.LastRowNum)
            End Using
            IO.File.Delete(path)
        End Sub

        <Fact>
        Public Sub PopupMenu_ChiMucHien_BamRaItemClick()
            Dim cmdPrint As New BarButtonItem With {.Caption = "In danh sách", .Name = "cmdPrint"}
            ' Visibility Never keeps this item out of the opened menu, although its link is listed
            ' first.
            Dim cmdAn As New BarButtonItem With {.Caption = "Ẩn", .Visibility = BarItemVisibility.Never}
            Dim menu As New PopupMenu
            menu.LinksPersistInfo.AddRange({New LinkPersistInfo(cmdAn), New LinkPersistInfo(cmdPrint)})
            Dim duocBam As BarItem = Nothing
            AddHandler cmdPrint.ItemClick, Sub(s, e) duocBam = e.Item
            Dim nut As New DevExpress.XtraEditors.DropDownButton With {.DropDownControl = menu}
            mForm.Controls.Add(nut)

            ' Clicking the drop-down button opens the menu; DoEvents lets it build its items
            ' before they are read.
            nut.PerformClick()
            Application.DoEvents()
            Assert.Equal({"In danh sách"}, menu.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray)
            ' Clicking the one shown entry raises ItemClick on cmdPrint, with e.Item set to that
            ' same item.
            menu.Items(0).PerformClick()
            Assert.Same(cmdPrint, duocBam)
            menu.Close()
        End Sub
    End Class
End Namespace
