' Collects a term, a school year and a from/to date range in a dialog. setValueToUI fills both
' combo boxes, locks term and year, and shows each date field in its picker, with Date.MinValue
' shown as an unchecked picker. getValueFromUI reads the controls back into the public fields the
' same way. Save closes the form only when ValidForm passes, and sets Thoat to False. Nothing in
' this class calls getValueFromUI, so the fields change only when it is called from outside.
Imports System.Windows.Forms.Cursors
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Filtering
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports ESS.Bussines
Imports ESS.DBInteraction
Imports ESS.Objects
Imports ESS.Utility
Imports ESSConnect
Imports ESS.Utility.mdlCommon

Public Class lorlaVia_ThietLapThamSo_DangKyThiCaiThien
    Private mThoat As Boolean = True
    ''' <summary>
    ''' True when the dialog was left with the close button and False after a valid save; the caller
    ''' reads this after the form closes. It starts True.
    ''' </summary>
    Public Property Thoat() As Boolean
        Get
            Return mThoat
        End Get
        Set(ByVal value As Boolean)
            mThoat = value
        End Set
    End Property
    ''' <summary>
    ''' These public fields are exchanged through setValueToUI and getValueFromUI. For the two
    ''' dates, Date.MinValue stands for no date and matches an unchecked picker.
    ''' </summary>
    Public mHoc_ky As Integer = 0
    Public mNam_hoc As String = ""
    Public mTu_ngay As Date
    Public mDen_ngay As Date
    Private mCho_dang_ky As Boolean = False
#Region "Form event"
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If ValidForm() Then
            Thoat = False
            Close()
        End If
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Thoat = True
        Close()
    End Sub
    Private Sub lorlaVia__Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call LoadCombox()
        Call mdlCommon.SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' This flag is set once the combos are filled, so LoadCombox fills them only once even though
    ''' both Load and setValueToUI call it.
    ''' </summary>
    Private LoaderCombobox As Boolean = False
    Private Sub lorlaVia_ThietLapDangKyTinChiSom_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim brush As System.Drawing.Brush
        ' An angle of 90 degrees draws the gradient vertically, from gBgColor1 at the top to
        ' gBgColor2 at the bottom, over the full form size.
        brush = New System.Drawing.Drawing2D.LinearGradientBrush(New System.Drawing.Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(brush, 0, 0, Me.Width, Me.Height)
        brush.Dispose()
    End Sub
#End Region
#Region "Other"
    Public Sub getValueFromUI()
        Try
            If dtpDen_ngay1.Checked Then
                mDen_ngay = dtpDen_ngay1.Value
            Else
                mDen_ngay = Date.MinValue
            End If
            ' If CInt fails, the error is caught below and shown as a message, with mDen_ngay
            ' already set and the remaining fields unchanged.
            mHoc_ky = CInt(cmbHoc_ky.SelectedValue)
            mNam_hoc = cmbNam_hoc.Text
            If dtpTu_ngay1.Checked Then
                mTu_ngay = dtpTu_ngay1.Value
            Else
                mTu_ngay = Date.MinValue
            End If

        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Public Sub setValueToUI()
        Try
            ' The items must exist before SelectedValue and Text are set below. If the combos were
            ' filled earlier, the flag skips the refill so the current items stay.
            LoadCombox()
            cmbHoc_ky.Enabled = False
            cmbNam_hoc.Enabled = False
            If mDen_ngay = Date.MinValue Then
                dtpDen_ngay1.Checked = False
            Else
                dtpDen_ngay1.Value = mDen_ngay
                dtpDen_ngay1.Checked = True
            End If
            cmbHoc_ky.SelectedValue = mHoc_ky
            cmbNam_hoc.Text = mNam_hoc
            If mTu_ngay = Date.MinValue Then
                dtpTu_ngay1.Checked = False
            Else
                dtpTu_ngay1.Value = mTu_ngay
                dtpTu_ngay1.Checked = True
            End If
            
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Public Sub LoadCombox()
        If LoaderCombobox Then
            Exit Sub
        End If
        mdlCommon.FillComboHocky(cmbHoc_ky)
        mdlCommon.FillComboNamhoc(cmbNam_hoc)
        LoaderCombobox = True
    End Sub
    Private Function ValidForm() As Boolean
        Dim mloi As String = ""
        Dim kq As Boolean = True
        ErrorProvider1.Dispose()
        If cmbHoc_ky.SelectedValue = 0 Then
            ErrorProvider1.SetError(cmbHoc_ky, "Không được để trống!")
            cmbHoc_ky.Focus()
            kq = False
        End If
        If cmbNam_hoc.SelectedValue = 0 Then
            ErrorProvider1.SetError(cmbNam_hoc, "Không được để trống!")
            cmbNam_hoc.Focus()
            kq = False
        End If
        If Not dtpTu_ngay1.Checked Then
            ErrorProvider1.SetError(dtpTu_ngay1, "Phải nhập ngày bắt đầu đăng ký !")
            dtpTu_ngay1.Focus()
            kq = False
        End If
        If Not dtpDen_ngay1.Checked Then
            ErrorProvider1.SetError(dtpDen_ngay1, "Phải nhập ngày kết thúc đăng ký !")
            dtpDen_ngay1.Focus()
            kq = False
        End If
        ' This runs whether or not the pickers are checked and compares their current values. For
        ' example, a start on the 10th and an end on the 5th marks the end picker.
        If dtpTu_ngay1.Value > dtpDen_ngay1.Value Then
            ErrorProvider1.SetError(dtpDen_ngay1, "Phải nhập ngày kết thúc lớn hơn ngày bắt đầu đăng ký !")
            dtpDen_ngay1.Focus()
            kq = False
        End If

        ' Every check runs with no early return, so several errors can show at once and focus ends
        ' on the last failing control.
        Return kq
    End Function
#End Region
End Class
