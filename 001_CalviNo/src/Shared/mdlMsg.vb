''' <summary>Messages to the user.</summary>
Public Module mdlMsg
    ''' <summary>The last message shown.</summary>
    Public ThongbaoCuoi As String = ""
    ''' <summary>When set (tests), Thongbao answers with it and shows no box.</summary>
    Public TuDongTraLoi As MsgBoxResult? = Nothing

    Public Function Thongbao(ByVal strMsg As String, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.OkOnly,
                             Optional ByVal Title As String = "Thông báo",
                             Optional ByVal Align As ContentAlignment = ContentAlignment.MiddleCenter) As MsgBoxResult
        ThongbaoCuoi = strMsg
        If TuDongTraLoi.HasValue Then Return TuDongTraLoi.Value
        Return MsgBox(strMsg, Style, Title)
    End Function
End Module
