Imports ESSConnect

''' <summary>
''' Rows the area tests start from: a programme, faculty, major, curriculum and one class, all named
''' after Ma, with the class's intake and years as the area needs them.
''' </summary>
Friend Class DuLieuLop
    Public ReadOnly Ma As String
    Public ReadOnly ID_he, ID_khoa, ID_nganh, ID_chuyen_nganh, ID_dt, ID_lop As Integer

    Public Sub New(ByVal Tien_to As String, ByVal Khoa_hoc As Integer, ByVal Nien_khoa As String)
        CalviNo.Start.KhoiTao()
        CalviNo.mdlMsg.TuDongTraLoi = MsgBoxResult.Yes
        Ma = Tien_to & New Random().Next(100000, 999999)
        ID_he = Connect.Insert("INSERT INTO STU_He (Ma_he, Ten_he) VALUES (?, ?)", Ma, "Hệ " & Ma)
        ID_khoa = Connect.Insert("INSERT INTO STU_Khoa (Ma_khoa, Ten_khoa) VALUES (?, ?)", Ma, "Khoa " & Ma)
        ID_nganh = Connect.Insert("INSERT INTO STU_Nganh (Ma_nganh, Ten_nganh, ID_khoa) VALUES (?, ?, ?)", Ma, "Ngành " & Ma, ID_khoa)
        ID_chuyen_nganh = Connect.Insert("INSERT INTO STU_ChuyenNganh (Ma_chuyen_nganh, Chuyen_nganh, ID_nganh) VALUES (?, ?, ?)", Ma, "CN " & Ma, ID_nganh)
        ID_dt = Connect.Insert("INSERT INTO PLAN_ChuongTrinhDaoTao (ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, So_ky_hoc) VALUES (?, ?, ?, ?, 8)", ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh)
        ID_lop = Connect.Insert("INSERT INTO STU_Lop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, Nien_khoa, ID_chuyen_nganh, ID_dt) VALUES (?, ?, ?, ?, ?, ?, ?)",
                                "Lớp " & Ma, ID_he, ID_khoa, Khoa_hoc, Nien_khoa, ID_chuyen_nganh, ID_dt)
    End Sub
End Class
