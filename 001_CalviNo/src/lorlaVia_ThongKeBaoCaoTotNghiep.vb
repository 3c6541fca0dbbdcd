' Shows graduation review rounds in a grid where rows are ticked singly or all at once. Printing
' collects the ticked rows' IDs and a subtitle of distinct round and year pairs, then opens a
' grouping dialog with them.
Imports DevExpress.XtraGrid.Views.Base

Public Class lorlaVia_ThongKeBaoCaoTotNghiep
    Public Sub New(dt As DataTable)

        ' This call is required by the designer.
        InitializeComponent()

        grcDanhSach.DataSource = dt
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim Lan_Xet, Nam_xet, TieuDe, TieuDePhu As String
        Dim SelectString As String
        Try
            Lan_Xet = ""
            Nam_xet = ""
            TieuDe = "THỐNG KÊ PHÂN LOẠI TỐT NGHIỆP"

            ' Each row with Chon set adds its ID plus a trailing comma; InStr keeps each round and
            ' year pair in the subtitle only once.
            Dim dtv As DataView = grvDanhSach.DataSource
            For i As Integer = 0 To dtv.Count - 1
                If dtv(i)("Chon") Then
                    SelectString = SelectString & dtv(i)("ID_xet_tot_nghiep") & ","
                    If InStr(TieuDePhu, "Đợt xét " & dtv(i)("Lan_xet") & " - Năm học " & dtv(i)("Nam_xet_tot_nghiep") & "; ") = 0 Then
                        TieuDePhu = TieuDePhu & "Đợt xét " & dtv(i)("Lan_xet") & " - Năm học " & dtv(i)("Nam_xet_tot_nghiep") & "; "
                    End If
                    Lan_Xet = Lan_Xet & dtv(i)("Lan_xet") & ","
                    Nam_xet = Nam_xet & dtv(i)("Nam_xet_tot_nghiep") & ","
                End If
            Next
            ' With nothing ticked SelectString is still Nothing, which VB treats as equal to an
            ' empty string here.
            If SelectString <> "" Then
                ' Drops the final comma, so IDs 5 and 9 become "5,9".
                SelectString = SelectString.Substring(0, SelectString.Length - 1)
                Dim fr As New lorlaVia_LuaChonGroup(SelectString, TieuDe, TieuDePhu)
                fr.ShowDialog()
            Else
                Thongbao("Vui lòng chọn đợt xét", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim dtv As DataView = grvDanhSach.DataSource
        ' Writes the checkbox state into Chon, the flag printing reads.
        For i As Integer = 0 To dtv.Count - 1
            dtv(i)("Chon") = CheckBox1.Checked
        Next

    End Sub
End Class
