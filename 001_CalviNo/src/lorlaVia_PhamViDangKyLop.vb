' A form for choosing rows from a source grid (grcHocPhan) and linking them to one or more IDs
' picked in the tree trvLop, shown in a second grid (grcHocPhanChon). Selecting in the tree stores
' the picked IDs in form fields and filters the source grid. EssToolBar1 selection loads both
' grids from clsMonTC. cmdAdd and cmdRemove persist each checked row through clsMonTC for every
' stored ID while keeping the second grid in step. Every handler that reads the grids first checks
' Loader, so nothing runs until Load has finished.
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.Printing
Imports DevExpress.XtraReports.UI
Imports ESSConnect
Public Class lorlaVia_PhamViDangKyLop
    ''' <summary>
    ''' Replaced by a new instance bound to the chosen Ky_dang_ky each time EssToolBar1 raises a
    ''' selection.
    ''' </summary>
    Dim clsMonTC As New MonTinChi_Bussines
    ''' <summary>
    ''' Stays False until Load ends, so handlers raised while the tree and buttons are being set up
    ''' do nothing.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Comma-separated ID_lop_list from the last tree selection; mID_dt and mID_lop hold single
    ''' parsed values, or 0 when the selection covers more than one.
    ''' </summary>
    Dim mID_lops As String = ""
    Dim mID_dt, mID_lop As Integer
    Dim ID_he As Integer = 0
    Private Sub lorlaVia_PhamViDangKyLop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objdan As New DanhMuc_Bussines
        trvLop.HienThi_ESSTreeView(-1)
        SetQuyenTruyCap(Nothing, cmdAdd, Nothing, cmdRemove)
        ' Set last so handlers fired by the setup calls above are still ignored.
        Loader = True
    End Sub
    Private Sub lorlaVia_PhamViDangKyLop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' An angle of 90 degrees gives a top-to-bottom gradient across the whole client area; the
        ' brush is disposed after use because each repaint creates a new one.
        Dim mBrushBg As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(mBrushBg, 0, 0, Me.Width, Me.Height)
        mBrushBg.Dispose()
    End Sub
    ''' <summary>
    ''' Any exception in this handler is caught with no message.
    ''' </summary>
    Private Sub trvLop_Select() Handles trvLop.TreeNodeSelected_
        Try
            If Loader = True Then
                Dim mky_dang_ky As Integer = 0
                If EssToolBarTC1.Ky_dang_ky > 0 Then mky_dang_ky = EssToolBarTC1.Ky_dang_ky
                ID_he = trvLop.ID_he
                EssToolBar1.cmbID_he.ComboBox.SelectedValue = trvLop.ID_he
                ' A single value in ID_dt_list is parsed; a list gives 0. Example: ID_dt_list "3"
                ' with ID_lop_list "10,11" gives mID_dt 3, mID_lop 0 and mID_lops "10,11", so
                ' cmdAdd and cmdRemove then act on both 10 and 11.
                If trvLop.ID_dt_list.Split(",").Length = 1 Then
                    mID_dt = CInt(trvLop.ID_dt_list)
                    If trvLop.ID_lop_list.Split(",").Length = 1 Then
                        mID_lop = CInt(trvLop.ID_lop_list)
                    Else
                        mID_lop = 0
                    End If
                    mID_lops = trvLop.ID_lop_list
                Else
                    mID_dt = 0 : mID_lop = 0
                    mID_lops = ""
                End If
                Call HienThi_ESSMon_Tin_chi()
            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Linear scan of the view's visible rows that returns True on the first pair match. Example:
    ''' rows (5,12) and (7,12) give True for (7,12) and False for (7,13). And, not AndAlso, so both
    ''' columns are read on every row.
    ''' </summary>
    Function CheckExist(ByVal ID_lop_tc As Integer, ByVal ID_lop As Integer, ByVal dvMonTC As DataView) As Boolean
        For i As Integer = 0 To dvMonTC.Count - 1
            If dvMonTC(i)("ID_lop_tc") = ID_lop_tc And dvMonTC(i)("ID_lop") = ID_lop Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Sets Chon on every row the view currently shows, so rows hidden by RowFilter keep their old
    ''' value; setting DataSource again refreshes the grid.
    ''' </summary>
    Private Sub chkSelectAll1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll1.CheckedChanged
        Dim dv As New DataView
        dv = grvHocPhan.DataSource

        If dv.Count = 0 Then Exit Sub
        For i As Integer = 0 To dv.Count - 1
            dv(i).Row("Chon") = optAll1.Checked
        Next
        grcHocPhan.DataSource = dv
    End Sub

    Private Sub optAll2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll2.CheckedChanged
        Dim dv As New DataView
        dv = grvHocPhanChon.DataSource

        If dv.Count = 0 Then Exit Sub
        For i As Integer = 0 To dv.Count - 1
            dv(i).Row("Chon") = optAll2.Checked
        Next
        grcHocPhanChon.DataSource = dv
    End Sub

    Private Sub optShowHP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShowHP.CheckedChanged
        If optShowHP.Checked = True Then
            ' The source grid must hold a DataView here, because its Table is read late-bound.
            Dim dt As DataTable = grvHocPhan.DataSource.Table
            ' These columns omit ID_lop_tc and Ky_hieu_lop_tc, so SelectDistinct collapses the
            ' rows to one per distinct combination of the listed columns; cmdAdd expands each
            ' checked row back through ID_mon_tc.
            Dim fieldNames() As String = {"Chon", "ID_mon_tc", "Ky_hieu", "Ten_mon", "So_hoc_trinh", "ID_he", "Khoa_hoc", "ID_khoa", "ID_nganh", "ID_chuyen_nganh"}
            Dim dt1 As DataTable = SelectDistinct(dt, fieldNames)
            grcHocPhan.DataSource = dt1.DefaultView
            Call HienThi_ESSMon_Tin_chi()
        Else
            ' Unchecking reloads the full list and reruns trvLop_Select, which refilters it.
            grcHocPhan.DataSource = clsMonTC.HienThi_ESStkbPhamViDangKyLopPhanBo_DanhSach(EssToolBarTC1.Ky_dang_ky, mID_dt).DefaultView
            Call trvLop_Select()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the source grid's RowFilter from the toolbar and tree. Example: ID_he 2, Khoa_hoc 0
    ''' and optTruong checked give "1=1 AND ID_he=2 AND ID_khoa=0 AND ID_nganh=0 AND
    ''' ID_chuyen_nganh=0".
    ''' </summary>
    Private Sub HienThi_ESSMon_Tin_chi()
        If Loader = True Then
            Dim dv As DataView = grvHocPhan.DataSource
            ' Resets the filter before the new expression is built.
            dv.RowFilter = "1=1"
            Dim mWhere As String = "1=1"
            If EssToolBar1.ID_he > 0 Then
                mWhere = mWhere + " AND ID_he=" & EssToolBar1.ID_he.ToString
            End If
            If EssToolBar1.Khoa_hoc > 0 Then
                mWhere = mWhere + " AND Khoa_hoc=" & EssToolBar1.Khoa_hoc.ToString
            End If

            If optTruong.Checked = True Then
                mWhere = mWhere + " AND ID_khoa=0"
                mWhere = mWhere + " AND ID_nganh=0"
                mWhere = mWhere + " AND ID_chuyen_nganh=0"
            Else
                ' A faculty taken from the tree takes precedence over the toolbar's cmbID_khoa
                ' value.
                If trvLop.ID_khoa > 0 Then
                    mWhere = mWhere + " AND ID_khoa=" & trvLop.ID_khoa.ToString
                    If EssToolBar1.ID_chuyen_nganh > 0 Then
                        mWhere = mWhere + " AND ID_chuyen_nganh=" & EssToolBar1.ID_chuyen_nganh.ToString
                    End If
                Else
                    If EssToolBar1.ID_khoa > 0 Then
                        mWhere = mWhere + " AND ID_khoa=" & EssToolBar1.ID_khoa.ToString
                    End If
                    If EssToolBar1.ID_chuyen_nganh > 0 Then
                        mWhere = mWhere + " AND ID_chuyen_nganh=" & EssToolBar1.ID_chuyen_nganh.ToString
                    End If
                End If
               
            End If
            dv.RowFilter = mWhere
            grcHocPhan.DataSource = dv
        Else
            grcHocPhan.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' This runs on both check and uncheck; optKhoa_CheckedChanged enables the combos again.
    ''' </summary>
    Private Sub optTruong_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTruong.CheckedChanged
        EssToolBar1.cmbID_khoa.ComboBox.SelectedIndex = -1
        EssToolBar1.cmbID_chuyen_nganh.ComboBox.SelectedIndex = -1
        EssToolBar1.cmbID_khoa.ComboBox.Enabled = False
        EssToolBar1.cmbID_chuyen_nganh.ComboBox.Enabled = False
    End Sub

    Private Sub optKhoa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKhoa.CheckedChanged
        EssToolBar1.cmbID_khoa.ComboBox.Enabled = True
        EssToolBar1.cmbID_chuyen_nganh.ComboBox.Enabled = True
        Try
            If Loader = True Then

                If optKhoa.Checked = True Then
                    If trvLop.ID_khoa > 0 Then
                        ' Copies the tree's faculty into the combo so the toolbar matches the tree
                        ' before refiltering.
                        EssToolBar1.cmbID_khoa.ComboBox.SelectedValue = trvLop.ID_khoa
                    End If

                End If
                Call HienThi_ESSMon_Tin_chi()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub lorlaVia_PhamViDangKyLop_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then Call HandleCombo_Delkey(Me)
        If e.KeyCode = Keys.Delete Then Call HandleCombo_Delkey(EssToolBar1)
    End Sub

    ''' <summary>
    ''' A positive Ky_dang_ky clears the ID_he combo selection.
    ''' </summary>
    Private Sub EssToolBarTC1_ToolBarSelected_() Handles EssToolBarTC1.ToolBarSelected_
        If Loader = True Then
            If EssToolBarTC1.Ky_dang_ky > 0 Then
                EssToolBar1.cmbID_he.ComboBox.SelectedIndex = -1
            End If

        End If
    End Sub


    Private Sub EssToolBar1_ToolBarSelected_() Handles EssToolBar1.ToolBarSelected_
        If Loader = True Then
            If EssToolBarTC1.Ky_dang_ky > 0 Then
                clsMonTC = New MonTinChi_Bussines(CInt(EssToolBarTC1.Ky_dang_ky))
                ' This local hides the field mID_dt; as in trvLop_Select, several programs give 0.
                Dim mID_dt As Integer = If(trvLop.ID_dt_list.Split(",").Length = 1, CInt(trvLop.ID_dt_list), 0)
                Dim mWhere As String = "1=1"
                ' The source list is loaded for the tree's data ID; the chosen list below uses the
                ' field mID_lop from the last tree selection.
                Dim dv As DataView = clsMonTC.HienThi_ESStkbPhamViDangKyLopPhanBo_DanhSach(EssToolBarTC1.Ky_dang_ky, mID_dt).DefaultView
                grcHocPhan.DataSource = dv
                grcHocPhanChon.DataSource = clsMonTC.HienThi_ESStkbPhamViDangKyLopChon_DanhSach(EssToolBarTC1.Ky_dang_ky, mID_lop).DefaultView
                ' Reapplies the current filter to the newly loaded source view.
                HienThi_ESSMon_Tin_chi()
            End If


        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Each ID in mID_lops is handled in turn; for each one, checked source rows that are not
        ' already paired with that ID are added to the chosen grid.
        If trvLop.ID_chuyen_nganh > 0 Then
            Dim a_lop() As String = mID_lops.Split(",")
            Dim dv_full_lop As New DataView
            Dim dv As New DataView
            dv_full_lop = grvHocPhan.DataSource
            dv = grvHocPhanChon.DataSource
            For j As Integer = 0 To a_lop.Length - 1
                Dim ID_lop As Integer = CInt(a_lop(j))
                If optShowHP.Checked = False Then
                    For i As Integer = dv_full_lop.Count - 1 To 0 Step -1
                        If IsDBNull(dv_full_lop(i)("Chon")) = False Then
                            If dv_full_lop(i)("Chon") And CheckExist(dv_full_lop(i)("ID_lop_tc"), ID_lop, dv) = False Then
                                Dim r As DataRow
                                ' The row goes into the grid before it is saved; if saving throws,
                                ' the catch removes it again, so the grid matches what was stored.
                                ' IDs of 0 or less are shown but not saved.
                                r = dv.Table.NewRow
                                r("Chon") = False
                                r("ID_lop_tc") = dv_full_lop(i)("ID_lop_tc")
                                r("ID_lop") = ID_lop
                                r("Ky_hieu_lop_tc") = dv_full_lop(i)("Ky_hieu_lop_tc")
                                r("Ten_mon") = dv_full_lop(i)("Ten_mon")
                                r("So_hoc_trinh") = dv_full_lop(i)("So_hoc_trinh")
                                dv.Table.Rows.Add(r)
                                Try
                                    If ID_lop > 0 Then
                                        If clsMonTC.CheckExist_tkbPhamViDangKyLop(dv_full_lop(i)("ID_lop_tc"), ID_lop) = False Then

                                            clsMonTC.ThemMoi_ESStkbPhamViDangKyLop(dv_full_lop(i)("ID_lop_tc"), ID_lop)

                                        End If

                                    End If
                                Catch ex As Exception
                                    dv.Table.Rows.Remove(r)
                                    Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                End Try


                            End If
                        End If

                    Next
                Else
                    ' In the per-subject view the source rows have no ID_lop_tc, so the full list
                    ' is reloaded and each checked ID_mon_tc is expanded to all of its rows.
                    Dim dvlop As DataView = clsMonTC.HienThi_ESStkbPhamViDangKyLopPhanBo_DanhSach(EssToolBarTC1.Ky_dang_ky, mID_dt).DefaultView
                    Dim monchon As Integer = 0

                    For i As Integer = 0 To dv_full_lop.Count - 1
                        If IsDBNull(dv_full_lop(i)("Chon")) = False AndAlso dv_full_lop(i)("Chon") Then
                            monchon = CInt(dv_full_lop(i)("ID_mon_tc"))
                            ' dvView refers to the same view as dvlop, so each subject's RowFilter
                            ' replaces the previous one.
                            Dim dvView As DataView = dvlop
                            dvView.RowFilter = "ID_mon_tc=" & monchon
                            For k As Integer = 0 To dvView.Count - 1
                                ' Skips pairs already listed, so adding the same selection again
                                ' does not create duplicates.
                                If CheckExist(dvView(k)("ID_lop_tc"), ID_lop, dv) Then Continue For
                                Dim r As DataRow
                                r = dv.Table.NewRow
                                r("Chon") = False
                                r("ID_lop_tc") = dvView(k)("ID_lop_tc")
                                r("ID_lop") = ID_lop
                                r("Ky_hieu_lop_tc") = dvView(k)("Ky_hieu_lop_tc")
                                r("Ten_mon") = dvView(k)("Ten_mon")
                                r("So_hoc_trinh") = dvView(k)("So_hoc_trinh")
                                dv.Table.Rows.Add(r)
                                Try
                                    If ID_lop > 0 Then
                                        If clsMonTC.CheckExist_tkbPhamViDangKyLop(dvView(k)("ID_lop_tc"), ID_lop) = False Then
                                            clsMonTC.ThemMoi_ESStkbPhamViDangKyLop(dvView(k)("ID_lop_tc"), ID_lop)
                                        End If
                                    End If
                                Catch ex As Exception
                                    dv.Table.Rows.Remove(r)
                                    Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                End Try

                            Next
                        End If
                    Next
                End If

                ' Commits the table changes after each ID, so added rows are no longer marked as
                ' Added.
                dv_full_lop.Table.AcceptChanges()
                dv.Table.AcceptChanges()

            Next
           

        Else
            Thongbao("Bạn hãy chọn đối tượng để bổ sung", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
        ' If the per-subject view was on, this raises optShowHP_CheckedChanged, which reloads the
        ' full list.
        optShowHP.Checked = False
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        ' Deletes each checked chosen row's pairing for every ID in mID_lops.
        If trvLop.ID_chuyen_nganh > 0 Then
            Dim a_lop() As String = mID_lops.Split(",")
            For i As Integer = 0 To a_lop.Length - 1
                Dim ID_lop As Integer = CInt(a_lop(i))
                Dim dv, dv_full_lop As New DataView
                dv = grvHocPhanChon.DataSource
                ' An empty chosen grid ends the whole handler, including any IDs not yet
                ' processed.
                If dv.Count = 0 Then Exit Sub
                dv_full_lop = grvHocPhan.DataSource
                For j As Integer = dv.Count - 1 To 0 Step -1
                    If IsDBNull(dv(j)("Chon")) = False Then
                        If dv(j)("Chon") Then
                            Dim r As DataRow
                            r = dv_full_lop.Table.NewRow
                            r("Chon") = False
                            r("ID_lop_tc") = dv(j)("ID_lop_tc")
                            r("Ky_hieu_lop_tc") = dv(j)("Ky_hieu_lop_tc")
                            r("Ten_mon") = dv(j)("Ten_mon")
                            r("So_hoc_trinh") = dv(j)("So_hoc_trinh")
                            clsMonTC.Xoa_ESStkbPhamViDangKyLop(dv(j)("ID_lop_tc"), ID_lop)
                            ' The grid row is deleted only during the last ID, so earlier IDs
                            ' still find it checked and delete their own pairings first.
                            If i = a_lop.Length - 1 Then dv(j).Row.Delete()
                        End If
                    End If
                Next
                dv.Table.AcceptChanges()
                dv_full_lop.Table.AcceptChanges()

            Next
        Else
            Thongbao("Bạn hãy chọn đối tượng để xóa", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
        ' If the per-subject view was on, this raises optShowHP_CheckedChanged, which reloads the
        ' full list.
        optShowHP.Checked = False
    End Sub
End Class
