Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>Mẫu báo cáo lưu trong cơ sở dữ liệu (tiêu đề và bố cục XML) theo tên.</summary>
    Public Class ReportView_Bussines
        Public Function GetReport(ByVal ReportName As String) As DataTable
            Return Connect.Query("SELECT ReportName, ReportNote FROM SYS_Report WHERE ReportID=?", ReportName)
        End Function
    End Class

    ''' <summary>Thống kê số lượng.</summary>
    Public Class TongHopThongKe_Bussines
        ''' <summary>Số sinh viên từng lớp của một hệ, khoá học (0 = tất cả).</summary>
        Public Function ThongKe_SoLuong_SV(ByVal ID_he As Integer, ByVal Khoa_hoc As Integer) As DataTable
            Return Connect.Query("SELECT l.ID_lop, l.Ten_lop, COUNT(ds.ID_sv) AS So_sv FROM STU_Lop l LEFT JOIN STU_DanhSach ds ON l.ID_lop=ds.ID_lop" &
                                 " WHERE (?=0 OR l.ID_he=?) AND (?=0 OR l.Khoa_hoc=?) GROUP BY l.ID_lop, l.Ten_lop ORDER BY l.Ten_lop",
                                 ID_he, ID_he, Khoa_hoc, Khoa_hoc)
        End Function
    End Class
End Namespace
