''' <summary>Khoá, mở khoá và in các học phần tín chỉ, trên menu "Học phần tín chỉ".</summary>
Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Friend WithEvents cmdLock As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Khóa học phần tín chỉ", .Name = "cmdLock"}
    Friend WithEvents cmdUnLock As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Mở khóa học phần tín chỉ", .Name = "cmdUnLock"}
    Friend WithEvents cmdPrint_LopTC As New DevExpress.XtraBars.BarButtonItem With {.Caption = "In danh sách học phần tín chỉ", .Name = "cmdPrint_LopTC"}

    Private Sub MenuHocPhanTC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        PopupMenu2.LinksPersistInfo.AddRange({New DevExpress.XtraBars.LinkPersistInfo(cmdLock), New DevExpress.XtraBars.LinkPersistInfo(cmdUnLock),
                                              New DevExpress.XtraBars.LinkPersistInfo(cmdPrint_LopTC)})
    End Sub
End Class
