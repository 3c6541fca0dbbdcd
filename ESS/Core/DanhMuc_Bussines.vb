Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' Lookups and plain statements the screens write themselves. Other business classes inherit
    ''' it, so they offer DanhMuc_Load too.
    ''' </summary>
    Partial Public Class DanhMuc_Bussines

#Region "Load"
        ''' <summary>Rows of a statement the caller wrote.</summary>
        Public Function LoadDanhMuc(ByVal strSQL As String) As DataTable
            Return Connect.SelectTable(strSQL)
        End Function

        Public Function DanhMuc_Load(ByVal strSQL As String) As DataTable
            Return Connect.SelectTable(strSQL)
        End Function

        ''' <summary>The ID and name columns of a lookup table (the table may carry its ORDER BY).</summary>
        Public Function DanhMuc_Load(ByVal Ten_bang As String, ByVal Truong_ID As String, ByVal Truong_ten As String) As DataTable
            Return Connect.SelectTable("SELECT " & Truong_ID & ", " & Truong_ten & " FROM " & Ten_bang)
        End Function
#End Region

#Region "Update"
        Public Function Execute(ByVal strSQL As String) As Integer
            Return Connect.Execute(strSQL)
        End Function

        ''' <summary>Inserts one row; a pair whose column name is empty is left out.</summary>
        Public Function DanhMuc_Insert(ByVal Ten_bang As String, ByVal Truong1 As String, ByVal Gia_tri1 As Object,
                                       ByVal Truong2 As String, ByVal Gia_tri2 As Object, ByVal Truong3 As String, ByVal Gia_tri3 As Object,
                                       ByVal Truong4 As String, ByVal Gia_tri4 As Object) As Integer
            Dim cols As New List(Of String)
            Dim vals As New List(Of Object)
            Dim pairs(,) As Object = {{Truong1, Gia_tri1}, {Truong2, Gia_tri2}, {Truong3, Gia_tri3}, {Truong4, Gia_tri4}}
            For i As Integer = 0 To 3
                If CStr(pairs(i, 0)) <> "" Then
                    cols.Add(CStr(pairs(i, 0)))
                    vals.Add(pairs(i, 1))
                End If
            Next
            Return Connect.ExecuteSql("INSERT INTO " & Ten_bang & " (" & String.Join(",", cols) & ") VALUES (" &
                                      String.Join(",", cols.Select(Function(c) "?")) & ")", vals.ToArray)
        End Function

        ''' <summary>Opens an improvement-exam registration window (term, year, from, to).</summary>
        Public Function ThemMoi_ESSQuyDinhSoTinChiSom(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As Integer
            Return Connect.ExecuteSql("INSERT INTO PLAN_tochucthiquydinhdangky (Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay, Cho_dang_ky) VALUES (?, ?, ?, ?, 0)",
                                      Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay)
        End Function
#End Region

        ''' <summary>The last n characters, e.g. Cat_Xau("005", 2) = "05".</summary>
        Public Function Cat_Xau(ByVal Xau As String, ByVal n As Integer) As String
            Return Right(Xau, n)
        End Function
    End Class
End Namespace
