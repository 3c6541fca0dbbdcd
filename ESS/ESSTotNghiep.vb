Namespace ESS.Objects
    ''' <summary>A student granted a certificate type (ID_chung_chi) in review round Lan_xet.</summary>
    Public Class ESSLoaiChungChiDanhSachMon
        Public Property ID_sv As Integer
        Public Property ID_dt As Integer
        Public Property ID_chung_chi As Integer
        Public Property Lan_xet As String = ""
        Public Property ID_xep_loai As Integer
        Public Property TBCHT As Double
    End Class

    ''' <summary>A student's registration for the graduation review and its approvals.</summary>
    Public Class ESSDanhSachLuanVanThiNoTotNghiep
        Public Property ID_sv As Integer
        Public Property CoVan_duyet As Boolean
        Public Property SinhVien_duyet As Boolean
    End Class
End Namespace
