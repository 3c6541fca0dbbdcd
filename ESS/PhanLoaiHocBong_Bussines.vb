Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>Monthly amount and percentage of each scholarship grade per programme and term (STU_PhanLoaiHocBong).</summary>
    Public Class PhanLoaiHocBong_Bussines
        Inherits DanhMuc_Bussines

        ''' <summary>
        ''' Both term fields stay at 0 and "" when the parameterless constructor is used, so
        ''' HienThi_PhanLoaiHocBong then matches only rows stored with Hoc_ky 0 and Nam_hoc "". The
        ''' check, insert, update and delete methods take the term from their arguments or from obj
        ''' instead.
        ''' </summary>
        Private ReadOnly mHoc_ky As Integer
        Private ReadOnly mNam_hoc As String = ""

#Region "Constructor"
        Public Sub New()
        End Sub

        Public Sub New(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String)
            mHoc_ky = Hoc_ky
            mNam_hoc = Nam_hoc
        End Sub
#End Region

        ''' <summary>The term's amounts; HB_HT is shown formatted ("1,000,000"), as the dialog writes it back.</summary>
        Public Function HienThi_PhanLoaiHocBong() As DataTable
            Return Connect.Query("SELECT p.Hoc_ky, p.Nam_hoc, p.ID_he, h.Ten_he, p.ID_xep_loai_hb, x.Ten_xep_loai, p.Phan_tram_HB, FORMAT(p.HB_HT, 0) AS HB_HT" &
                                 " FROM STU_PhanLoaiHocBong p INNER JOIN STU_He h ON h.ID_he = p.ID_he" &
                                 " INNER JOIN STU_XepLoaiHocBong x ON x.ID_xep_loai_hb = p.ID_xep_loai_hb" &
                                 " WHERE p.Hoc_ky = ? AND p.Nam_hoc = ? ORDER BY p.ID_he, p.ID_xep_loai_hb", mHoc_ky, mNam_hoc)
        End Function

        ''' <summary>
        ''' Counts rows for the full four-part key (programme, term, year, grade), the same key that
        ''' the update and delete methods match on. A caller can test it before
        ''' ThemMoi_PhanLoaiHocBong so that a second definition for the same key is not inserted.
        ''' </summary>
        Public Function CheckExist_PhanLoaiHocBong(ByVal ID_he As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_xep_loai_hb As Integer) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_PhanLoaiHocBong WHERE ID_he = ? AND Hoc_ky = ? AND Nam_hoc = ? AND ID_xep_loai_hb = ?",
                                       ID_he, Hoc_ky, Nam_hoc, ID_xep_loai_hb)) > 0
        End Function

        Public Function ThemMoi_PhanLoaiHocBong(ByVal obj As ESSPhanLoaiHocBong) As Integer
            ' The row is stored under obj's own Hoc_ky and Nam_hoc, not under the term this
            ' instance was built with.
            Return Connect.ExecuteSql("INSERT INTO STU_PhanLoaiHocBong (ID_he, Hoc_ky, Nam_hoc, ID_xep_loai_hb, HB_HT, Phan_tram_HB) VALUES (?,?,?,?,?,?)",
                                      obj.ID_he, obj.Hoc_ky, obj.Nam_hoc, obj.ID_xep_loai_hb, obj.HB_HT, obj.Phan_tram_HB)
        End Function

        ''' <summary>Updates the term's definition stored under ID_he_cu and ID_xep_loai_hb_cu, moving it to obj's programme and grade.</summary>
        Public Function CapNhat_PhanLoaiHocBong(ByVal obj As ESSPhanLoaiHocBong, ByVal ID_he_cu As Integer, ByVal ID_xep_loai_hb_cu As Integer) As Integer
            ' Hoc_ky and Nam_hoc are matched from obj but never set, so only the programme and
            ' grade can move. For example, editing programme 1 from grade 2 to grade 3 rewrites
            ' the row keyed 1/term/year/2 and leaves it under the same term.
            Return Connect.ExecuteSql("UPDATE STU_PhanLoaiHocBong SET ID_he = ?, ID_xep_loai_hb = ?, HB_HT = ?, Phan_tram_HB = ? WHERE ID_he = ? AND Hoc_ky = ? AND Nam_hoc = ? AND ID_xep_loai_hb = ?",
                                      obj.ID_he, obj.ID_xep_loai_hb, obj.HB_HT, obj.Phan_tram_HB, ID_he_cu, obj.Hoc_ky, obj.Nam_hoc, ID_xep_loai_hb_cu)
        End Function

        Public Function Xoa_PhanLoaiHocBong(ByVal ID_he As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_xep_loai_hb As Integer) As Integer
            ' Deletes by the same four-part key that CheckExist_PhanLoaiHocBong counts, and
            ' touches no other table.
            Return Connect.ExecuteSql("DELETE FROM STU_PhanLoaiHocBong WHERE ID_he = ? AND Hoc_ky = ? AND Nam_hoc = ? AND ID_xep_loai_hb = ?",
                                      ID_he, Hoc_ky, Nam_hoc, ID_xep_loai_hb)
        End Function
    End Class
End Namespace
