Imports CalviNo
Imports ESSConnect

Namespace Stubs
    ''' <summary>The ComponentOne grid stand-in and its export, through the room-usage screen.</summary>
    <Collection("GiaoDien")>
    Public Class LuoiC1Tests

        <Fact>
        Public Sub ThongKePhong_LuoiTuan_XuatExcel()
            Dim d As New A1.DuLieuA1
            Dim lop As Integer = CInt(Connect.Scalar("SELECT ID_lop_tc FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", d.HocPhan(d.ID_mon, "C1", 1)))
            ' Morning session: 3 periods on Monday and 2 on Wednesday, every week of the round.
            Connect.ExecuteSql("INSERT INTO PLAN_ThoiKhoaBieu_TC (ID_lop_tc, ID_phong, Ca_hoc, Thu, Tiet, So_tiet) VALUES (?, ?, 0, 0, 1, 3), (?, ?, 0, 2, 1, 2)",
                               lop, d.ID_phong, lop, d.ID_phong)
            Dim dong As String = "", truoc As Date = Now.AddSeconds(-1)
            Dim f As New lorlaVia_KeHoachLopTinChiThongKePhong
            A2.DuLieuA2.TraLoi(Of lorlaVia_KeHoachLopTinChiThongKePhong)(Sub() f.ShowDialog(New ESS.Bussines.MonTinChi_Bussines(d.Ky), "HỌC KỲ 1"),
                Function(dlg)
                    Dim fg = dlg.fg
                    ' Rows 1-3 head the week columns (month, week number, first and last day); the room's row follows.
                    Assert.Equal(4, fg.Rows.Fixed)
                    Assert.Equal("Tên phòng học", fg(3, 2))
                    Dim r As Integer = Enumerable.Range(fg.Rows.Fixed, fg.Rows.Count - fg.Rows.Fixed).First(Function(i) CStr(fg(i, 2)) = "P " & d.Ma)
                    ' The round starts on a Tuesday: its first week has Wednesday's 2 periods, the next ones 5.
                    Assert.Equal({2, 5, 5}, {CInt(fg(r, 3)), CInt(fg(r, 4)), CInt(fg(r, 5))})
                    dong = String.Join(";", Enumerable.Range(0, fg.Cols.Count).Where(Function(c) fg.Cols(c).Width > 0).Select(Function(c) fg(r, c).ToString))
                    dlg.cmdExportExcel.PerformClick()
                    dlg.Close()
                    Return False
                End Function)
            ' The workbook holds the title and the grid's row as shown (the hidden room id left out).
            Dim tep As String = A2.DuLieuA2.TepXuatMoiNhat(truoc)
            Assert.Contains("THỐNG KÊ SỬ DỤNG PHÒNG HỌC", tep)
            Assert.Contains("|" & dong & "|", tep & "|")
        End Sub
    End Class
End Namespace
