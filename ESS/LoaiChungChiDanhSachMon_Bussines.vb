Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>
    ''' Certificates (GDTC, GDQP, NVSP ...) of the students of a class list: who was granted a type in
    ''' which round, who is still to be reviewed, and the training details and register numbers.
    ''' </summary>
    Public Class LoaiChungChiDanhSachMon_Bussines
        ''' <summary>
        ''' Holds a comma list of class IDs that FIND_IN_SET matches item by item. The parameterless
        ''' constructor leaves it as "0", so the list queries then match only class ID 0.
        ''' </summary>
        Private mdsID_lop As String = "0"
        Private mID_chung_chi As Integer = 0

        Public Sub New()
        End Sub

        Public Sub New(ByVal dsID_lop As String, ByVal ID_chung_chi As Integer)
            ' The queries strip spaces from this list, because FIND_IN_SET compares whole items:
            ' in "5, 7" the item " 7" would never equal 7.
            mdsID_lop = dsID_lop
            mID_chung_chi = ID_chung_chi
        End Sub

#Region "Danh sach"
        ''' <summary>The students of the classes granted the type in round Lan_xet.</summary>
        Public Function DSSV_DaXetTheoLanXet(ByVal ID_chung_chi As Integer, ByVal Lan_xet As String) As DataTable
            ' Xep_hang is selected as an empty placeholder and filled in the loop below. Lan_xet
            ' is trimmed before comparison. A student listed in several of the classes returns one
            ' row per class.
            Dim dt As DataTable = Connect.Query("SELECT cc.ID_sv AS ID_SV, cc.ID_dt, cc.ID_chung_chi, cc.Lan_xet, hs.Ma_sv, hs.Ho_ten, hs.Ho_dem AS Ho_Dem," &
                " hs.Ten, hs.Ngay_sinh, hs.Noi_sinh, hs.Noi_sinh AS Ten_tinh, l.Ten_lop, cc.TBCHT, cc.ID_xep_loai, '' AS Xep_hang," &
                " cc.Hoi_dong_thi, cc.Tu_ngay, cc.Den_ngay, cc.Ngay_QD, cc.So_vao_so" &
                " FROM MARK_ChungChiTheoSinhVien_TC cc INNER JOIN STU_HoSoSinhVien hs ON cc.ID_sv = hs.ID_sv" &
                " INNER JOIN STU_DanhSach ds ON hs.ID_sv = ds.ID_sv INNER JOIN STU_Lop l ON ds.ID_lop = l.ID_lop" &
                " WHERE FIND_IN_SET(ds.ID_lop, ?) AND cc.ID_chung_chi = ? AND cc.Lan_xet = ?" &
                " ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten", mdsID_lop.Replace(" ", ""), ID_chung_chi, Lan_xet.Trim)
            For Each r As DataRow In dt.Rows
                ' Replaces the placeholder with the name TenXepLoai gives for the stored grade ID.
                r("Xep_hang") = TenXepLoai(CInt(r("ID_xep_loai")))
            Next
            ' The filled table is returned through ThemCotChon.
            Return ThemCotChon(dt)
        End Function

        ''' <summary>The students of the classes not yet granted the type in any round.</summary>
        Public Function DSSV_ChuaXetTheoLanXet(ByVal ID_chung_chi As Integer) As DataTable
            ' NOT EXISTS ignores Lan_xet, so a student granted the type in any round is left out.
            ' ID_dt here comes from the class, not from a certificate row.
            Return Connect.Query("SELECT hs.ID_sv, hs.Ma_sv, hs.Ho_ten, hs.Ho_dem AS Ho_Dem, hs.Ten, hs.Ngay_sinh, hs.Noi_sinh," &
                " hs.Noi_sinh AS Ten_tinh, l.Ten_lop, l.ID_dt" &
                " FROM STU_HoSoSinhVien hs INNER JOIN STU_DanhSach ds ON hs.ID_sv = ds.ID_sv INNER JOIN STU_Lop l ON ds.ID_lop = l.ID_lop" &
                " WHERE FIND_IN_SET(ds.ID_lop, ?) AND NOT EXISTS (SELECT 1 FROM MARK_ChungChiTheoSinhVien_TC cc" &
                " WHERE cc.ID_sv = hs.ID_sv AND cc.ID_chung_chi = ?) ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten",
                mdsID_lop.Replace(" ", ""), ID_chung_chi)
        End Function
#End Region

#Region "Cap nhat"
        Public Function ThemMoi_ESSChungChiTheoSinhVien(ByVal obj As ESSLoaiChungChiDanhSachMon) As Integer
            ' When the row collides with an existing unique key, only ID_xep_loai and TBCHT are
            ' replaced. Hoi_dong_thi, the dates, Ngay_QD and So_vao_so stay as they were.
            Return Connect.ExecuteSql("INSERT INTO MARK_ChungChiTheoSinhVien_TC (ID_sv, ID_dt, ID_chung_chi, Lan_xet, ID_xep_loai, TBCHT)" &
                " VALUES (?, ?, ?, ?, ?, ?) ON DUPLICATE KEY UPDATE ID_xep_loai = VALUES(ID_xep_loai), TBCHT = VALUES(TBCHT)",
                obj.ID_sv, obj.ID_dt, obj.ID_chung_chi, obj.Lan_xet, obj.ID_xep_loai, obj.TBCHT)
        End Function

        Public Function Xoa_ESSChungChiTheoSinhVien(ByVal obj As ESSLoaiChungChiDanhSachMon) As Integer
            ' All four key fields must match, so deleting in one round leaves the student's other
            ' rounds and types in place.
            Return Connect.ExecuteSql("DELETE FROM MARK_ChungChiTheoSinhVien_TC WHERE ID_sv = ? AND ID_dt = ? AND ID_chung_chi = ? AND Lan_xet = ?",
                obj.ID_sv, obj.ID_dt, obj.ID_chung_chi, obj.Lan_xet)
        End Function

        ''' <summary>Examining board, training dates and decision date of the student's certificates.</summary>
        Public Function CapNhat_ThongTin_ChungChi(ByVal ID_sv As Integer, ByVal Hoi_dong_thi As String, ByVal Tu_ngay As Date,
                                                  ByVal Den_ngay As Date, ByVal Ngay_QD As Date) As Integer
            ' The filter is only ID_sv, so every certificate row of the student gets the same
            ' board and dates, across all types and rounds.
            Return Connect.ExecuteSql("UPDATE MARK_ChungChiTheoSinhVien_TC SET Hoi_dong_thi = ?, Tu_ngay = ?, Den_ngay = ?, Ngay_QD = ? WHERE ID_sv = ?",
                Hoi_dong_thi, Tu_ngay, Den_ngay, Ngay_QD, ID_sv)
        End Function

        Public Function CapNhat_SoVaoSo(ByVal So_vao_so As String, ByVal ID_sv As Integer) As Integer
            ' Like the update above, this writes the same register number onto every certificate
            ' row of the student.
            Return Connect.ExecuteSql("UPDATE MARK_ChungChiTheoSinhVien_TC SET So_vao_so = ? WHERE ID_sv = ?", So_vao_so, ID_sv)
        End Function
#End Region
    End Class
End Namespace
