''' <summary>
''' Shows the form modelessly with a caption and message, then runs DoEvents so it paints before the
''' caller continues; QText reads and writes MarQ's text.
''' </summary>
Public Class lorlaVia_ProgressMarBar
    Public Overloads Sub ShowDialog(ByVal master As String, Optional ByVal title As String = "TIẾN TRÌNH ĐANG THỰC HIỆN. HÃY VUI LÒNG ĐỢI...")
        Me.Text = title
        Me.QText = master
        Me.Show()
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Public Property QText As String
        Get
            Return Me.MarQ.Text
        End Get
        Set(value As String)
            Me.MarQ.Text = value
        End Set
    End Property
End Class
