Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>The subjects of a curriculum (PLAN_ChuongTrinhDaoTaoChiTiet), as a table or as a list.</summary>
    Public Class ChuongTrinhDaoTao_Bussines
        ''' <summary>
        ''' Every query of this class is limited to this curriculum.
        ''' </summary>
        Private ReadOnly mID_dt As Integer
        ''' <summary>
        ''' Stays Nothing until DanhSach is first read.
        ''' </summary>
        Private mDanhSach As List(Of ESSChuongTrinhDaoTaoChiTiet)

        Public Sub New(ByVal ID_dt As Integer, Optional ByVal ID_Bomon As Integer = 0)
            mID_dt = ID_dt
        End Sub

        ''' <summary>The curriculum's subjects; with ID_mon only that subject.</summary>
        Public Function DanhSachMonHoc(Optional ByVal ID_mon As Integer = 0) As DataTable
            ' ID_mon is passed twice because each ? takes the next argument in order. With ID_mon
            ' = 0 the first test is true and every subject returns; with ID_mon = 15 only that
            ' subject's row returns. Rows are sorted by Ky_thu, then Ky_hieu.
            Return Connect.Query("SELECT ct.ID_mon, m.Ten_mon, m.Ky_hieu, ct.So_hoc_trinh, ct.ID_dt, ct.Ky_thu, ct.Khong_xet_diem, ct.Khong_tinh_TBCHT" &
                " FROM PLAN_ChuongTrinhDaoTaoChiTiet ct INNER JOIN MARK_MonHoc m ON m.ID_mon = ct.ID_mon" &
                " WHERE ct.ID_dt = ? AND (? = 0 OR ct.ID_mon = ?) ORDER BY ct.Ky_thu, m.Ky_hieu", mID_dt, ID_mon, ID_mon)
        End Function

        ''' <summary>
        ''' The first read runs DanhSachMonHoc with no subject filter and caches the list; later
        ''' reads reuse it, so database changes after that are not seen. A null So_hoc_trinh,
        ''' Khong_xet_diem or Khong_tinh_TBCHT makes the conversion throw.
        ''' </summary>
        Private ReadOnly Property DanhSach As List(Of ESSChuongTrinhDaoTaoChiTiet)
            Get
                If mDanhSach Is Nothing Then
                    mDanhSach = DanhSachMonHoc().Rows.Cast(Of DataRow).Select(Function(r) New ESSChuongTrinhDaoTaoChiTiet With {
                        .ID_mon = CInt(r("ID_mon")), .Ky_hieu = r("Ky_hieu").ToString, .Ten_mon = r("Ten_mon").ToString, .So_hoc_trinh = CDbl(r("So_hoc_trinh")),
                        .Khong_xet_diem = CBool(r("Khong_xet_diem")), .Khong_tinh_TBCHT = CBool(r("Khong_tinh_TBCHT"))}).ToList
                End If
                Return mDanhSach
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                ' Reading Count alone triggers the load.
                Return DanhSach.Count
            End Get
        End Property

        Public ReadOnly Property ESSChuongTrinhDaoTaoChiTiet(ByVal i As Integer) As ESSChuongTrinhDaoTaoChiTiet
            Get
                ' Zero-based, in the query's sort order; an index outside 0 to Count - 1 throws.
                Return DanhSach(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As ESSChuongTrinhDaoTaoChiTiet
            Get
                ' Default property, so obj(i) gives the same item as
                ' ESSChuongTrinhDaoTaoChiTiet(i).
                Return DanhSach(i)
            End Get
        End Property
    End Class

    ''' <summary>The mark components (MARK_ThanhPhanDiem) as a list.</summary>
    Public Class ThanhPhanDiem_Bussines
        ''' <summary>
        ''' Unlike the lazy list above, this initializer queries as soon as an instance is
        ''' constructed, once per instance; sorting by ID_thanh_phan makes index order follow id
        ''' order.
        ''' </summary>
        Private ReadOnly mDanhSach As List(Of ESSThanhPhanDiem) = Connect.Query("SELECT * FROM MARK_ThanhPhanDiem ORDER BY ID_thanh_phan").Rows.Cast(Of DataRow) _
            .Select(Function(r) New ESSThanhPhanDiem With {.ID_thanh_phan = CInt(r("ID_thanh_phan")), .Ky_hieu = r("Ky_hieu").ToString, .Ten_thanh_phan = r("Ten_thanh_phan").ToString}).ToList

        Public ReadOnly Property Count As Integer
            Get
                ' Fixed after construction, since the list is never reloaded.
                Return mDanhSach.Count
            End Get
        End Property

        Public ReadOnly Property ESSThanhPhanDiem(ByVal i As Integer) As ESSThanhPhanDiem
            Get
                Return mDanhSach(i)
            End Get
        End Property

        ''' <summary>
        ''' Default property, so obj(i) equals ESSThanhPhanDiem(i); indexes are zero-based.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal i As Integer) As ESSThanhPhanDiem
            Get
                Return mDanhSach(i)
            End Get
        End Property
    End Class
End Namespace
