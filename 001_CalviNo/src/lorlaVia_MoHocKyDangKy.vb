' Lets the user choose a registration period to open for a chosen system. Load fills the system
' list from STU_He and preselects the value passed to ShowDialog, then fills the semester and year
' lists. Changing the semester or year reloads the periods from PLAN_HocKyDangKy_TC. Open closes
' with Tag "1" only when a period is selected, and Close sets Tag "0"; the caller reads Tag and
' the read-only properties afterwards.
Imports ESS.Bussines
Imports System.Data.SqlClient
Imports ESS.Objects
Imports System.Drawing.Drawing2D
Public Class lorlaVia_MoHocKyDangKy
#Region "Declaration"
    Private Loader As Boolean = False
    ''' <summary>
    ''' Holds the system ID given to ShowDialog; stays -1 until then and is applied to cmbID_he
    ''' during Load.
    ''' </summary>
    Private mID_he As Integer = -1
#End Region
#Region "Private Function"
    Private Sub LoadComboBox()
        Try
            Dim oB As New DanhMuc_Bussines
            Dim tbl As New DataTable
            ' The semester filter is SelectedIndex + 1, so the second item queries Hoc_ky=2.
            ' Single quotes in the year text are doubled to keep the literal intact.
            Dim SQL As String = "SELECT Ky_dang_ky, N'Đợt '+convert(nvarchar,Dot)+N' (Học kỳ '+ convert(nvarchar,Hoc_ky)+N' năm học ' +Nam_hoc+')'" _
                   & " FROM PLAN_HocKyDangKy_TC WHERE Hoc_ky=" & (cmbHoc_ky.SelectedIndex + 1).ToString _
                   & " AND Nam_hoc='" & cmbNam_hoc.Text.Replace("'", "''") & "'"
            tbl = oB.DanhMuc_Load(SQL)
            FillCombo(cmbKy_dang_ky, tbl)
            ' An empty result leaves the period list with no selection, so Open will refuse.
            If tbl.Rows.Count > 0 Then
                cmbKy_dang_ky.SelectedIndex = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region
#Region "Private Sub"
    Private Sub lorlaVia_HocKyDangKyOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim oB As New DanhMuc_Bussines
            Dim tbl As New DataTable
            Dim SQL As String = "SELECT ID_he,Ten_he from  STU_He ORDER BY ID_he"
            tbl = oB.DanhMuc_Load(SQL)
            FillCombo(cmbID_he, tbl)
            ' Must follow FillCombo so the value matches a loaded row.
            cmbID_he.SelectedValue = mID_he
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
            If cmbNam_hoc.Items.Count > 0 Then
                ' In 2024 this selects "2024-2025", which fires the change handler and loads the
                ' periods; an absent year leaves the selection unchanged.
                cmbNam_hoc.SelectedItem = Today.Year.ToString & "-" & (Today.Year + 1).ToString
            End If
            Loader = True

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' The ID is stored first because Load runs inside MyBase.ShowDialog.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal ID_he As Integer)
        mID_he = ID_he
        MyBase.ShowDialog()
    End Sub
    Private Sub lorlaVia_HocKyDangKyOpen_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The 90-degree angle runs the gradient from top (gBgColor1) to bottom (gBgColor2).
        Dim gCaptionBrush As Brush = New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(gCaptionBrush, 0, 0, Me.Width, Me.Height)
        gCaptionBrush.Dispose()
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Tag "0" tells the caller the dialog was cancelled.
        Me.Tag = "0"
        Me.Close()
    End Sub

#End Region
#Region "Public Function"
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Try
            ' Kiểm tra
            If cmbKy_dang_ky.SelectedValue > 0 Then
                ' Tag "1" tells the caller a period was chosen.
                Me.Tag = "1"
                Me.Close()
            Else
                Thongbao("Bạn hãy chọn học kỳ cần mở ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ReadOnly Property Ky_dang_ky() As Integer
        Get
            Return CInt(cmbKy_dang_ky.SelectedValue)
        End Get
    End Property
    ReadOnly Property ID_he() As Integer
        Get
            Return CInt(cmbID_he.SelectedValue)
        End Get
    End Property
    ReadOnly Property He_Ky_mo() As String
        Get
            ' Joins the displayed system name and period text with a space.
            Return cmbID_he.Text & " " & cmbKy_dang_ky.Text
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Handles the year and semester lists, so only those two drive the period list.
    ''' </summary>
    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNam_hoc.SelectedIndexChanged, cmbHoc_ky.SelectedIndexChanged
        LoadComboBox()
    End Sub
End Class
