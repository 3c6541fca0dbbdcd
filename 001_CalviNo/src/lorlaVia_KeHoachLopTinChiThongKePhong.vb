' Shows how study rooms are used week by week for a chosen study session, using the
' MonTinChi_Bussines object passed to ShowDialog. On load, and whenever the session combo changes,
' the grid is bound to ThongKePhanPhongHoc for the combo index. FormatFlexGrid then builds a
' four-row header over the week columns between Tu_ngay and Den_ngay and numbers the rows, and
' Set_Style greys out counts above 30. Flexgrid_setup must run before Set_Style, because it
' creates the style that Set_Style looks up by name. Export writes the grid under three title
' lines.
Imports C1.Win.C1FlexGrid
Imports ESS.Bussines
Imports ESSUtility
Public Class lorlaVia_KeHoachLopTinChiThongKePhong
    Private mclsMonTC As MonTinChi_Bussines
    Private rowHeight As Integer = 20
    Private colWidth As Integer = 30
    Private mHe_ky_mo As String = ""

    ''' <summary>
    ''' Load and export both read these two fields, so they are set before the base dialog opens.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal clsMonTC As MonTinChi_Bussines, ByVal He_ky_mo As String)
        mclsMonTC = clsMonTC
        mHe_ky_mo = He_ky_mo
        MyBase.ShowDialog()
    End Sub
    Private Sub lorlaVia_KeHoachLopTinChiThongKePhong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Flexgrid_setup(fg)
            Format_fix_region(fg)
            ' If this changes the index from -1, it raises SelectedIndexChanged, and that handler
            ' binds and formats the grid too.
            cmbCa_hoc.SelectedIndex = 0
            fg.DataSource = mclsMonTC.ThongKePhanPhongHoc(cmbCa_hoc.SelectedIndex)
            FormatFlexGrid(mclsMonTC.Tu_ngay, mclsMonTC.Den_ngay)
            Set_Style(fg)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        
    End Sub

    Private Sub lorlaVia_KeHoachLopTinChiThongKePhong_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Fills the whole form with a vertical gradient (90 degrees) running from gBgColor1 to
        ' gBgColor2.
        Using br As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub
    Private Sub cmbCa_hoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCa_hoc.SelectedIndexChanged
        fg.DataSource = mclsMonTC.ThongKePhanPhongHoc(cmbCa_hoc.SelectedIndex)
        FormatFlexGrid(mclsMonTC.Tu_ngay, mclsMonTC.Den_ngay)
        Set_Style(fg)

    End Sub
    Private Sub FormatFlexGrid(ByVal Tu_ngay As DateTime, ByVal Den_ngay As DateTime)
        Try

            fg.AllowMerging = AllowMergingEnum.FixedOnly

            ' Row 0 is hidden (height 0). Row 1 shows the month, row 2 the running week count, and
            ' row 3 the day range.
            fg.Rows.Fixed = 4

            fg.Rows(0).Height = 0
            fg.Rows(1).Height = 20
            fg.Rows(2).Height = 20
            fg.Rows(3).Height = 35

            fg.Rows(1).AllowMerging = True
            fg.Rows(2).AllowMerging = True
            fg.Cols(1).AllowMerging = True
            fg.Cols(2).AllowMerging = True


            ' Column 0 holds the row number, column 1 is hidden (width 0), and column 2 holds the
            ' room name. Set_Style starts at Cols.Fixed + 2 = 3 so it skips all three.
            fg.Cols.Fixed = 1
            fg.AllowResizing = AllowResizingEnum.Columns

            fg.Cols(0).Width = 30
            fg.Cols(1).Width = 0
            fg.Cols(2).Width = 200

            Dim rng As CellRange = fg.GetCellRange(1, 0, 3, 0)
            rng.Data = "STT"

            Dim rng4 As CellRange = fg.GetCellRange(1, 2, 3, 2)
            rng4.Data = "Tên phòng học"
            rng4.StyleDisplay.WordWrap = True


            Dim j As Integer = 1



            Dim i As Integer
            Dim first_date As Date, sec_date As Date
            ' Week numbers start on Sunday, and week 1 is the one containing 1 January. Columns
            ' are found by the name "T" plus the week number, so a missing column throws and the
            ' catch shows the message.
            i = DatePart(DateInterval.WeekOfYear, Tu_ngay, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            first_date = Tu_ngay
            sec_date = first_date.AddDays(1)
            While (sec_date <= Den_ngay)

                ' A header is written when sec_date reaches a Sunday outside week i. Example:
                ' Tu_ngay is Monday the 3rd, so Sunday the 9th labels "03 09" under T(week of the
                ' 3rd). first_date then becomes the 10th, and the next Sunday gives "10 16". Days
                ' after the last Sunday reached get no header.
                If i <> DatePart(DateInterval.WeekOfYear, sec_date, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) And sec_date.DayOfWeek = DayOfWeek.Sunday Then
                    fg.Item(1, "T" & i.ToString) = "Tháng " & first_date.Month
                    ' Row 1 merges adjacent cells with the same month text, because the fixed rows
                    ' allow merging.
                    fg.Item(2, "T" & i.ToString) = j

                    fg.Item(3, "T" & i.ToString) = first_date.Day.ToString.PadLeft(2, "0"c) & " " & sec_date.Day.ToString.PadLeft(2, "0"c)

                    fg.Cols("T" & i.ToString).Width = colWidth
                    fg.Cols("T" & i.ToString).TextAlign = TextAlignEnum.CenterCenter
                    sec_date = sec_date.AddDays(1)
                    first_date = sec_date
                    i = DatePart(DateInterval.WeekOfYear, sec_date, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    j = j + 1
                End If
                sec_date = sec_date.AddDays(1)
            End While


            Dim stt As Integer = 1
            ' j is reused here to number the data rows from 1 in column 0.
            For j = fg.Rows.Fixed To fg.Rows.Count - 1
                fg.Item(j, 0) = stt
                stt += 1
            Next


        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub Set_Style(ByVal fg As C1FlexGrid)
        Try
            Dim giatri As Integer
            For j As Integer = fg.Rows.Fixed To fg.Rows.Count - 1
                For k As Integer = fg.Cols.Fixed + 2 To fg.Cols.Count - 1
                    ' An empty cell counts as 0. Text that is not numeric makes CInt throw, which
                    ' ends the whole pass with a message.
                    If fg(j, k).ToString = "" Then
                        giatri = 0
                    Else
                        giatri = CInt(fg(j, k).ToString)
                    End If

                    ' Only counts strictly above 30 get So_tiet_Style; a count of exactly 30 keeps
                    ' its normal style.
                    If giatri > 30 Then

                        fg.SetCellStyle(j, k, fg.Styles("So_tiet_Style"))
                    End If
                Next
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub Format_fix_region(ByVal fg As C1FlexGrid)
        fg.Styles.Fixed.BackColor = Color.PowderBlue
        fg.Styles.Fixed.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        fg.Styles.Fixed.TextAlign = TextAlignEnum.CenterCenter

    End Sub
    Sub Flexgrid_setup(ByVal fg As C1FlexGrid)
        Dim fnt As New Font("Times New Roman", 10.0!, FontStyle.Regular, GraphicsUnit.Point)
        ' Gray background with red, centred text; Set_Style applies it by this name.
        Dim cs As CellStyle = fg.Styles.Add("So_tiet_Style")
        cs.BackColor = Color.Gray
        cs.Border.Color = Color.Gray
        cs.ForeColor = Color.Red
        cs.Font = fnt
        cs.TextAlign = TextAlignEnum.CenterCenter
    End Sub
    Private Sub cmdExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' With no data bound, the export is refused and the user is told to open the plan
            ' first.
            If fg.DataSource IsNot Nothing Then
                Dim clsExport As New ExportCommon
                Dim lst As New ArrayList
                Dim obj As XlsCommon
                Dim strName As String = "THỐNG KÊ SỬ DỤNG PHÒNG HỌC "
                ' The three title blocks span columns B to F on rows 1, 2 and 3: the report title,
                ' the term in upper case, and the session in upper case.
                obj = New XlsCommon("B1", "F1", strName, New Font("Times New Roman", 14, FontStyle.Regular), Color.Black)
                Dim strName1 As String = mHe_ky_mo.ToUpper
                Dim obj1 As XlsCommon
                obj1 = New XlsCommon("B2", "F2", strName1, New Font("Times New Roman", 13, FontStyle.Regular), Color.Black)
                Dim strCa_hoc As String = cmbCa_hoc.Text.ToUpper
                Dim obj2 As XlsCommon
                obj2 = New XlsCommon("B3", "F3", strCa_hoc, New Font("Times New Roman", 13, FontStyle.Regular), Color.Black)
                lst.Add(obj)
                lst.Add(obj1)
                lst.Add(obj2)
                clsExport.ExportFromC1flexgridToExcel(fg, lst, 4, 1, False, "Arial", 8)
            Else
                Thongbao("Bạn phải mở kế hoạch trước khi xuất ra Excel", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Thongbao(ex.Message(), MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        ' Runs after the Try block, so the cursor is reset even when the export fails.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
