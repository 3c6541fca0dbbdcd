Public Class frmEdu_TieuChiXetLenLop
    ''' <summary>
    ''' The access setup for cmdSave runs before any values are loaded. Any exception from the
    ''' parameter reader is rethrown, so it leaves this handler and the form's remaining controls
    ''' keep their designer state.
    ''' </summary>
    Private Sub frmEdu_TieuChiXetLenLop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Phân quyền sử dụng
        Call SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)
        ' Cập nhật dữ liệu lên Form
        Call Doc_tham_so_Xet_ket_qua_hoc_tap()
    End Sub

#Region "ĐỌC THAM SỐ XÉT KẾT QUẢ HỌC TẬP"
    ''' <summary>
    ''' Each rule pairs a threshold with an Active flag. The reader below overwrites both from
    ''' storage on load, so these initial values last only until that read reaches them, or for good
    ''' if an earlier read throws.
    ''' </summary>
    Private NamXet_TBCHT As Double = 1.1
    Private NamXet_TBCHT_Active As Boolean = False
    Private KyDau_TBCTL As Double = 0.8
    Private KyDau_TBCTL_Active As Boolean = False
    Private KyBatKy_TBCTL As Double = 1
    Private KyBatKy_TBCTL_Active As Boolean = False
    Private HaiKyLienTiep_TBCTL As Double = 1.1
    Private KyBatKy_TBCHT_Active As Boolean = False
    Private KyBatKy_TBCHT As Double = 0
    Private KyBatKy_TBCHT10_Active As Boolean = False
    Private KyBatKy_TBCHT10 As Double = 0
    Private HaiKyLienTiep_TBCTL_Active As Boolean = False
    Private NamDau_TBCTL As Double = 1.2
    Private NamDau_TBCTL_Active As Boolean = False
    Private NamThu2_TBCTL As Double = 1.4
    Private NamThu2_TBCTL_Active As Boolean = False
    Private NamThu3_TBCTL As Double = 1.6
    Private NamThu3_TBCTL_Active As Boolean = False
    Private TuNamThu4_TBCTL As Double = 1.8
    Private TuNamThu4_TBCTL_Active As Boolean = False
    Private Lam_tron_TBCMH As Double = 0
    Private Lam_tron_TBCMH_Chung_chi As Double = 1
    ''' <summary>
    ''' This is Integer, unlike the other thresholds. Values assigned to it from storage or from
    ''' text are converted to a whole number implicitly.
    ''' </summary>
    Private So_tin_chi_DiemF As Integer = 24
    Private So_tin_chi_DiemF_Active As Boolean = False
    Private TBCMH_Mon_BatKy As Double = 0
    Private TBCMH_Mon_BatKy_Active As Boolean = False
    Private Lan_canh_bao As Double = 0
    Private Lan_canh_bao_Active As Boolean = False
    Private Ky_xet_chua_dang_ky As Integer = 0
    Private Ky_xet_chua_dang_ky_Active As Boolean = False
    ''' <summary>
    ''' This single business object serves every read on load and every write on save. All
    ''' parameters are addressed by string keys, and the keys must match between the two paths.
    ''' </summary>
    Private cls As New ESS.Bussines.ThamSoHeThong_Bussines
    ''' <summary>
    ''' Each parameter follows the same steps: read its value and its Active flag by key, then put
    ''' the flag into a checkbox and the value into a textbox. Assigning a Double to Text converts
    ''' it with the current culture, so 1.1 shows as "1,1" under a comma-decimal culture.
    ''' </summary>
    Private Sub Doc_tham_so_Xet_ket_qua_hoc_tap()
        Try
            ' Get value
            NamXet_TBCHT = cls.Doc_tham_so("NamXet_TBCHT")
            NamXet_TBCHT_Active = cls.Doc_tham_so_Active("NamXet_TBCHT")
            chkTBCHT_NamXet.Checked = NamXet_TBCHT_Active
            txtTBCHT_NamXet.Text = NamXet_TBCHT
            ' Get Value
            KyDau_TBCTL = cls.Doc_tham_so("KyDau_TBCTL")
            KyDau_TBCTL_Active = cls.Doc_tham_so_Active("KyDau_TBCTL")
            chkTBCHT_KyDau.Checked = KyDau_TBCTL_Active
            txtTBCHT_KyDau.Text = KyDau_TBCTL
            ' Get Value
            KyBatKy_TBCTL = cls.Doc_tham_so("KyBatKy_TBCTL")
            KyBatKy_TBCTL_Active = cls.Doc_tham_so_Active("KyBatKy_TBCTL")
            chkTBCHT_Ky_BK.Checked = KyBatKy_TBCTL_Active
            txtTBCHT_Ky_BK.Text = KyBatKy_TBCTL
            ' Get value
            KyBatKy_TBCHT_Active = cls.Doc_tham_so_Active("KyBatKy_TBCHT")
            KyBatKy_TBCHT = cls.Doc_tham_so("KyBatKy_TBCHT")
            chkTBCHT4.Checked = KyBatKy_TBCHT_Active
            txtTBCHT4.Text = KyBatKy_TBCHT
            ' Get value
            KyBatKy_TBCHT10_Active = cls.Doc_tham_so_Active("KyBatKy_TBCHT10")
            KyBatKy_TBCHT10 = cls.Doc_tham_so("KyBatKy_TBCHT10")
            chkTBCHT10.Checked = KyBatKy_TBCHT10_Active
            txtTBCHT10.Text = KyBatKy_TBCHT10
            'Get value
            HaiKyLienTiep_TBCTL = cls.Doc_tham_so("2KyLienTiep_TBCTL")
            HaiKyLienTiep_TBCTL_Active = cls.Doc_tham_so_Active("2KyLienTiep_TBCTL")
            chkTBCHT_2Ky.Checked = HaiKyLienTiep_TBCTL_Active
            txtTBCHT_2Ky.Text = HaiKyLienTiep_TBCTL
            ' Get value
            NamDau_TBCTL = cls.Doc_tham_so("NamDau_TBCTL")
            NamDau_TBCTL_Active = cls.Doc_tham_so_Active("NamDau_TBCTL")
            chkTBCTL_Nam1.Checked = NamDau_TBCTL_Active
            txtTBCTL_Nam1.Text = NamDau_TBCTL
            ' Get value
            NamThu2_TBCTL = cls.Doc_tham_so("NamThu2_TBCTL")
            NamThu2_TBCTL_Active = cls.Doc_tham_so_Active("NamThu2_TBCTL")
            chkTBCTL_Nam2.Checked = NamThu2_TBCTL_Active
            txtTBCTL_Nam2.Text = NamThu2_TBCTL
            ' Get value
            NamThu3_TBCTL = cls.Doc_tham_so("NamThu3_TBCTL")
            NamThu3_TBCTL_Active = cls.Doc_tham_so_Active("NamThu3_TBCTL")
            chkTBCTL_Nam3.Checked = NamThu3_TBCTL_Active
            txtTBCTL_Nam3.Text = NamThu3_TBCTL
            ' Get Value
            TuNamThu4_TBCTL = cls.Doc_tham_so("TuNamThu4_TBCTL")
            TuNamThu4_TBCTL_Active = cls.Doc_tham_so_Active("TuNamThu4_TBCTL")
            chkTBCTL_Nam4.Checked = TuNamThu4_TBCTL_Active
            txtTBCTL_Nam4.Text = TuNamThu4_TBCTL
            ' Get value
            So_tin_chi_DiemF = cls.Doc_tham_so("So_tin_chi_DiemF")
            So_tin_chi_DiemF_Active = cls.Doc_tham_so_Active("So_tin_chi_DiemF")
            chkSo_TC_F.Checked = So_tin_chi_DiemF_Active
            txtSo_TC_F.Text = So_tin_chi_DiemF
            ' Get value
            TBCMH_Mon_BatKy = cls.Doc_tham_so("TBCMH_Mon_BatKy")
            TBCMH_Mon_BatKy_Active = cls.Doc_tham_so_Active("TBCMH_Mon_BatKy")
            chkTBCMH.Checked = TBCMH_Mon_BatKy_Active
            txtTBCMH.Text = TBCMH_Mon_BatKy
            ' Get value
            Lan_canh_bao = cls.Doc_tham_so("Lan_canh_bao")
            Lan_canh_bao_Active = cls.Doc_tham_so_Active("Lan_canh_bao")
            chkLan_canh_bao.Checked = Lan_canh_bao_Active
            ' The warning count fills two textboxes. Only txtLan_canh_bao is validated and read
            ' back on save, so edits made in txtSo_lan_cho_phep are not stored.
            txtLan_canh_bao.Text = Lan_canh_bao
            txtSo_lan_cho_phep.Text = Lan_canh_bao
        Catch ex As Exception
            ' The caught exception is rethrown unchanged to the Load handler. Parameters after the
            ' one that failed are neither read nor displayed.
            Throw ex
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Closing here writes nothing, so any unsaved checkbox or textbox edits are discarded.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving works in two phases. First, every textbox in the list is checked. Only if all 13 pass
    ''' are the per-rule writes made through cls.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        For Each txt As Control In New Control() {txtTBCHT_NamXet, txtTBCHT_KyDau, txtTBCHT_Ky_BK, txtTBCHT4, txtTBCHT10, txtTBCHT_2Ky, txtTBCTL_Nam1, txtTBCTL_Nam2, txtTBCTL_Nam3, txtTBCTL_Nam4, txtSo_TC_F, txtTBCMH, txtLan_canh_bao}
            ' IsNumeric fails on empty or non-numeric text. For example, "abc" in txtTBCHT_KyDau
            ' shows the message, moves focus to that box and leaves the sub before any value or
            ' flag is written. Only the first failing box in list order is reported.
            If Not IsNumeric(txt.Text) Then
                mdlMsg.Thongbao("Giá trị nhập vào không hợp lệ, vui lòng nhập số!", MsgBoxStyle.Exclamation, "THÔNG BÁO", ContentAlignment.MiddleCenter)
                txt.Focus()
                Exit Sub
            End If
        Next
        ' Get value
        NamXet_TBCHT_Active = chkTBCHT_NamXet.Checked
        ' The text converts to Double by implicit conversion under the current culture. Text that
        ' does not parse is rejected above, before any rule in this sub is written.
        NamXet_TBCHT = txtTBCHT_NamXet.Text
        ' When a rule is checked, its value and flag are written together. When it is unchecked,
        ' only the flag is written, so the stored threshold stays as it was and an edit typed into
        ' that rule's textbox is not saved. Every rule below repeats this branch with its own key.
        If NamXet_TBCHT_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("NamXet_TBCHT", NamXet_TBCHT, NamXet_TBCHT_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("NamXet_TBCHT", NamXet_TBCHT_Active)
        End If

        KyDau_TBCTL_Active = chkTBCHT_KyDau.Checked
        KyDau_TBCTL = txtTBCHT_KyDau.Text

        If KyDau_TBCTL_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("KyDau_TBCTL", KyDau_TBCTL, KyDau_TBCTL_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("KyDau_TBCTL", KyDau_TBCTL_Active)
        End If

        KyBatKy_TBCTL_Active = chkTBCHT_Ky_BK.Checked
        KyBatKy_TBCTL = txtTBCHT_Ky_BK.Text

        If KyBatKy_TBCTL_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("KyBatKy_TBCTL", KyBatKy_TBCTL, KyBatKy_TBCTL_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("KyBatKy_TBCTL", KyBatKy_TBCTL_Active)
        End If

        ' The checkbox and textbox names here (chkTBCHT4, txtTBCHT4) do not follow the field name.
        ' The key "KyBatKy_TBCHT" ties this pair to the value loaded into them.
        KyBatKy_TBCHT_Active = chkTBCHT4.Checked
        KyBatKy_TBCHT = txtTBCHT4.Text

        If KyBatKy_TBCHT_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("KyBatKy_TBCHT", KyBatKy_TBCHT, KyBatKy_TBCHT_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("KyBatKy_TBCHT", KyBatKy_TBCHT_Active)
        End If

        KyBatKy_TBCHT10_Active = chkTBCHT10.Checked
        KyBatKy_TBCHT10 = txtTBCHT10.Text

        If KyBatKy_TBCHT10_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("KyBatKy_TBCHT10", KyBatKy_TBCHT10, KyBatKy_TBCHT10_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("KyBatKy_TBCHT10", KyBatKy_TBCHT10_Active)
        End If

        ' The key "2KyLienTiep_TBCTL" must match the reader's key, or this rule would be saved
        ' under a different entry than the one it is loaded from.
        HaiKyLienTiep_TBCTL_Active = chkTBCHT_2Ky.Checked
        HaiKyLienTiep_TBCTL = txtTBCHT_2Ky.Text

        If HaiKyLienTiep_TBCTL_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("2KyLienTiep_TBCTL", HaiKyLienTiep_TBCTL, HaiKyLienTiep_TBCTL_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("2KyLienTiep_TBCTL", HaiKyLienTiep_TBCTL_Active)
        End If

        NamDau_TBCTL_Active = chkTBCTL_Nam1.Checked
        NamDau_TBCTL = txtTBCTL_Nam1.Text

        If NamDau_TBCTL_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("NamDau_TBCTL", NamDau_TBCTL, NamDau_TBCTL_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("NamDau_TBCTL", NamDau_TBCTL_Active)
        End If

        NamThu2_TBCTL_Active = chkTBCTL_Nam2.Checked
        NamThu2_TBCTL = txtTBCTL_Nam2.Text

        If NamThu2_TBCTL_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("NamThu2_TBCTL", NamThu2_TBCTL, NamThu2_TBCTL_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("NamThu2_TBCTL", NamThu2_TBCTL_Active)
        End If

        NamThu3_TBCTL_Active = chkTBCTL_Nam3.Checked
        NamThu3_TBCTL = txtTBCTL_Nam3.Text

        If NamThu3_TBCTL_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("NamThu3_TBCTL", NamThu3_TBCTL, NamThu3_TBCTL_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("NamThu3_TBCTL", NamThu3_TBCTL_Active)
        End If

        TuNamThu4_TBCTL_Active = chkTBCTL_Nam4.Checked
        TuNamThu4_TBCTL = txtTBCTL_Nam4.Text

        If TuNamThu4_TBCTL_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("TuNamThu4_TBCTL", TuNamThu4_TBCTL, TuNamThu4_TBCTL_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("TuNamThu4_TBCTL", TuNamThu4_TBCTL_Active)
        End If

        So_tin_chi_DiemF_Active = chkSo_TC_F.Checked
        ' The text is converted implicitly to Integer, and that conversion rounds half to even.
        ' For example, "24.5" stores 24 and "25.5" stores 26, while "24" stays 24. The form
        ' reloads the rounded value the next time it opens.
        So_tin_chi_DiemF = txtSo_TC_F.Text

        If So_tin_chi_DiemF_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("So_tin_chi_DiemF", So_tin_chi_DiemF, So_tin_chi_DiemF_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("So_tin_chi_DiemF", So_tin_chi_DiemF_Active)
        End If

        ' A blank line separates read from write in every other block. The missing one here does
        ' not change the steps.
        TBCMH_Mon_BatKy_Active = chkTBCMH.Checked
        TBCMH_Mon_BatKy = txtTBCMH.Text
        If TBCMH_Mon_BatKy_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("TBCMH_Mon_BatKy", TBCMH_Mon_BatKy, TBCMH_Mon_BatKy_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("TBCMH_Mon_BatKy", TBCMH_Mon_BatKy_Active)
        End If

        Lan_canh_bao_Active = chkLan_canh_bao.Checked
        Lan_canh_bao = txtLan_canh_bao.Text

        ' This is the last write. The writes run in sequence without a Try, so if one throws, the
        ' earlier rules stay written, the later ones are not, and the exception leaves the click
        ' handler.
        If Lan_canh_bao_Active Then
            cls.CapNhat_ESSThamSoHeThong_Value("Lan_canh_bao", Lan_canh_bao, Lan_canh_bao_Active)
        Else
            cls.CapNhat_ESSThamSoHeThong_Active("Lan_canh_bao", Lan_canh_bao_Active)
        End If

        ' The success message is reached only after all thirteen rules have been written without
        ' an exception.
        mdlMsg.Thongbao("Thiết lập các tiêu chí xét kết quả học tập thành công!", MsgBoxStyle.Information, "THÔNG BÁO", ContentAlignment.MiddleCenter)
        ' The form closes after a save. Opening it again reads every parameter from storage rather
        ' than from these fields.
        Me.Close()
    End Sub
End Class
