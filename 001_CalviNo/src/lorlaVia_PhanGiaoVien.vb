' A dialog form for assigning a staff member to each class row: the user drags a row from
' fgGiaoVien onto a row of fgLop, then cmdSave writes the assignments back through the business
' object given to ShowDialog. The ShowDialog overload stores that object and the period value
' before Load fills the combos, binds both grids with filter value 0 and selects the period.
' Choosing an item in cmbID_bm rebinds both grids with its selected value. A drag copies the
' pressed row's ID_cb and Ho_ten into form fields, which fgLop's drop handler writes into the
' target row. Delete in fgLop clears those two cells, and cmdSave pushes every fgLop row back and
' sets Save.
Imports System.Data
Imports ESS.Bussines
Imports ESS.Objects
Public Class lorlaVia_PhanGiaoVien
    ''' <summary>
    ''' Becomes True only at the end of the Load handler, after both grids are bound and formatted.
    ''' </summary>
    Private Loader As Boolean = False
    Private mKy_dang_ky As Integer = 0
    ''' <summary>
    ''' Backing field for the public Save property; it becomes True only after the save loop in
    ''' cmdAdd_Click has run over every row.
    ''' </summary>
    Private mSave As Boolean = False
    ''' <summary>
    ''' Cell under the last mouse press in fgGiaoVien; MouseMove compares the current cell with it
    ''' to decide when a drag starts, and treats -1 as no cell.
    ''' </summary>
    Private dndMouseDownRow, dndMouseDownCol As Integer
    ''' <summary>
    ''' ID_cb and Ho_ten hold the staff member being dragged; Drop is True only while DoDragDrop
    ''' runs from this form, so fgLop ignores drops that did not start in fgGiaoVien.
    ''' </summary>
    Private ID_cb As Integer = 0
    Private Ho_ten As String = ""
    Private Drop As Boolean = False
    Private mclsGiaoVien As New ESS.Bussines.GiangVien_Bussines(0, 0)
    Private mclsMonTC As MonTinChi_Bussines
    ''' <summary>
    ''' Use this overload rather than the base ShowDialog: the Load handler calls mclsMonTC, which
    ''' only this method assigns.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal clsMonTC As MonTinChi_Bussines, ByVal Ky_dang_ky As Integer)
        mclsMonTC = clsMonTC
        mKy_dang_ky = Ky_dang_ky
        MyBase.ShowDialog()
    End Sub

    Private Sub LoadComboBox()
        Try
            Dim objDM As DanhMuc_Bussines
            objDM = New DanhMuc_Bussines
            Dim dtLoad As New DataTable

            '----------------LoadCombo Ky dang ky---------------------------
            Dim sql As String = "SELECT Ky_dang_ky, N'Đợt '+convert(nvarchar,Dot)+N' (Học kỳ '+ convert(nvarchar,Hoc_ky)+N' năm học ' +Nam_hoc+')' FROM PLAN_HocKyDangKy_TC"
            dtLoad = objDM.DanhMuc_Load(sql)
            FillCombo(cmbKy_dang_ky, dtLoad)
            '----------------LoadCombo Bo mon---------------------------
            dtLoad = objDM.DanhMuc_Load("PLAN_BoMon", "ID_bm", "Bo_mon")
            FillCombo(cmbID_bm, dtLoad)
        Catch ex As Exception
            ' Errors are shown and not rethrown, so the form keeps loading even if a combo stays
            ' empty.
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub lorlaVia_PhanGiaoVien_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then Call HandleCombo_Delkey(Me)
    End Sub

    Private Sub lorlaVia_PhanGiaoVien_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadComboBox()

        Call Flexgrid_setup(fgLop)
        Call Format_fix_region(fgLop)
        Call Flexgrid_setup(fgGiaoVien)
        Call Format_fix_region(fgGiaoVien)

        ' Filter value 0 is used for the first binding, before any item in cmbID_bm has been
        ' chosen.
        Me.fgGiaoVien.DataSource = Me.mclsGiaoVien.DanhSachPhanGiaoVien(0)
        Call FormatFlexGridGiaoVien()
        '-----------------Set combo Ky_dang_ky--------------------
        cmbKy_dang_ky.SelectedValue = Me.mKy_dang_ky

        Me.fgLop.DataSource = Me.mclsMonTC.DanhSachPhanGiaoVien(0)
        Call FormatFlexGridLop()

        Loader = True
        Call SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)

    End Sub

    Private Sub lorlaVia_PhanGiaoVien_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Angle 90 makes the gradient run vertically from gBgColor1 to gBgColor2 over the whole
        ' form.
        Using brush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
            e.Graphics.FillRectangle(brush, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub

    Private Sub cmbID_bm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_bm.SelectedIndexChanged
        Try
            ' Both grids are rebound, so any drops not yet saved in fgLop are discarded. The
            ' format methods run again because they act on the new columns.
            Me.fgGiaoVien.DataSource = Me.mclsGiaoVien.DanhSachPhanGiaoVien(cmbID_bm.SelectedValue)
            Call FormatFlexGridGiaoVien()

            Me.fgLop.DataSource = Me.mclsMonTC.DanhSachPhanGiaoVien(cmbID_bm.SelectedValue)
            Call FormatFlexGridLop()
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Handles cmdSave even though it is named cmdAdd. Each row's hidden idx_mon and idx_lop find
    ''' the class object; ID_cb and Ho_ten are copied into it; then it is updated by its ID_lop_tc.
    ''' Every row is written, changed or not. If a row throws, the rows before it stay updated and
    ''' Save is not set.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try
            ' Assumes the grid is still bound to the DataTable returned by DanhSachPhanGiaoVien.
            Dim Tbl As DataTable = Me.fgLop.DataSource

            Dim idx_mon As Integer
            Dim idx_lop As Integer

            For i As Integer = 0 To Tbl.Rows.Count - 1
                idx_mon = Tbl.Rows(i)("idx_mon")
                idx_lop = Tbl.Rows(i)("idx_lop")
                Dim objMon As ESSMonTinChi = Me.mclsMonTC.get_ESSMonTinChi(idx_mon)
                Dim objLop As ESSLopTinChi = objMon.dsLopTinChi.get_ESSLopTinChi(idx_lop)
                ' CInt throws on a DBNull ID_cb; the Catch below reports it.
                objLop.ID_cb = CInt(Tbl.Rows(i)("ID_cb"))
                objLop.Ho_ten_gv = Tbl.Rows(i)("Ho_ten").ToString
                Me.mclsMonTC.CapNhat_ESSLopTinChi(objLop, objLop.ID_lop_tc)
            Next
            Save = True
            Call Thongbao("Đã lưu thành công ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Styles the fixed header row and column: powder-blue background, bold text, centered.
    ''' </summary>
    Private Sub Format_fix_region(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid)
        fg.Styles.Fixed.BackColor = System.Drawing.Color.PowderBlue
        fg.Styles.Fixed.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        fg.Styles.Fixed.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
    End Sub
    ''' <summary>
    ''' Adds a cell style named Hoc_Style to the grid's style collection: gray background, red text,
    ''' centered.
    ''' </summary>
    Sub Flexgrid_setup(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim f10B As New System.Drawing.Font("Times New Roman", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim cHoc_Style As C1.Win.C1FlexGrid.CellStyle = fg.Styles.Add("Hoc_Style")
        cHoc_Style.BackColor = Color.Gray
        cHoc_Style.Border.Color = Color.Gray
        cHoc_Style.ForeColor = Color.Red
        cHoc_Style.Font = f10B
        cHoc_Style.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
    End Sub

    Private Sub FormatFlexGridLop()
        Try
            ' Free merging, together with the per-column flags below, merges adjacent rows with
            ' equal Ten_mon or So_hoc_trinh into one cell.
            fgLop.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free
            'Cac dong co dinh
            fgLop.Rows.Fixed = 1
            'cac cot co dinh
            fgLop.Cols.Fixed = 1
            fgLop.Cols("Ten_mon").AllowMerging = True
            fgLop.Cols("So_hoc_trinh").AllowMerging = True

            fgLop.Cols("Ten_mon").Caption = "Tên học phần"
            fgLop.Cols("So_hoc_trinh").Caption = "Số tín chỉ"
            fgLop.Cols("Ten_lop_tc").Caption = "Lớp sinh hoạt tín chỉ"
            fgLop.Cols("Ca_hoc").Caption = "Ca học"
            fgLop.Cols("Ho_ten").Caption = "Giáo viên"
            fgLop.Rows(0).Height = 60

            ' A width of 0 hides these key columns, but the save loop, drop and delete handlers
            ' still read and write them.
            fgLop.Cols("idx_mon").Width = 0
            fgLop.Cols("idx_lop").Width = 0
            fgLop.Cols("ID_cb").Width = 0

            fgLop.Cols("Ten_mon").Width = 180
            fgLop.Cols("So_hoc_trinh").Width = 30
            fgLop.Cols("Ten_lop_tc").Width = 100
            fgLop.Cols("Ca_hoc").Width = 50
            fgLop.Cols("Ho_ten").Width = 95

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub FormatFlexGridGiaoVien()
        Try
            'Cac dong co dinh
            fgGiaoVien.Rows.Fixed = 1
            'cac cot co dinh
            fgGiaoVien.Cols.Fixed = 1

            fgGiaoVien.Cols("Ma_cb").Caption = "Mã cán bộ"
            fgGiaoVien.Cols("Ho_ten").Caption = "Họ và tên"

            ' ID_cb is hidden here, but MouseMove reads it from the pressed row.
            fgGiaoVien.Cols("ID_cb").Width = 0
            fgGiaoVien.Cols("Ma_cb").Width = 80
            fgGiaoVien.Cols("Ho_ten").Width = 150

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Public Property Save() As Boolean
        Get
            Return Me.mSave
        End Get
        Set(ByVal Value As Boolean)
            Me.mSave = Value
        End Set
    End Property

    Private Sub fgGiaoVien_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgGiaoVien.MouseDown
        Try
            Dim hti As C1.Win.C1FlexGrid.HitTestInfo = Me.fgGiaoVien.HitTest(e.X, e.Y)
            Me.dndMouseDownRow = hti.Row
            Me.dndMouseDownCol = hti.Column
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub fgGiaoVien_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgGiaoVien.MouseMove
        Try
            Dim hti As C1.Win.C1FlexGrid.HitTestInfo = Me.fgGiaoVien.HitTest(e.X, e.Y)

            If e.Button = System.Windows.Forms.MouseButtons.Left Then

                ' A drag starts only while the left button is held and the pointer has left the
                ' pressed cell. For example, a press at row 3, column 2 followed by a move to row
                ' 4, column 2 starts a drag; a plain click does not.
                If (Me.dndMouseDownRow <> -1 AndAlso _
                        Me.dndMouseDownCol <> -1) AndAlso _
                    (hti.Row <> Me.dndMouseDownRow OrElse _
                        hti.Column <> Me.dndMouseDownCol) Then

                    ' Values come from the row where the button went down, not from the row now
                    ' under the pointer.
                    Me.ID_cb = CInt(Me.fgGiaoVien(Me.dndMouseDownRow, "ID_cb"))
                    Me.Ho_ten = CStr(Me.fgGiaoVien(Me.dndMouseDownRow, "Ho_ten"))
                    Me.Drop = True
                    ' DoDragDrop blocks until the drop ends, so fgLop_DragDrop runs while Drop is
                    ' still True. The "ID-name" payload string is not parsed there; the fields are
                    ' read instead.
                    Me.DoDragDrop(Me.ID_cb.ToString + "-" + Me.Ho_ten.ToString, DragDropEffects.Copy)
                    Me.Drop = False
                End If
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub fgLop_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles fgLop.DragDrop
        Dim c As Point = New Point(e.X, e.Y)
        ' DragEventArgs carries screen coordinates, so they are converted to fgLop client
        ' coordinates before the hit test.
        Dim hti As C1.Win.C1FlexGrid.HitTestInfo = Me.fgLop.HitTest(Me.fgLop.PointToClient(c).X, Me.fgLop.PointToClient(c).Y)
        ' Row 0 is the fixed header row, so drops on it are ignored.
        If hti.Row > 0 And Drop = True Then

            ' This only edits the bound table; nothing reaches the business object until cmdSave
            ' is clicked.
            Me.fgLop.Item(hti.Row, "ID_cb") = ID_cb
            Me.fgLop.Item(hti.Row, "Ho_ten") = Ho_ten

            Drop = False
        End If
    End Sub

    Private Sub fgLop_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles fgLop.DragOver
        ' Accepts a copy for any dragged data; the Drop flag in the drop handler does the
        ' filtering.
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub fgLop_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgLop.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Acts only when the selection's rightmost column index is 8. It clears every selected
            ' row from TopRow to BottomRow, so a later save writes ID_cb 0 and an empty name for
            ' those rows.
            If Me.fgLop.Selection.RightCol = 8 Then
                Dim TopRow As Integer = Me.fgLop.Selection.TopRow
                Dim BottomRow As Integer = Me.fgLop.Selection.BottomRow
                For i As Integer = TopRow To BottomRow
                    Me.fgLop.Item(i, "ID_cb") = 0
                    Me.fgLop.Item(i, "Ho_ten") = ""
                Next
            End If
        End If
    End Sub
End Class
