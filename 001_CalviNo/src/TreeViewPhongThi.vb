''' <summary>
''' The exam tree of the envelope screen: the envelope tree (TreeViewTuiThi_ChuanHoa) with the
''' exam room the screen packs by. Its nodes stop at the envelope, so no single room is chosen
''' (ID_phong_thi 0: every room of the exam).
''' </summary>
Public Class TreeViewPhongThi
    Inherits TreeViewTuiThi_ChuanHoa

    Public ReadOnly Property ID_phong_thi() As Integer
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property Phong_thi() As String
        Get
            Return ""
        End Get
    End Property
End Class
