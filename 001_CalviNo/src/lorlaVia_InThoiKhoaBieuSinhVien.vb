' A form that picks a student, loads the credit classes they registered for the chosen
' registration term, and prints a registration slip for that student or for every student in a
' class list. Students are chosen by typing a code, by the search dialog or by selecting a row in
' the student grid. Each path sets ID_sv and the student-info fields, then LoadDangKy fetches the
' registered classes and their timetable, UpDateThoiGian writes a readable name, schedule and room
' list into each class row, and TinhHocPhanDangKy totals subjects, credits and fee into member
' fields. The print handlers read those member fields, so a load must run before printing. The
' KiemTra* functions check a candidate class against the registered list: timetable clash, same
' subject, credit limits, prerequisite rules and elective-group quotas.
Imports System.Xml
Imports C1.Win.C1Report
Imports DevExpress.Data
Public Class lorlaVia_InThoiKhoaBieuSinhVien
    ''' <summary>
    ''' Becomes True only at the end of the Load handler; the toolbar handler ignores term
    ''' selections until then.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Current student; written by code entry, search and grid selection, and reused by the toolbar
    ''' handler when the term changes.
    ''' </summary>
    Dim ID_sv As Integer = 0
    Dim ID_dt As Integer = 0
    Dim Hoc_ky As Integer = 0
    Dim Nam_hoc As String = ""
    ''' <summary>
    ''' Filled from the toolbar and passed to both registration queries; code entry loads nothing
    ''' while it is 0.
    ''' </summary>
    Dim Ky_dang_ky As Integer = 0   'Ki den dang ky bien chay
    Dim So_hoc_trinh_min As Integer = 0 'So hoc trinh dang ky min
    Dim So_hoc_trinh_max As Integer = 0 'So hoc trinh dang ky max
    ''' <summary>
    ''' When False, KiemTraDangKyToiDa returns True without summing credits.
    ''' </summary>
    Dim Check_So_hoc_trinh_max As Boolean = False
    ''' <summary>
    ''' When False, KiemTraDangKyToiThieu returns True without summing credits.
    ''' </summary>
    Dim Check_So_hoc_trinh_min As Boolean = False
    Dim Chuyen_nganh_dang_ky As Integer = 1
    ''' <summary>
    ''' Percentage taken off the fee of each non-retake row in TinhHocPhanDangKy.
    ''' </summary>
    Dim Phan_tram_MG As Integer = 0
    Dim dtLopDuocDK As DataTable ' Danh sach tat ca cac nhom lop dang mo dang ky hoc phan, tiem nang va trai nganh
    Dim dtLopDaDK As DataTable  'Danh sach lop da dang ky phan hien thi tren sinh vien bang to hop dang ky
    Dim dtTKBLopDuocDK As DataTable ' Danh sach tat ca cac thoi khoa bieu cua cac nhom lop dang mo dang ky hoc phan, tiem nang va trai nganh
    Dim dtTKBLopDaDK As DataTable   'Danh sach TKB tat ca cac lop da dang ky
    Dim dtDiem As DataTable 'Bang diem cua sinh vien
    Dim dtCTDT As DataTable 'Chuong trinh dao tao cua sinh vien
    Dim dtNhomTuChon As DataTable 'Nhom tu chon
    Dim objSV As ESS.Objects.ESSThongTinSinhVien  'De nhan du lieu thong tin sinh vien
    Dim mTen_khoa As String = ""
    Dim mHo_ten As String = ""
    Dim mMa_sv As String = ""
    ''' <summary>
    ''' Written by TinhHocPhanDangKy and copied into every row of the printed slip, together with
    ''' mSo_hoc_trinh and mSo_tien_nop.
    ''' </summary>
    Dim mSo_mon As Integer = 0
    Dim mChuyen_nganh As String = ""
    Dim mTen_lop As String = ""
    ''' <summary>
    ''' Receives the formatted fee text from TinhHocPhanDangKy, which is converted back to a number
    ''' on assignment.
    ''' </summary>
    Dim mSo_tien_nop As Double
    Dim mSo_hoc_trinh As Integer
    Dim mSo_hoc_trinh_min As Integer
    Dim mSo_hoc_trinh_max As Integer
#Region "Hàm kiểm tra đù kiện đăng ký"
    ''' <summary>
    ''' For each grade row, finds candidate rows of the same subject: a subject marked Tich_luy is
    ''' removed from the candidates, and one that is not accumulated but flagged Hoc_lai is marked
    ''' "X". An exception is reported and swallowed, leaving the table partly processed.
    ''' </summary>
    Private Sub XoaHocPhanTichLuy(ByVal dtDiem As DataTable, ByVal dtHPDuocDK As DataTable)
        Try
            Dim i As Integer
            Dim j As Integer
            For i = 0 To dtDiem.Rows.Count - 1
                ' Walks backwards so that removing row j does not shift the rows still to be
                ' visited.
                For j = dtHPDuocDK.Rows.Count - 1 To 0 Step -1
                    If dtDiem.Rows(i).Item("ID_mon") = dtHPDuocDK.Rows(j).Item("ID_mon") Then
                        If dtDiem.Rows(i).Item("Tich_luy") Then
                            dtHPDuocDK.Rows(j).Delete()
                            ' AcceptChanges physically removes the deleted row; a row that is only
                            ' marked deleted stays in Rows and reading its items would throw on
                            ' the next pass.
                            dtHPDuocDK.AcceptChanges()
                        Else
                            If dtDiem.Rows(i).Item("Hoc_lai") Then
                                dtHPDuocDK.Rows(j).Item("Hoc_lai") = "X"
                            End If
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Sums the fee after discount, the credits and the subject count of the given rows into member
    ''' fields read by the print handlers. Rows with a nonzero ID_lop_lt add their fee but no
    ''' credits and no subject count, so a class and the group linked to it count as one subject.
    ''' </summary>
    Private Sub TinhHocPhanDangKy(ByVal dt As DataTable)
        Dim i As Integer
        Dim strGhiChu As String = ""
        Dim mTongTien As Integer
        Dim mTongHocTrinh As Integer
        Dim So_tien As Integer
        Try
            dt.DefaultView.Sort = "Ky_hieu"
            ' mSo_mon is a member and must be reset; the local totals start at 0 on each call.
            mSo_mon = 0
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    'kiem tra xem khong phai la mon tu chon hoc lai
                    If dt.Rows(i).Item("So_tien").ToString <> "" Then
                        If dt.Rows(i).Item("Hoc_lai").ToString = "" Then
                            ' Example: So_tien 1,000,000 and Phan_tram_MG 20 give a discount of
                            ' 200,000, so 800,000 is added; a row whose Hoc_lai is not empty gets
                            ' no discount and adds its full fee.
                            So_tien = CInt(dt.Rows(i).Item("So_tien") * Phan_tram_MG / 100)
                        Else
                            So_tien = 0
                        End If
                        mTongTien += dt.Rows(i).Item("So_tien") - So_tien
                    End If
                    If dt.Rows(i).Item("ID_lop_lt") = 0 Then
                        If dt.Rows(i).Item("So_tin_chi").ToString <> "" Then
                            ' So_tin_chi text is converted to a number by the implicit conversion
                            ' of the addition.
                            mTongHocTrinh += dt.Rows(i).Item("So_tin_chi").ToString
                        End If
                        mSo_mon += 1
                    End If
                Next
            End If
            If mTongTien > 0 Then
                ' "###,###" inserts group separators, and the text is parsed back when it is
                ' stored in the Double field.
                mSo_tien_nop = Format(mTongTien, "###,###")
            Else
                ' A zero or negative total is stored as 0.
                mSo_tien_nop = 0
            End If
            mSo_hoc_trinh = mTongHocTrinh.ToString
            ' The limits are copied so that code reading the m* fields sees them next to the
            ' totals.
            mSo_hoc_trinh_min = So_hoc_trinh_min
            mSo_hoc_trinh_max = So_hoc_trinh_max
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Marks a candidate row with "X" when any grade row of the same subject is flagged Hoc_lai,
    ''' whatever its Tich_luy value; no rows are removed.
    ''' </summary>
    Private Sub UpdateHocPhanHocLai(ByVal dtDiem As DataTable, ByVal dtHPDuocDK As DataTable)
        Try
            Dim i As Integer
            Dim j As Integer
            For i = 0 To dtDiem.Rows.Count - 1
                For j = dtHPDuocDK.Rows.Count - 1 To 0 Step -1
                    If dtDiem.Rows(i).Item("ID_mon") = dtHPDuocDK.Rows(j).Item("ID_mon") Then
                        If dtDiem.Rows(i).Item("Hoc_lai") Then
                            dtHPDuocDK.Rows(j).Item("Hoc_lai") = "X"
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when any timetable slot of class ID_lop_tc shares a weekday, at least one
    ''' period and at least one date with any slot already registered. An exception is reported and
    ''' the function then returns its default False, which counts as a clash.
    ''' </summary>
    Private Function KiemTraTKB(ByVal ID_lop_tc As Integer, ByVal dtTKBLopDuocDK As DataTable, ByVal dtTKBLopDaDK As DataTable) As Boolean
        'kiem tra lop tiem nang hay trai nganh dang ky        
        Try
            Dim i, thu1, thu2, tiet1, tiet2, so_tiet1, so_tiet2 As Integer
            Dim Tu_ngay1, Den_ngay1, Tu_ngay2, Den_ngay2 As Date
            Dim Ten_mon1, Ten_mon2 As String
            ' Only the candidate's own slots are compared; all registered slots are checked
            ' against each of them.
            For i = 0 To dtTKBLopDuocDK.Rows.Count - 1
                If dtTKBLopDuocDK.Rows(i).Item("ID_lop_tc") = ID_lop_tc Then
                    thu1 = dtTKBLopDuocDK.Rows(i).Item("thu")
                    tiet1 = dtTKBLopDuocDK.Rows(i).Item("tiet")
                    Tu_ngay1 = CDate(dtTKBLopDuocDK.Rows(i).Item("Tu_ngay"))
                    Den_ngay1 = CDate(dtTKBLopDuocDK.Rows(i).Item("Den_ngay"))
                    so_tiet1 = dtTKBLopDuocDK.Rows(i).Item("So_tiet")
                    For j As Integer = 0 To dtTKBLopDaDK.Rows.Count - 1
                        thu2 = dtTKBLopDaDK.Rows(j).Item("thu")
                        tiet2 = dtTKBLopDaDK.Rows(j).Item("tiet")
                        Tu_ngay2 = dtTKBLopDaDK.Rows(j).Item("Tu_ngay")
                        Den_ngay2 = CDate(dtTKBLopDaDK.Rows(j).Item("Den_ngay"))
                        so_tiet2 = dtTKBLopDaDK.Rows(j).Item("So_tiet")
                        ' Slots with a negative day never take part in a clash.
                        If thu1 = thu2 And thu1 >= 0 And thu2 >= 0 Then
                            ' Periods are inclusive ranges from tiet to tiet + So_tiet - 1.
                            ' Example: tiet1 2 with 3 periods covers 2 to 4, tiet2 4 with 2
                            ' periods covers 4 to 5; tiet2 4 falls inside 2 to 4, so they overlap.
                            If (tiet1 >= tiet2 And tiet1 <= tiet2 + so_tiet2 - 1) Or (tiet2 >= tiet1 And tiet2 <= tiet1 + so_tiet1 - 1) Then
                                ' The four tests check whether either end of one date range lies
                                ' inside the other, which also covers one range containing the
                                ' other; bounds are inclusive, so ranges sharing a single day
                                ' overlap.
                                If (Tu_ngay1 >= Tu_ngay2 And Tu_ngay1 <= Den_ngay2) Or (Den_ngay1 >= Tu_ngay2 And Den_ngay1 <= Den_ngay2) Or (Tu_ngay2 >= Tu_ngay1 And Tu_ngay2 <= Den_ngay1) Or (Den_ngay2 >= Tu_ngay1 And Den_ngay2 <= Den_ngay1) Then
                                    KiemTraTKB = False
                                    Exit Function
                                End If
                            End If
                        End If
                    Next
                End If
            Next
            KiemTraTKB = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns False, after a message, when a registered row has the same subject and the same
    ''' ID_lop_lt. A subject can therefore appear once with ID_lop_lt 0 and once for each different
    ''' nonzero ID_lop_lt.
    ''' </summary>
    Private Function KiemTraTrungMon(ByVal ID_mon As Integer, ByVal ID_lop_lt As Integer,
                                     ByVal dtLopDaDK As DataTable) As Boolean
        Try
            For i As Integer = 0 To dtLopDaDK.Rows.Count - 1
                ' Prefixing "0" turns empty text into 0 and leaves numbers unchanged: "" becomes
                ' "0" and "12" becomes "012", both valid for CInt.
                If dtLopDaDK.Rows(i).Item("ID_mon") = ID_mon And CInt("0" + dtLopDaDK.Rows(i).Item("ID_lop_lt").ToString()) = ID_lop_lt Then
                    Thongbao("Học phần này đã đăng ký lớp rồi, không đăng ký được nữa", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Function
        End Try

    End Function


    ''' <summary>
    ''' Adds the credits of all registered rows to the candidate's credits and rejects a total above
    ''' the maximum. Example: 18 registered plus 4 is 22, which is more than 20, so it returns
    ''' False. The parameter hides the member of the same name.
    ''' </summary>
    Private Function KiemTraDangKyToiDa(ByVal So_hoc_trinh_max As Integer, ByVal So_hoc_trinh_dk As Integer, ByVal dtMonDK As DataTable) As Boolean
        Dim i As Integer
        Dim So_hoc_trinh_hoc_tap As Integer
        Try
            If Check_So_hoc_trinh_max Then
                For i = 0 To dtMonDK.Rows.Count - 1
                    So_hoc_trinh_hoc_tap += dtMonDK.Rows(i).Item("So_hoc_trinh")
                Next
                If So_hoc_trinh_hoc_tap + So_hoc_trinh_dk > So_hoc_trinh_max Then
                    Thongbao("Bạn đăng ký vượt số tín chỉ tối đa cho php là: " + So_hoc_trinh_max.ToString, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Rejects when the credits already registered are below the minimum, for example 10 against
    ''' 12; the candidate class is not included in this sum.
    ''' </summary>
    Private Function KiemTraDangKyToiThieu(ByVal So_hoc_trinh_min As Integer, ByVal dtMonDK As DataTable) As Boolean
        Dim i As Integer
        Dim So_hoc_trinh_hoc_tap As Integer
        Try
            If Check_So_hoc_trinh_min Then
                For i = 0 To dtMonDK.Rows.Count - 1
                    So_hoc_trinh_hoc_tap += dtMonDK.Rows(i).Item("So_hoc_trinh")
                Next
                If So_hoc_trinh_hoc_tap < So_hoc_trinh_min Then
                    Thongbao("Bạn chưa đăng ký đủ số tín chỉ tối thiểu là: " + So_hoc_trinh_min.ToString, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Uses the first programme row of the subject to get one constraint: type 1 needs a grade of
    ''' at least 5 in the linked subject, type 2 needs any grade in it, type 3 needs it among the
    ''' registered rows. Any other type, or no linked subject, passes.
    ''' </summary>
    Private Function KiemTraRangBuoc(ByVal ID_mon As Integer, ByVal dtDiem As DataTable, ByVal dtCTDT As DataTable, ByVal dtMonDK As DataTable) As Boolean
        Dim i As Integer
        Dim ID_mon_rb As Integer
        Dim Loai_rang_buoc As Integer
        Dim Ten_mon_rb As String = ""
        Try
            'hien thi thong tin rang buoc tu du lieu chuong trinh dao tao
            For i = 0 To dtCTDT.Rows.Count - 1
                If dtCTDT.Rows(i).Item("ID_mon") = ID_mon Then
                    ' Empty linked-subject or type values become 0 through the "0" prefix, and 0
                    ' means no constraint.
                    ID_mon_rb = CInt("0" + dtCTDT.Rows(i).Item("ID_mon_rb").ToString)
                    Loai_rang_buoc = CInt("0" + dtCTDT.Rows(i).Item("Loai_rang_buoc").ToString)
                    Ten_mon_rb = dtCTDT.Rows(i).Item("Ten_mon_rb").ToString
                    Exit For
                End If
            Next
            If ID_mon_rb > 0 Then
                Select Case Loai_rang_buoc
                    Case 1
                        'Kiem tra mon rang buoc hoc truoc
                        If DiemMonRangBuoc(ID_mon_rb, dtDiem) < 5 Then
                            Thongbao("Điều kiện Tiên quyết: Để đăng ký được học phần này, bạn phải đăng ký học phần " + Ten_mon_rb + " và có điểm TBCMH >=5", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            Return False
                        End If
                    Case 2
                        'Kiem tra mon bat buoc phai dang ky truoc
                        If DiemMonRangBuoc(ID_mon_rb, dtDiem) = -1 Then
                            Thongbao("Điều kiện học trước: Để đăng ký được học phần này, bạn phải đăng ký học phần " + Ten_mon_rb + " có điểm TBCMH>=0", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            Return False
                        End If
                    Case 3
                        'Kiem tra mon bat buoc phai song hanh voi mon nay
                        If ExistMonSongHanh(ID_mon_rb, dtMonDK) = False Then
                            Thongbao("Điều kiện song hành: Để đăng ký được học phần này, bạn phải đăng ký học phần " + Ten_mon_rb, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            Return False
                        End If
                End Select
            End If
            Return True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Limits how many subjects of one elective group may be registered. Example: a quota of 2 with
    ''' 2 already registered rejects a third. Group 0 is not checked, and a group missing from
    ''' dtNhomTuChon leaves the quota at 0, which lets the candidate pass.
    ''' </summary>
    Private Function KiemTraNhomTuChon(ByVal Nhom_tu_chon As Integer, ByVal dtNhomTuChon As DataTable, ByVal dtMonDK As DataTable) As Boolean
        Dim i As Integer
        Dim So_mon_tu_chon As Integer = 0
        Dim So_mon_dang_ky As Integer = 0
        Dim So_mon_dang_ky_nts As Integer = 0
        Try
            If Nhom_tu_chon > 0 Then
                For i = 0 To dtNhomTuChon.Rows.Count - 1
                    If dtNhomTuChon.Rows(i).Item("Nhom_tu_chon") = Nhom_tu_chon Then
                        So_mon_dang_ky = dtNhomTuChon.Rows(i).Item("So_mon_dang_ky")
                        So_mon_tu_chon = dtNhomTuChon.Rows(i).Item("So_mon_tu_chon")
                        Exit For
                    End If
                Next
                For i = 0 To dtMonDK.Rows.Count - 1
                    If dtMonDK.Rows(i).Item("Nhom_tu_chon") = Nhom_tu_chon Then
                        So_mon_dang_ky_nts += 1
                    End If
                Next
                ' The check runs before the candidate is added, so reaching the quota already
                ' blocks the next subject.
                If So_mon_dang_ky_nts > 0 And So_mon_dang_ky > 0 And So_mon_dang_ky_nts >= So_mon_dang_ky Then
                    Thongbao("Bạn chỉ được đăng ký " + So_mon_dang_ky.ToString + " học phần trong tổng số " + So_mon_tu_chon.ToString + " tự chọn", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Returns the TBCMH of the first grade row of the subject, or -1 when it has none. The value
    ''' is converted to Integer on return, so 4.6 becomes 5 and passes the type 1 test.
    ''' </summary>
    Private Function DiemMonRangBuoc(ByVal ID_mon_rb As Integer, ByVal dtDiem As DataTable) As Integer
        Dim i As Integer
        Try
            For i = 0 To dtDiem.Rows.Count - 1
                If dtDiem.Rows(i).Item("ID_mon") = ID_mon_rb Then
                    Return dtDiem.Rows(i).Item("TBCMH")
                End If
            Next
            Return -1
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' True when the subject already appears among the registered rows.
    ''' </summary>
    Private Function ExistMonSongHanh(ByVal ID_mon As Integer, ByVal dtMonDK As DataTable) As Boolean
        Dim i As Integer
        Try
            For i = 0 To dtMonDK.Rows.Count - 1
                If dtMonDK.Rows(i).Item("ID_mon") = ID_mon Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Function
        End Try
    End Function
#End Region
#Region "Hàm update dữ liệu thời gian"
    ''' <summary>
    ''' Adds the Ten_lop_tc, Thoi_gian and Ten_phong columns and fills them for each class row from
    ''' its timetable rows. The table must not have these columns yet, or Columns.Add throws and the
    ''' Catch leaves every row unfilled.
    ''' </summary>
    Private Sub UpDateThoiGian(ByVal dtLop As DataTable, ByVal dtTKB As DataTable)
        Try
            Dim ngay_hoc, tuan_hoc As String
            Dim i, j As Integer
            Dim thoi_gian, phong_hoc As String
            thoi_gian = ""
            phong_hoc = ""
            dtLop.Columns.Add("Ten_lop_tc", GetType(String))
            dtLop.Columns.Add("Thoi_gian", GetType(String))
            dtLop.Columns.Add("Ten_phong", GetType(String))
            For i = 0 To dtLop.Rows.Count - 1
                If dtLop.Rows(i).Item("ID_lop_lt") = 0 Then
                    ' Example: Ky_hieu_lop_tc "ABC" with STT_lop 3 gives "ABC (N03)"; with a
                    ' linked class, STT_lop_lt 2 and STT_lop 11 give "ABC (N02.TH11)". Numbers
                    ' below 10 get a leading zero.
                    dtLop.Rows(i).Item("Ten_lop_tc") = dtLop.Rows(i).Item("Ky_hieu_lop_tc") + " (N" + IIf(dtLop.Rows(i).Item("STT_lop") > 9, dtLop.Rows(i).Item("STT_lop").ToString, "0" + dtLop.Rows(i).Item("STT_lop").ToString) + ")"
                Else
                    dtLop.Rows(i).Item("Ten_lop_tc") = dtLop.Rows(i).Item("Ky_hieu_lop_tc") + " (N" + IIf(dtLop.Rows(i).Item("STT_lop_lt") > 9, dtLop.Rows(i).Item("STT_lop_lt").ToString, "0" + dtLop.Rows(i).Item("STT_lop_lt").ToString) + ".TH" + IIf(dtLop.Rows(i).Item("STT_lop") > 9, dtLop.Rows(i).Item("STT_lop").ToString, "0" + dtLop.Rows(i).Item("STT_lop").ToString) + ")"
                End If
                thoi_gian = ""
                phong_hoc = ""
                For j = 0 To dtTKB.Rows.Count - 1
                    If dtLop.Rows(i).Item("ID_lop_tc") = dtTKB.Rows(j).Item("ID_lop_tc") Then
                        ' Slots with a negative period are left out of the schedule and the room
                        ' list.
                        If dtTKB.Rows(j).Item("tiet") >= 0 Then
                            If thoi_gian = "" Then
                                ' The date range is taken from the first slot only and ends with
                                ' "-" before the slot lines.
                                thoi_gian = (Format(dtTKB.Rows(j).Item("Tu_ngay"), "dd/MM/yy")).ToString + "-" + (Format(dtTKB.Rows(j).Item("Den_ngay"), "dd/MM/yy")).ToString + "-"
                            End If
                            ' Days 0 to 5 are printed as Thứ 2 to Thứ 7, and higher days as Chủ
                            ' nhật. Periods are stored from 0: tiet 3 with So_tiet 2 prints
                            ' "(T4-5)".
                            If dtTKB.Rows(j).Item("thu") <= 5 Then
                                thoi_gian += vbCrLf + "Thứ " + (dtTKB.Rows(j).Item("thu") + 2).ToString + "(T" + (dtTKB.Rows(j).Item("tiet") + 1).ToString + "-" + (dtTKB.Rows(j).Item("tiet") + dtTKB.Rows(j).Item("So_tiet")).ToString + ")"
                            Else
                                thoi_gian += vbCrLf + "Chủ nhật(T" + (dtTKB.Rows(j).Item("tiet") + 1).ToString + "-" + (dtTKB.Rows(j).Item("tiet") + dtTKB.Rows(j).Item("So_tiet")).ToString + ")"
                            End If

                            If phong_hoc = "" Then
                                ' For an empty room name IndexOf returns 0, so phong_hoc stays
                                ' empty and the next slot can set it.
                                If phong_hoc.IndexOf(dtTKB.Rows(j).Item("Ten_phong").ToString) < 0 Then
                                    phong_hoc = dtTKB.Rows(j).Item("Ten_phong").ToString
                                End If
                            Else
                                ' A room is left out when it is already one of the listed rooms,
                                ' so a room repeated over several slots appears once.
                                If Array.IndexOf(phong_hoc.Split(New String() {vbCrLf}, StringSplitOptions.None), dtTKB.Rows(j).Item("Ten_phong").ToString) < 0 Then
                                    phong_hoc += vbCrLf + dtTKB.Rows(j).Item("Ten_phong").ToString
                                End If

                            End If
                        End If
                    End If
                Next
                ' A class with no usable slots gets empty schedule and room text.
                dtLop.Rows(i).Item("Thoi_gian") = thoi_gian
                dtLop.Rows(i).Item("Ten_phong") = phong_hoc
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Moves each timetable row of class ID_lop_tc from dtTKB1 to dtTKB2. Copying ItemArray needs
    ''' both tables to have the same column layout.
    ''' </summary>
    Private Sub UpDateTableTKB(ByVal ID_lop_tc As Integer, ByVal dtTKB1 As DataTable, ByVal dtTKB2 As DataTable)
        Try
            Dim i As Integer
            ' Walks backwards because RemoveAt shifts the rows after the removed one.
            For i = dtTKB1.Rows.Count - 1 To 0 Step -1
                If dtTKB1.Rows(i).Item("ID_lop_tc") = ID_lop_tc Then
                    Dim drNew As DataRow = dtTKB2.NewRow
                    drNew.ItemArray = dtTKB1.Rows(i).ItemArray
                    dtTKB2.Rows.Add(drNew)
                    dtTKB1.Rows.RemoveAt(i)
                End If
            Next
            ' Commits the removals in the source table.
            dtTKB1.AcceptChanges()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Reloads the current student's registered classes and timetable for Ky_dang_ky, decorates
    ''' them, binds them to the chosen-class grid and recomputes the totals used when printing. An
    ''' exception is reported and the previous totals stay in place.
    ''' </summary>
    Private Sub LoadDangKy()
        Try
            Dim objPortal As New ESS.Bussines.PortalDangKyLopTinChi_Bussines
            dtLopDaDK = objPortal.DanhSachLopDaDangKy(ID_sv, Ky_dang_ky, "")
            dtTKBLopDaDK = objPortal.TKBLopDaDangKy(ID_sv, Ky_dang_ky, "")
            UpDateThoiGian(dtLopDaDK, dtTKBLopDaDK)
            ' The grid shows the rows ordered by class id.
            dtLopDaDK.DefaultView.Sort = "ID_lop_tc"
            grcDanhSachChon.DataSource = dtLopDaDK
            TinhHocPhanDangKy(dtLopDaDK)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

#Region "HÀM LOAD DỮ LIỆU TRẢ VỀ"
    ''' <summary>
    ''' Builds one student's slip table for batch printing. It loads and decorates the rows like
    ''' LoadDangKy, adds the slip columns and writes the student's details and totals into every
    ''' row. It has no Try, so errors reach the caller's Catch. The table is also stored in
    ''' dtLopDaDK and bound to the chosen-class grid.
    ''' </summary>
    Private Function LoadSinhVienDangKy(ByVal ID_sv As Integer, ByVal Ma_sv As String, ByVal Ho_ten As String, ByVal Chuyen_nganh As String, ByVal Ten_khoa As String) As DataTable
        Dim objPortal As New ESS.Bussines.PortalDangKyLopTinChi_Bussines
        dtLopDaDK = objPortal.DanhSachLopDaDangKy(ID_sv, Ky_dang_ky, "")
        dtTKBLopDaDK = objPortal.TKBLopDaDangKy(ID_sv, Ky_dang_ky, "")
        UpDateThoiGian(dtLopDaDK, dtTKBLopDaDK)
        grcDanhSachChon.DataSource = dtLopDaDK
        ' Must run before the loop, which copies the mSo_mon, mSo_hoc_trinh and mSo_tien_nop
        ' values it sets.
        TinhHocPhanDangKy(dtLopDaDK)
        'them cot du lieu
        dtLopDaDK.Columns.Add("Ho_ten_sv")
        dtLopDaDK.Columns.Add("Ma_sv")
        dtLopDaDK.Columns.Add("Chuyen_nganh")
        dtLopDaDK.Columns.Add("Ten_khoa")
        dtLopDaDK.Columns.Add("So_HP")
        dtLopDaDK.Columns.Add("So_TC")
        dtLopDaDK.Columns.Add("Hoc_phi")
        dtLopDaDK.Columns.Add("Ten_lop")
        For i As Integer = 0 To dtLopDaDK.Rows.Count - 1
            dtLopDaDK.Rows(i).Item("Ho_ten_sv") = Ho_ten
            dtLopDaDK.Rows(i).Item("Ma_sv") = Ma_sv
            dtLopDaDK.Rows(i).Item("Chuyen_nganh") = Chuyen_nganh
            dtLopDaDK.Rows(i).Item("Ten_khoa") = Ten_khoa
            dtLopDaDK.Rows(i).Item("So_HP") = mSo_mon
            dtLopDaDK.Rows(i).Item("So_TC") = mSo_hoc_trinh
            dtLopDaDK.Rows(i).Item("Hoc_phi") = mSo_tien_nop
            dtLopDaDK.Rows(i).Item("Ten_lop") = mTen_lop
        Next
        Return dtLopDaDK
    End Function
#End Region
#Region "Sinh vien dang ky lop"


    ''' <summary>
    ''' Fills the class tree and then enables the toolbar handler through Loader.
    ''' </summary>
    Private Sub lorlaVia_DangKyLopTinChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            TreeViewLop1.HienThi_ESSTreeView(-1)
            Loader = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region
#Region "Champ thoi khoa bieu"
    ''' <summary>
    ''' Binds the students of the classes selected in the tree to a read-only view, which
    ''' cmdPrintAll later iterates, and shows their count in the grid caption.
    ''' </summary>
    Private Sub trvLop_Select() Handles TreeViewLop1.TreeNodeSelected_
        If TreeViewLop1.ID_lop_list Is Nothing Then Exit Sub
        Dim LIst_id_lop As String = TreeViewLop1.ID_lop_list
        Dim tblBussines As New ESS.Bussines.DanhSachSinhVien_Bussines(LIst_id_lop, False)
        Dim dv As DataView = tblBussines.Danh_sach_sinh_vien().DefaultView
        Dim So_sv_nam As Integer = tblBussines.So_sv_nam(False)
        Dim So_sv_nu As Integer = tblBussines.So_sv_nu(False)
        dv.AllowDelete = False
        dv.AllowEdit = False
        dv.AllowNew = False
        grcDanhSach.DataSource = dv
        grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN " + dv.Count.ToString
    End Sub

    ''' <summary>
    ''' Fills the form with a vertical gradient between the two background colours and releases the
    ''' brush afterwards.
    ''' </summary>
    Private Sub lorlaVia_DangKyLopTinChi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim H_Brush As System.Drawing.Brush
        H_Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(H_Brush, 0, 0, Me.Width, Me.Height)
        H_Brush.Dispose()
    End Sub
#End Region


#Region "Sinh vien"
    ''' <summary>
    ''' Handles both TextChanged and Leave, so the lookup runs on each keystroke and again on
    ''' leaving the box. ID_sv is overwritten even when no student matches, but data loads only for
    ''' a known student and a chosen term.
    ''' </summary>
    Private Sub txtMa_sv_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMa_sv.TextChanged, txtMa_sv.Leave
        Try
            If txtMa_sv.Text = "" Then
                Exit Sub
            End If
            Dim ban_lam_viec As New ESS.Bussines.HoSo_Bussines
            ID_sv = ban_lam_viec.GetID_SV(txtMa_sv.Text)
            If Ky_dang_ky > 0 And ID_sv > 0 Then
                objSV = (New ESS.Bussines.ThongTinSinhVien_Bussines(ID_sv, False)).ESSThongTinSinhVien
                mTen_khoa = objSV.Ten_khoa
                mHo_ten = objSV.Ho_ten
                LoadDangKy()
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints the registration slip of the student on screen from a copy of the chosen-class grid's
    ''' rows, so the bound table is not changed. Slip columns are added only when missing, because a
    ''' batch print may already have added them to the bound table.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim dt As DataTable
        Dim dv As DataView
        Cursor = Cursors.WaitCursor
        Try
            If grvDanhSachChon.RowCount < 0 Then Exit Sub
            dv = grvDanhSachChon.DataSource
            Dim Ky_bao_cao As String = ""
            Ky_bao_cao = "KỲ ĐĂNG KÝ: " + EssToolBarTC1.cmbKy_dang_ky.ComboBox.Text.ToUpper
            If dv.Count > 0 Then
                ' ToTable keeps the view's order and filter, and Copy detaches the rows from the
                ' grid.
                dt = dv.ToTable.Copy
                For Each c As String In New String() {"Ho_ten_sv", "Ma_sv", "Chuyen_nganh", "Ten_khoa", "So_HP", "So_TC", "Hoc_phi"}
                    If Not dt.Columns.Contains(c) Then dt.Columns.Add(c)
                Next
                For i As Integer = 0 To dt.Rows.Count - 1
                    dt.Rows(i).Item("Ho_ten_sv") = mHo_ten
                    dt.Rows(i).Item("Ma_sv") = txtMa_sv.Text
                    ' The field of study comes from the toolbar's selected text, not from the
                    ' student record.
                    dt.Rows(i).Item("Chuyen_nganh") = EssToolBarTC1.cmbID_chuyen_nganh.ComboBox.Text.Trim
                    dt.Rows(i).Item("Ten_khoa") = mTen_khoa
                    dt.Rows(i).Item("So_HP") = mSo_mon
                    dt.Rows(i).Item("So_TC") = mSo_hoc_trinh
                    dt.Rows(i).Item("Hoc_phi") = mSo_tien_nop
                Next
                Dim frmView As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptPLAN_PhieuDangKyHocPhan", dt.DefaultView, Ky_bao_cao, "", "", "", "", "", "", False)
                frmView.ShowDialog(False, Nothing)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Looks up the stored report by name and loads its layout from the ReportNote XML of the first
    ''' matching row, with the stored ReportName as the report to load. A missing row or an empty
    ''' note or name gives the "no report" message.
    ''' </summary>
    Private Function Report_show(ByRef c1r As C1Report, ByVal ReportName As String) As Boolean
        If ReportName = "" Then Report_show = False
        Dim ReportNote_ As String = "", TieuDeReport_ As String = ""
        Dim bsBaocao As New ESS.Bussines.ReportView_Bussines
        Dim tblBaocao As DataTable = bsBaocao.GetReport(ReportName)
        If tblBaocao.Rows.Count > 0 Then
            ReportNote_ = tblBaocao.Rows(0).Item("ReportNote")
            TieuDeReport_ = tblBaocao.Rows(0).Item("ReportName")
        End If
        If ReportNote_ <> "" And TieuDeReport_ <> "" Then
            If ReportNote_Load(c1r, ReportNote_, TieuDeReport_) Then
                Return True
            Else
                Thongbao("Báo cáo không hiển thị được", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
                Return False
            End If
        Else
            Thongbao("Không có báo cáo trong dữ liệu", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Parses the layout XML and loads the named report into c1r, passing its RecordSource back
    ''' through the ByRef parameter. Any exception is discarded and the function returns its default
    ''' False.
    ''' </summary>
    Public Function ReportNote_Load(ByRef c1r As C1Report, ByVal ReportNote As String, ByVal ReportName As String, Optional ByRef RecordSource As String = "") As Boolean
        If ReportNote = "" Or ReportName = "" Then Return False
        Dim xmlDoc As XmlDocument
        Try
            xmlDoc = New XmlDocument
            ' Without a resolver the parser does not fetch external DTDs or entities named in the
            ' XML.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.LoadXml(ReportNote)
            c1r.Load(xmlDoc, Trim(ReportName))
            RecordSource = c1r.DataSource.RecordSource
            Return True
        Catch ex As Exception
        End Try
    End Function
#End Region
#Region "Đăng ký hàng nhóm"

    ''' <summary>
    ''' Builds one slip per student in the student grid's view and opens them together in a single
    ''' report window. The eight ArrayLists get one entry per student in the same order, so entry i
    ''' of each belongs to student i. The member student fields are overwritten for each student in
    ''' turn, so after the loop they hold the last student's details.
    ''' </summary>
    Private Sub cmdPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintAll.Click
        Try
            Dim dtTable As DataTable
            Dim dv As DataView = grvDanhSach.DataSource
            Dim dtSourcex As Object
            Dim Field_groups As String = ""
            Dim Title As String = ""
            Dim Search_string As String = ""
            Dim Note_footer As String = ""
            Dim tieu_de_bao_cao As String = ""
            Dim aTitle As String = ""
            Dim aSearch As String = ""
            Dim aNote As String = ""
            Dim aView As String = ""
            Dim tenTieuDeBaoCao As String = ""
            Dim aTitleChitiet As String = ""
            Dim aSearchChitiet As String = ""
            Dim aViewChitiet As String = ""
            Dim tenTieuDeBaoCaoChitiet As String = ""
            Dim SourceObject As New ArrayList
            Dim VisibleObject As New ArrayList
            Dim TitleObject As New ArrayList
            Dim SearchObject As New ArrayList
            Dim NoteObject As New ArrayList
            Dim HeaderObject As New ArrayList
            Dim FooterObject As New ArrayList
            Dim GroupFieldObject As New ArrayList
            Title = "KỲ ĐĂNG KÝ: " + EssToolBarTC1.cmbKy_dang_ky.ComboBox.Text.ToUpper
            For i As Integer = 0 To dv.Count - 1
                objSV = (New ESS.Bussines.ThongTinSinhVien_Bussines(CInt(dv(i).Item("ID_sv")), False)).ESSThongTinSinhVien
                mTen_khoa = objSV.Ten_khoa
                mHo_ten = objSV.Ho_ten
                mMa_sv = objSV.Ma_sv
                mTen_khoa = objSV.Ten_khoa
                mChuyen_nganh = objSV.Chuyen_nganh
                ' Example: Khoa_hoc 15 and Ten_lop "X" give "CQ15/X".
                mTen_lop = "CQ" & objSV.Khoa_hoc & "/" & objSV.Ten_lop
                Dim dtDiem As New DataTable
                dtTable = LoadSinhVienDangKy(CInt(dv(i).Item("ID_sv")), mMa_sv, mHo_ten, mChuyen_nganh, mTen_khoa)
                ' Each student's rows come from a newly loaded table, so the views stay separate.
                SourceObject.Add(dtTable.DefaultView)

                TitleObject.Add(Title)
                SearchObject.Add(Search_string)
                VisibleObject.Add("")
                HeaderObject.Add("")
                FooterObject.Add("")
                NoteObject.Add(Note_footer)
                GroupFieldObject.Add("")
            Next
            If SourceObject.Count > 0 Then
                Dim frmView As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptPLAN_PhieuDangKyHocPhan", SourceObject, TitleObject, SearchObject, VisibleObject, HeaderObject, FooterObject, GroupFieldObject, NoteObject, False)
                frmView.ShowDialog(False, Nothing)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Reads a count table for the system and intake chosen in the tree and adds two header
    ''' columns, filled on the first row from the user's report header settings or left empty. An
    ''' empty count table throws at Rows(0), and the empty Catch discards the error, so no report
    ''' opens.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim tblBussines As ESS.Bussines.TongHopThongKe_Bussines = New ESS.Bussines.TongHopThongKe_Bussines
            Dim tbl As DataTable
            Dim ID_he As Integer = 0
            ID_he = TreeViewLop1.ID_he
            Dim Khoa_hoc As Integer = 0
            Khoa_hoc = TreeViewLop1.Khoa_hoc
            tbl = tblBussines.ThongKe_SoLuong_SV(ID_he, Khoa_hoc)

            Dim bsBaoCaoTieuDe As New ESS.Bussines.BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
            tbl.Columns.Add("Tieu_de_ten_bo")
            tbl.Columns.Add("Tieu_de_Ten_truong")
            If bsBaoCaoTieuDe.Count > 0 Then
                tbl.Rows(0).Item("Tieu_de_ten_bo") = bsBaoCaoTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_ten_bo
                tbl.Rows(0).Item("Tieu_de_Ten_truong") = bsBaoCaoTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_Ten_truong
            Else
                tbl.Rows(0).Item("Tieu_de_ten_bo") = ""
                tbl.Rows(0).Item("Tieu_de_Ten_truong") = ""
            End If
            Dim FrX As New lorlaVia_XemBaoCao
            Call FrX.ShowDialog("SoBanGiao_PhieuDangKy_HocPhan", tbl, "", "", "", "")
        Catch ex As Exception
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Opens the search dialog; a Tag of 1 means a student was chosen. Setting txtMa_sv.Text raises
    ''' TextChanged, which can load the registrations already, before LoadDangKy runs here.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Using frmSearch As New lorlaVia_TimKiemSinhVien
                frmSearch.ShowDialog()
                If frmSearch.Tag = 1 Then
                    ID_sv = frmSearch.mID_sv
                    If ID_sv > 0 Then
                        objSV = (New ESS.Bussines.ThongTinSinhVien_Bussines(ID_sv, False)).ESSThongTinSinhVien
                        txtMa_sv.Text = objSV.Ma_sv
                        mTen_khoa = objSV.Ten_khoa
                        LoadDangKy()
                    Else
                        Thongbao("Không tìm thấy sinh viên này, nhập lại mã khác", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                End If
            End Using
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' A term change reloads the current student, but only after the form has loaded and once a
    ''' student is known.
    ''' </summary>
    Private Sub EssToolBarTC1_ToolBarSelected_() Handles EssToolBarTC1.ToolBarSelected_
        Try
            If Loader Then
                Ky_dang_ky = EssToolBarTC1.Ky_dang_ky
                If ID_sv > 0 And Ky_dang_ky > 0 Then
                    objSV = (New ESS.Bussines.ThongTinSinhVien_Bussines(ID_sv, False)).ESSThongTinSinhVien
                    LoadDangKy()
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the focused student's details and registrations. As in the search handler, setting
    ''' txtMa_sv.Text triggers the TextChanged lookup before LoadDangKy runs here.
    ''' </summary>
    Private Sub grvDanhSach_SelectionChanged(ByVal sender As System.Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles grvDanhSach.SelectionChanged
        If grvDanhSach.GetFocusedDataRow() Is Nothing Then Exit Sub
        Dim idsv As Integer = 0
        idsv = grvDanhSach.GetFocusedDataRow().Item("ID_sv")
        mMa_sv = grvDanhSach.GetFocusedDataRow().Item("Ma_sv")
        If idsv > 0 Then
            objSV = (New ESS.Bussines.ThongTinSinhVien_Bussines(idsv, False)).ESSThongTinSinhVien
            txtMa_sv.Text = objSV.Ma_sv
            mTen_khoa = objSV.Ten_khoa
            mHo_ten = objSV.Ho_ten
            mMa_sv = objSV.Ma_sv
            mTen_khoa = objSV.Ten_khoa
            mChuyen_nganh = objSV.Chuyen_nganh
            mTen_lop = "CQ" & objSV.Khoa_hoc & "/" & objSV.Ten_lop
            LoadDangKy()
        Else
            Thongbao("Không tìm thấy sinh viên này, nhập lại mã khác", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

End Class
