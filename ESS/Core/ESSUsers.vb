Namespace ESS.Objects
    ''' <summary>
    ''' The signed-in user (gobjUser). Sign-in is a plain stand-in: the user named in the settings,
    ''' whose class access covers every class in STU_Lop.
    ''' </summary>
    Public Class ESSUsers
        Public Property UserID As Integer
        Public Property UserName As String = ""
        Public Property ID_dv As String = ""
        Public Property ID_Bomon As Integer
        Public Property ID_khoa As Integer
        Public Property ID_phong As Integer
        Public Property TELVILIOVaiTro As New ESSVaiTro

        Public ReadOnly Property LopAaccess As ESSLopAccess
            Get
                ' Runs a new query on every read and returns every row of STU_Lop in ascending
                ' ID_lop order. None of this user's fields narrow it.
                Return New ESSLopAccess(ESSConnect.Connect.Query("SELECT ID_lop FROM STU_Lop ORDER BY ID_lop"))
            End Get
        End Property

        ''' <summary>The classes the user may see, joined by commas.</summary>
        Public ReadOnly Property dsID_lop As String
            Get
                Dim dt As DataTable = LopAaccess.dtLop
                ' Joins the IDs in that order with commas and no spaces. For example, rows 3, 7
                ' and 12 give "3,7,12", and an empty table gives "".
                Return String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r("ID_lop").ToString))
            End Get
        End Property
    End Class

    Public Class ESSLopAccess
        Public ReadOnly dtLop As DataTable
        Public Sub New(dt As DataTable)
            dtLop = dt
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return dtLop.Rows.Count
            End Get
        End Property
        Public ReadOnly Property UsersLopAcess(i As Integer) As Integer
            Get
                ' The row index runs from 0 to Count - 1, and the ID_lop value is converted with
                ' CInt.
                Return CInt(dtLop.Rows(i)("ID_lop"))
            End Get
        End Property
    End Class

    ''' <summary>The user's roles (ID_vai_tro 1 is the administrator).</summary>
    Public Class ESSVaiTro
        ''' <summary>
        ''' Each role added through Add becomes its own ESSVaiTro that holds only ID_vai_tro, and
        ''' TELVILIOVaiTro indexes them from 0 to Count - 1. The parent's own ID_vai_tro is separate
        ''' from this list.
        ''' </summary>
        Private ReadOnly mVaiTro As New List(Of ESSVaiTro)
        Public Property ID_vai_tro As Integer
        Public ReadOnly Property Count As Integer
            Get
                Return mVaiTro.Count
            End Get
        End Property
        Public ReadOnly Property TELVILIOVaiTro(i As Integer) As ESSVaiTro
            Get
                Return mVaiTro(i)
            End Get
        End Property
        Public Sub Add(ID_vai_tro As Integer)
            ' Duplicates are not checked, so the same role ID added twice is counted twice.
            mVaiTro.Add(New ESSVaiTro With {.ID_vai_tro = ID_vai_tro})
        End Sub
    End Class
End Namespace
