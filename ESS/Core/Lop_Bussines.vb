Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' Administrative classes and the lookups the class trees and filters need (programmes,
    ''' faculties, intakes, majors). dsID_lop limits the classes to those the user may see;
    ''' Tinh_chat -1 takes every class, 0 the year-based and 1 the credit-based ones; Dang_hoc 1
    ''' takes the classes still studying, 0 the graduated ones, -1 both.
    ''' </summary>
    Public Class Lop_Bussines
        Inherits DanhMuc_Bussines

        ''' <summary>
        ''' A comma list of class IDs. An empty string turns the class filter off rather than
        ''' matching no class.
        ''' </summary>
        Private ReadOnly mdsID_lop As String
        Private ReadOnly mTinh_chat As Integer
        Private ReadOnly mDang_hoc As Integer

        Public Sub New(ByVal Tinh_chat As Integer, ByVal Dang_hoc As Integer, ByVal Dieu_kien As Integer)
            Me.New("", Tinh_chat, Dang_hoc, Dieu_kien)
        End Sub

        Public Sub New(ByVal dsID_lop As String, ByVal Tinh_chat As Integer, ByVal Dang_hoc As Integer, ByVal Dieu_kien As Integer)
            mdsID_lop = dsID_lop
            mTinh_chat = Tinh_chat
            mDang_hoc = Dang_hoc
        End Sub

        ''' <summary>WHERE conditions on STU_Lop l for the classes this object covers.</summary>
        Private Function DieuKien(ByVal args As List(Of Object)) As String
            ' Starting with 1=1 lets each later filter be appended with AND whether or not an
            ' earlier one was.
            Dim s As String = " WHERE 1=1"
            ' FIND_IN_SET matches whole elements of a comma list, so "3,12" matches classes 3 and
            ' 12 but not class 1. A space after a comma stops the element after it from matching.
            If mdsID_lop <> "" Then s &= " AND FIND_IN_SET(l.ID_lop, ?)" : args.Add(mdsID_lop)
            If mTinh_chat <> -1 Then s &= " AND l.Tinh_chat = ?" : args.Add(mTinh_chat)
            ' Dang_hoc 1 asks for Ra_truong 0, and Dang_hoc 0 asks for Ra_truong 1.
            If mDang_hoc <> -1 Then s &= " AND l.Ra_truong = ?" : args.Add(1 - mDang_hoc)
            Return s
        End Function

        Private Function LopQuery(ByVal cols As String, ByVal more As String, ByVal ParamArray extra() As Object) As DataTable
            Dim args As New List(Of Object)
            ' DieuKien adds its values to args while the SQL is built, and its ? marks come before
            ' those in more, so appending extra afterwards keeps every value lined up with its ?
            ' in order. The INNER JOIN on STU_He drops classes without a matching programme, while
            ' the LEFT joins keep classes with no faculty or major and give nulls for those
            ' columns.
            Dim sql As String = "SELECT " & cols & " FROM STU_Lop l" &
                " INNER JOIN STU_He h ON l.ID_he = h.ID_he" &
                " LEFT JOIN STU_Khoa k ON l.ID_khoa = k.ID_khoa" &
                " LEFT JOIN STU_ChuyenNganh cn ON l.ID_chuyen_nganh = cn.ID_chuyen_nganh" &
                " LEFT JOIN STU_Nganh n ON cn.ID_nganh = n.ID_nganh" & DieuKien(args) & more
            args.AddRange(extra)
            Return Connect.Query(sql, args.ToArray)
        End Function

#Region "Classes"
        ''' <summary>Classes grouped by programme, intake and major, as the class tree reads them.</summary>
        Public ReadOnly Property Danh_sach_lop_dang_hoc As DataTable
            Get
                ' Sorting by programme, intake, major and then name puts each branch of the tree
                ' in consecutive rows.
                Return LopQuery("l.*, h.Ten_he, k.Ten_khoa, cn.Chuyen_nganh, n.ID_nganh, n.Ten_nganh", " ORDER BY l.ID_he, l.Khoa_hoc, l.ID_chuyen_nganh, l.Ten_lop")
            End Get
        End Property

        Public Function Danh_sach_lop_he_khoa_hoc(ByVal ID_he As Integer, ByVal Khoa_hoc As Integer) As DataTable
            Return LopQuery("l.*, h.Ten_he, cn.Chuyen_nganh", " AND l.ID_he = ? AND l.Khoa_hoc = ? ORDER BY l.Ten_lop", ID_he, Khoa_hoc)
        End Function

        ''' <summary>The classes among ID_lops, for a credit class's registration.</summary>
        Public Function Danh_sach_lop_dang_ky_tin_chi(ByVal ID_lop_tc As Integer, ByVal ID_lops As String) As DataTable
            ' Both this object's filters and ID_lops apply, so only classes that pass both come
            ' back.
            Return LopQuery("l.*, h.Ten_he, cn.Chuyen_nganh", " AND FIND_IN_SET(l.ID_lop, ?) ORDER BY l.Ten_lop", ID_lops)
        End Function

        Public Function Get_Lop(ByVal Ten_lop As String) As DataTable
            Return LopQuery("l.*, h.Ten_he, cn.Chuyen_nganh", " AND l.Ten_lop = ?", Ten_lop)
        End Function
#End Region

#Region "Lookups"
        Public Function He_dao_tao() As DataTable
            Return LopQuery("DISTINCT h.ID_he, h.Ten_he", " ORDER BY h.ID_he")
        End Function

        Public Function Khoa() As DataTable
            ' DISTINCT over faculty and programme gives one row per faculty for each programme it
            ' has classes in, so a faculty can appear more than once.
            Return LopQuery("DISTINCT k.ID_khoa, k.Ten_khoa, l.ID_he", " ORDER BY k.ID_khoa")
        End Function

        Public Function Khoa_hoc_By_He() As DataTable
            Return LopQuery("DISTINCT l.Khoa_hoc, l.Khoa_hoc AS Khoa_hoc1, l.ID_he", " ORDER BY l.ID_he, l.Khoa_hoc")
        End Function

        Public Function Nganh_dao_tao() As DataTable
            Return LopQuery("DISTINCT n.ID_nganh, n.Ten_nganh, l.ID_he, l.ID_khoa, l.Khoa_hoc", " ORDER BY n.ID_nganh")
        End Function

        Public Function Chuyen_nganh_dao_tao(Optional ByVal ID_nganh As Integer = 0) As DataTable
            ' ID_nganh is passed twice to fill both ? marks. A value of 0 makes the first test
            ' true, which returns the majors of every field.
            Return LopQuery("DISTINCT cn.ID_chuyen_nganh, cn.Chuyen_nganh, cn.ID_nganh, l.ID_he, l.ID_khoa, l.Khoa_hoc",
                            " AND (? = 0 OR cn.ID_nganh = ?) ORDER BY cn.ID_chuyen_nganh", ID_nganh, ID_nganh)
        End Function
#End Region
    End Class
End Namespace
