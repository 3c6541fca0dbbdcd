Namespace ESSUtility
    ''' <summary>
    ''' Modeless progress window of a two-level task (e.g. classes, then the students of a class):
    ''' set Master_Max and Slave_Max, call Show(i, k, text) as the work goes on, then Close.
    ''' </summary>
    Public Class lorlaVia_ProgressBar
        Inherits Form

        Private ReadOnly lblText As New Label With {.Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly prgMaster As New ProgressBar With {.Dock = DockStyle.Top, .Height = 20}
        Private ReadOnly prgSlave As New ProgressBar With {.Dock = DockStyle.Top, .Height = 20}

        Public Sub New()
            Text = "TIẾN TRÌNH ĐANG THỰC HIỆN"
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(420, 72)
            Controls.AddRange(New Control() {prgSlave, prgMaster, lblText})
        End Sub

        Public Property Master_Max As Integer
            Get
                Return prgMaster.Maximum
            End Get
            Set(value As Integer)
                prgMaster.Maximum = Math.Max(value, 1)
            End Set
        End Property

        Public Property Slave_Max As Integer
            Get
                Return prgSlave.Maximum
            End Get
            Set(value As Integer)
                prgSlave.Maximum = Math.Max(value, 1)
            End Set
        End Property

        ''' <summary>Shows step i of the outer task and step k of the inner one.</summary>
        Public Overloads Sub Show(ByVal i As Integer, ByVal k As Integer, ByVal Noi_dung As String)
            prgMaster.Value = Math.Max(0, Math.Min(i, prgMaster.Maximum))
            prgSlave.Value = Math.Max(0, Math.Min(k, prgSlave.Maximum))
            lblText.Text = Noi_dung
            If Not Visible Then MyBase.Show()
            Application.DoEvents()
        End Sub
    End Class
End Namespace
