Imports ESSConnect

Namespace B
    ''' <summary>
    ''' Rows the exam tests add: a programme, faculty and class with students, a registration period
    ''' of a term (Nam_hoc) holding a subject, and that subject's exam with its students.
    ''' </summary>
    Friend Class DuLieuThi
        ''' <summary>
        ''' All set once in the constructor, in the order the rows depend on each other.
        ''' </summary>
        Public ReadOnly ID_he, ID_khoa, ID_dt, ID_lop, Ky_dang_ky As Integer
        ''' <summary>
        ''' A "T" plus a random number from 100000 to 999998 (Next excludes the upper bound), so
        ''' that the rows of each instance have their own codes and names.
        ''' </summary>
        Public ReadOnly Ma As String = "T" & New Random().Next(100000, 999999)
        Public ReadOnly Nam_hoc As String

        Public Sub New(ByVal Nam_hoc As String)
            ' The application is set up before any row is written or screen opened.
            CalviNo.Start.KhoiTao()
            CalviNo.mdlMsg.TuDongTraLoi = MsgBoxResult.Yes
            Me.Nam_hoc = Nam_hoc
            ID_he = Connect.Insert("INSERT INTO STU_He (Ma_he, Ten_he) VALUES (?, ?)", Ma, "Hệ " & Ma)
            ID_khoa = Connect.Insert("INSERT INTO STU_Khoa (Ma_khoa, Ten_khoa) VALUES (?, ?)", Ma, "Khoa " & Ma)
            Dim ID_chuyen_nganh As Integer = Connect.Insert("INSERT INTO STU_ChuyenNganh (Ma_chuyen_nganh, Chuyen_nganh) VALUES (?, ?)", Ma, "CN " & Ma)
            ' The curriculum needs the programme and faculty IDs, and the class below needs the
            ' curriculum and specialisation, so these inserts must stay in this order; cohort 60
            ' is used for both.
            ID_dt = Connect.Insert("INSERT INTO PLAN_ChuongTrinhDaoTao (ID_he, ID_khoa, Khoa_hoc, So_ky_hoc) VALUES (?, ?, 60, 8)", ID_he, ID_khoa)
            ID_lop = Connect.Insert("INSERT INTO STU_Lop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, ID_dt) VALUES (?, ?, ?, 60, ?, ?)", "Lớp " & Ma, ID_he, ID_khoa, ID_chuyen_nganh, ID_dt)
            ' Registration period of round 1, term 1 of the given year, with Ky_phu 0.
            Ky_dang_ky = Connect.Insert("INSERT INTO PLAN_HocKyDangKy_TC (Dot, Hoc_ky, Nam_hoc, Ky_phu) VALUES (1, 1, ?, 0)", Nam_hoc)
        End Sub

        Public Function SinhVien(ByVal Ten As String) As Integer
            ' Student code d.Ma plus the name, full name "Nguyễn " plus the name, and a fixed
            ' birth date; the student is then put into the class.
            Dim id As Integer = Connect.Insert("INSERT INTO STU_HoSoSinhVien (Ma_sv, Ho_ten, Ten, Ngay_sinh) VALUES (?, ?, ?, '2002-03-05')", Ma & Ten, "Nguyễn " & Ten, Ten)
            Connect.ExecuteSql("INSERT INTO STU_DanhSach (ID_sv, ID_lop) VALUES (?, ?)", id, ID_lop)
            Return id
        End Function

        ''' <summary>A subject of the curriculum, offered in the period to the programme.</summary>
        Public Function Mon(ByVal Ky_hieu As String, ByVal So_tc As Integer) As Integer
            ' Each step feeds the next: the subject, its curriculum entry in term 1 with So_tc
            ' credits, its offering in the period, and that offering's scope for the programme and
            ' faculty; the MARK_MonHoc ID is returned, not the offering's.
            Dim id As Integer = Connect.Insert("INSERT INTO MARK_MonHoc (Ky_hieu, Ten_mon) VALUES (?, ?)", Ma & Ky_hieu, "Môn " & Ky_hieu)
            Connect.ExecuteSql("INSERT INTO PLAN_ChuongTrinhDaoTaoChiTiet (ID_dt, ID_mon, Ky_thu, So_hoc_trinh) VALUES (?, ?, 1, ?)", ID_dt, id, So_tc)
            Dim ID_mon_tc As Integer = Connect.Insert("INSERT INTO PLAN_MonTinChi_TC (Ky_dang_ky, ID_mon) VALUES (?, ?)", Ky_dang_ky, id)
            Connect.ExecuteSql("INSERT INTO PLAN_PhamViDangKy_TC (ID_mon_tc, ID_he, ID_khoa) VALUES (?, ?, ?)", ID_mon_tc, ID_he, ID_khoa)
            Return id
        End Function

        ''' <summary>The subject's exam (attempt 1, round Dot_thi) with the students, numbered in order.</summary>
        Public Function Thi(ByVal ID_mon As Integer, ByVal Dot_thi As Integer, ByVal ParamArray dsSV() As Integer) As Integer
            ' The exam is tied to the period, term 1, the year, programme, faculty and subject,
            ' attempt 1, with a fixed date, time and session.
            Dim id As Integer = Connect.Insert("INSERT INTO MARK_ToChucThi_TC (Ky_dang_ky, Hoc_ky, Nam_hoc, ID_he, ID_khoa, ID_mon, Lan_thi, Dot_thi, Ngay_thi, Gio_thi, Buoi, CaThi)" &
                                               " VALUES (?, 1, ?, ?, ?, ?, 1, ?, '2020-01-10', '7h30', 'Sáng', '1')", Ky_dang_ky, Nam_hoc, ID_he, ID_khoa, ID_mon, Dot_thi)
            For i As Integer = 0 To dsSV.Length - 1
                ' Candidate numbers follow the argument order: three students get 1, 2 and 3; with
                ' no students the exam is created empty.
                Connect.ExecuteSql("INSERT INTO MARK_ToChucThiChiTiet_TC (ID_thi, ID_sv, So_bao_danh) VALUES (?, ?, ?)", id, dsSV(i), i + 1)
            Next
            Return id
        End Function

        ''' <summary>Runs fn on the first shown form of type T while the caller's modal dialog is open.</summary>
        Public Shared Function KhiMo(Of T As Form)(ByVal fn As Action(Of T)) As Timer
            Dim xong As Boolean = False
            ' A Windows Forms timer ticks on the message loop, which a modal ShowDialog keeps
            ' running, so the tick can reach the dialog while the caller is blocked.
            Dim tm As New Timer With {.Interval = 50}
            AddHandler tm.Tick, Sub()
                                    Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault
                                    ' The form must exist and be visible; xong keeps a later tick
                                    ' from running fn again.
                                    If xong OrElse f Is Nothing OrElse Not f.Visible Then Exit Sub
                                    xong = True
                                    ' Stopped and marked done before fn runs, because fn may open
                                    ' a modal dialog of its own, whose loop would otherwise let
                                    ' further ticks call fn again.
                                    tm.Stop()
                                    fn(f)
                                End Sub
            tm.Start()
            ' The timer is returned so the caller can stop it if the form never appears; until
            ' then it keeps polling.
            Return tm
        End Function

        ''' <summary>The newest spreadsheet the export wrote to the temp folder after Tu_luc.</summary>
        Public Shared Function FileXuat(ByVal Tu_luc As Date, ByVal Mau As String) As String
            ' Lists files in the temp folder matching the pattern Mau and keeps those written at
            ' or after Tu_luc; the first of these in GetFiles order is returned, or Nothing if
            ' none match.
            Return IO.Directory.GetFiles(IO.Path.GetTempPath(), Mau).Where(Function(f) IO.File.GetLastWriteTime(f) >= Tu_luc).FirstOrDefault
        End Function
    End Class
End Namespace
