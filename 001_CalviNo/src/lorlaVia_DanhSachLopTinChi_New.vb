' Shows a grid of classes and, on Add, enrols every student in a comma-separated ID string in each
' checked class whose ID_lop_tc is positive. The outcome goes back through Tag: 1 when at least
' one enrolment was submitted, and 0 when none was or on Cancel.
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports ESS.Bussines

Public Class lorlaVia_DanhSachLopTinChi_New
    Private msID_sv As String = ""
    Private mdtLopTC As DataTable
    Private clsLopTC As New DanhSachLopTinChi_Bussines
    Public Sub New(sID_sv As String, dtLop As DataTable)
        MyBase.New()
        InitializeComponent()
        msID_sv = sID_sv
        mdtLopTC = dtLop
    End Sub
    Private Sub lorlaVia_DanhSachLopTinChi_New_Load(sender As Object, e As EventArgs) Handles Me.Load
        grcHocPhan.DataSource = mdtLopTC.DefaultView
        SetQuyenTruyCap(Nothing, cmdAdd, Nothing, cmdCancel)
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If grvHocPhan.DataSource Is Nothing Then Exit Sub
        Dim dtLop As DataView = grvHocPhan.DataSource
        Dim bExit As Boolean = False
        For i As Integer = 0 To dtLop.Count - 1
            If CBool(dtLop(i)("Chon")) Then
                ' Checked rows whose ID_lop_tc is zero or less are skipped.
                If dtLop(i)("ID_lop_tc") > 0 Then
                    ' For example, "12,15" splits into two IDs, so each qualifying class gets two
                    ' inserts; each piece must convert with CInt or the click throws.
                    For k As Integer = 0 To msID_sv.Split(",").Length - 1
                        Dim _chuyenlop As New ESS.Objects.ESSDanhSachLopTinChi
                        _chuyenlop.ID_sv = CInt(msID_sv.Split(",").GetValue(k))
                        _chuyenlop.ID_lop_tc = CInt(dtLop(i)("ID_lop_tc"))
                        _chuyenlop.Hoc_lai = 0
                        _chuyenlop.Huy_dang_ky = False
                        _chuyenlop.Rut_bot_hoc_phan = False
                        _chuyenlop.Chuyen_nganh2 = False
                        _chuyenlop.Ly_do = ""
                        clsLopTC.ThemMoi_ESSDanhSachLopTinChi(_chuyenlop)
                        ' This flag is set once any insert has been attempted, whether or not it
                        ' succeeded.
                        bExit = True
                    Next
                End If
            End If
        Next
        ' Tag 1 means enrolments were added and Tag 0 means nothing was selected; the form closes
        ' in both cases.
        If bExit = True Then
            Me.Tag = 1
            Me.Close()
        Else
            Me.Tag = 0
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Tag = 0
        Me.Close()
    End Sub
End Class
