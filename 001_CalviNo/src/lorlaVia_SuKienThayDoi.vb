' Edits one MellaTra record in a dialog. On load it fills the lookup combos, copies the record
' into the controls, and only then sets mLoaded. Once mLoaded is set, changing the campus combo
' reloads the room list for that campus. Save and Close both just close the form, with Thoat
' telling which one was used, and getValueFromUI copies the controls back into the same objLtc.
' setValueToUI reads objLtc at load, so a record assigned to objLtc is shown only if it is set
' before the form loads.
Imports QuaroRex
Imports MidaNo
Imports ESS.Bussines
Imports CalviNo.mdlCommon
Imports CalviNo.mdlMsg
Public Class lorlaVia_SuKienThayDoi
    Dim mThoat As Boolean
    Dim mObjLtc As New MellaTra
    ''' <summary>
    ''' Stays False while Load fills and sets the combos, so the campus handler ignores the
    ''' selection changes those steps cause.
    ''' </summary>
    Dim mLoaded As Boolean


    Private Sub lorlaVia_SuKienThayDoi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos must be filled first, because SelectedValue in setValueToUI can only pick a
        ' value that is already among the bound items.
        FillComboBox()
        setValueToUI()
        mLoaded = True
    End Sub
    
    Private Sub lorlaVia__Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' At 90 degrees the gradient runs top to bottom, from gBgColor1 to gBgColor2, over the
        ' whole client area.
        Using br As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
            e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub

    ''' <summary>
    ''' True means the form was closed with cmdClose and False means cmdSave; a form closed any
    ''' other way keeps whatever value Thoat already had.
    ''' </summary>
    Public Property Thoat() As Boolean
        Get
            Return mThoat
        End Get
        Set(ByVal value As Boolean)
            mThoat = value
        End Set
    End Property

    Public Property objLtc() As MellaTra
        Get
            Return mObjLtc
        End Get
        Set(ByVal value As MellaTra)
            mObjLtc = value
        End Set
    End Property
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not ValidForm() Then
            Exit Sub
        End If
        ' Only cmdSave sets False, which lets the caller tell a save apart from a cancel.
        Thoat = False
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Thoat = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes into the same objLtc and returns it; if a conversion fails, fields set before it keep
    ''' their new values and Nothing is returned.
    ''' </summary>
    Function getValueFromUI() As MellaTra
        Try
            objLtc.ID_cb = cmbGiao_vien.SelectedValue
            objLtc.ID_phong = cmbPhong_hoc.SelectedValue
            objLtc.Ca_hoc = cmbCa_hoc.SelectedValue
            objLtc.So_sv_max = txtSo_sv_max.Text
            objLtc.So_sv_min = txtSo_sv_min.Text
            objLtc.So_tiet_tuan = txtSo_tiet_tuan.Text
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Return Nothing
        End Try
        Return objLtc
    End Function
    Sub setValueToUI()
        Try
            lblLop.Text = objLtc.Ten_lop_tc
            lblMon_hoc.Text = objLtc.Ten_mon
            cmbGiao_vien.SelectedValue = objLtc.ID_cb
            cmbPhong_hoc.SelectedValue = objLtc.ID_phong
            cmbCa_hoc.SelectedValue = objLtc.Ca_hoc
            txtSo_sv_max.Text = objLtc.So_sv_max
            txtSo_sv_min.Text = objLtc.So_sv_min
            txtSo_tiet_tuan.Text = objLtc.So_tiet_tuan
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Function ValidForm() As Boolean

        Return True
    End Function

    Private Sub FillComboBox()
        ' Any failure is reported: combos filled before it stay filled, later ones stay empty.
        Try
            Dim objDmBussines As New DanhMuc_Bussines
            Dim dt As New DataTable
            dt = objDmBussines.DanhMuc_Load("PLAN_CoSoDaoTao", "ID_co_so", "Ten_co_so")
            FillCombo(Me.cmbCo_so, dt)
            dt = objDmBussines.DanhMuc_Load("PLAN_CaHoc", "Ca", "Ten_ca")
            FillCombo(Me.cmbCa_hoc, dt)
            ' The table argument also carries the ORDER BY clause, which sorts rooms by So_phong
            ' here and in the campus filter below.
            dt = objDmBussines.DanhMuc_Load("PLAN_PhongHoc ORDER BY So_phong", "ID_phong", "So_phong")
            FillCombo(Me.cmbPhong_hoc, dt)
            dt = objDmBussines.DanhMuc_Load("PLAN_GiaoVien ORDER BY Ho_ten", "ID_cb", "Ho_ten")
            FillCombo(Me.cmbGiao_vien, dt)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbCo_so_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCo_so.SelectedIndexChanged
        If Not mLoaded Then Exit Sub
        Dim objDmBussines As New DanhMuc_Bussines
        Dim dt As New DataTable
        ' With no campus selected, dk stays a single space, so every room loads unsorted. With
        ' campus 3 selected, the table text becomes "PLAN_PhongHoc Where ID_co_so =3 ORDER BY
        ' So_phong".
        Dim dk As String = " "
        If Not IsNothing(Me.cmbCo_so.SelectedValue) Then
            dk = " Where ID_co_so =" & Me.cmbCo_so.SelectedValue & " ORDER BY So_phong"
        End If
        ' The previous room list is unbound before FillCombo binds the filtered one.
        cmbPhong_hoc.DataSource = Nothing
        dt = objDmBussines.DanhMuc_Load("PLAN_PhongHoc" & dk, "ID_phong", "So_phong")
        FillCombo(Me.cmbPhong_hoc, dt)
    End Sub

  
End Class
