' Fills the exam semester and year combos and shows a student's subject marks in a captioned grid;
' on Load the combos are filled, access rights are applied to four buttons, and then Loader is
' set.
Imports ESS.Bussines.Diem_Bussines
Imports TELVILIOUtility.mdlCommon
Imports TELVILIOUtility.mdlMsg
Imports TorvoLor
Imports TELVILIOBussines.clsMark
Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

    Private Sub LoadComboBox()
        Try
            Add_Hocky(cmbHoc_ky_thi)
            Add_Namhoc(cmbNam_hoc_thi)
        Catch ex As Exception
            ' A failure while filling either combo is only shown as a message, so the Load handler
            ' still goes on to set permissions and Loader.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub LoadBangDiem(ByVal ID_sv As Integer, ByVal ID_dt As Integer)
        Dim ID_mon As Integer = 0
        Dim Ten_mon As String = ""
        grvDiem.ViewCaption = ("HỌ TÊN: " & objSV.Ho_ten & " - LỚP: " & objSV.Ten_lop & " - C.NGÀNH: " & IIf(True, objSV.Chuyen_nganh, objSV.Chuyen_nganh2)).ToString.ToUpper
        Dim dtTable As DataTable
        dtTable = HienThi_BangDiemHocPhanSinhVien(gobjUser.ID_dv, ID_sv)
        ' The grid binds through DefaultView, with rows chosen by the signed-in user's unit and
        ' the student ID.
        grcHocPhanThi.DataSource = dtTable.DefaultView
    End Sub
    Private Sub frmEDU_BangDiemChiTietSinhVien_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadComboBox()
        SetQuyenTruyCap(cmdSave, cmdAdd, cmdExport, cmdDelete)
        Loader = True

    End Sub
End Class
