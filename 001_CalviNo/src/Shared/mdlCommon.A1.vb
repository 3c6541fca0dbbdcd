Partial Public Module mdlCommon
    ''' <summary>Số tiết của một ca học (tham số hệ thống So_ca_hoc), dùng để suy ra ca từ tiết học.</summary>
    Public So_ca_hoc As Integer = 5

    ''' <summary>Đọc các tham số hệ thống mà màn hình lập kế hoạch dùng.</summary>
    Public Sub Doc_tham_so_he_thong()
        Dim s As String = New ESS.Bussines.ThamSoHeThong_Bussines().Doc_tham_so("So_ca_hoc")
        If Val(s) > 0 Then So_ca_hoc = CInt(Val(s))
    End Sub
End Module

Partial Public Module mdlCommon
    ''' <summary>Các bảng mã chữ Việt của tệp nhập: Unicode và TCVN3 (ABC).</summary>
    Public Sub getFont(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        cmb.Items.AddRange({"Unicode", "TCVN3"})
    End Sub

    ''' <summary>Chuyển các ô chữ của bảng từ bảng mã Font sang Unicode (dựng sẵn).</summary>
    Public Sub Convert_font(ByVal Font As String, ByVal dt As DataTable)
        For Each r As DataRow In dt.Rows
            For Each c As DataColumn In dt.Columns
                If c.DataType Is GetType(String) AndAlso Not IsDBNull(r(c)) Then r(c) = ChuyenMa(Font, r(c).ToString)
            Next
        Next
    End Sub

    Private Const TCVN3 As String = "¸µ¶·¹¨¾»¼½Æ©ÊÇÈÉËÐÌÎÏÑªÕÒÓÔÖÝ×ØÜÞãßáâä«èåæçé¬íêëìîóïñòô­øõö÷ùýúûüþ®"
    Private Const UNICODE As String = "áàảãạăắằẳẵặâấầẩẫậéèẻẽẹêếềểễệíìỉĩịóòỏõọôốồổỗộơớờởỡợúùủũụưứừửữựýỳỷỹỵđ"

    Private Function ChuyenMa(ByVal Font As String, ByVal s As String) As String
        If Font <> "TCVN3" Then Return s.Normalize(System.Text.NormalizationForm.FormC)
        Dim kq As New System.Text.StringBuilder
        For Each ch As Char In s
            Dim i As Integer = TCVN3.IndexOf(ch)
            kq.Append(If(i >= 0, UNICODE(i), ch))
        Next
        Return kq.ToString
    End Function
End Module
