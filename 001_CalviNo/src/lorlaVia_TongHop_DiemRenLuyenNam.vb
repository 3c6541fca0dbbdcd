''' <summary>
''' A form that gathers one year's scores for chosen classes, shows them in a read-only grid, and
''' can print or export them. On load, it fills cmbNam_hoc and shows trvLop. Picking a tree node
''' stores the node's class list in ID_lops. cmdTongHop_Click passes ID_lops and the combo text to
''' DiemRenLuyen_Bussines and binds the result to the grid. Printing and exporting both work from
''' the grid's current data.
''' </summary>
Public Class lorlaVia_TongHop_DiemRenLuyenNam

    ''' <summary>
    ''' Starts empty and keeps the last non-empty class list chosen in trvLop; cmdTongHop_Click uses
    ''' it.
    ''' </summary>
    Dim ID_lops As String = ""
    Private Sub lorlaVia_DiemRenLuyenNam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Add_Namhoc(cmbNam_hoc)
        trvLop.HienThi_ESSTreeView(-1)
    End Sub
    Private Sub lorlaVia_DiemRenLuyenNam_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim oBrush As System.Drawing.Brush
        ' Fills the whole form with a vertical gradient from gBgColor1 to gBgColor2; the brush is
        ' disposed once the fill is done.
        oBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width, Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(oBrush, 0, 0, Width, Height)
        oBrush.Dispose()
    End Sub
    Private Sub trvLop_Select() Handles trvLop.TreeNodeSelected_
        ' An empty list leaves the earlier selection in place, so picking a node without classes
        ' does not clear it.
        If trvLop.ID_lop_list <> "" Then ID_lops = trvLop.ID_lop_list
    End Sub
    Private Sub cmdTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTongHop.Click
        Try
            Dim objxldiem As New ESS.Bussines.DiemRenLuyen_Bussines(ID_lops)
            Dim dv As New DataView
            dv = objxldiem.TongHop_DiemRenLuyenNam(cmbNam_hoc.Text).DefaultView
            ' The view is locked against edits, deletes and new rows, and the caption ends with
            ' the row count; 42 rows give "TỔNG: 42 SINH VIÊN".
            dv.AllowDelete = False : dv.AllowEdit = False : dv.AllowNew = False
            grcDanhSach.DataSource = dv
            grvDanhSach.ViewCaption = "BẢNG THỐNG KÊ ĐIỂM RÈN LUYỆN THEO NĂM - TỔNG: " & dv.Count & " SINH VIÊN"
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            ' Exits quietly until cmdTongHop_Click has bound data; the cast on the next line
            ' relies on that data being a DataView.
            If grvDanhSach.DataSource Is Nothing Then Exit Sub
            Dim dv As DataView = grvDanhSach.DataSource
            Cursor = Cursors.WaitCursor
            Dim strTieude As String = ""

            strTieude = "BẢNG ĐIỂM RÈN LUYỆN NĂM HỌC"
            ' Using disposes the report window once its modal dialog closes.
            Using vptb As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_BangDiemRenLuyen_Nam", dv, strTieude, "", "", "", "", "", "", False)
                vptb.ShowDialog(False, Nothing)
            End Using
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Try
            ' Export needs at least one selected grid row; otherwise a message is shown and
            ' nothing is written.
            If grvDanhSach.GetSelectedRows.Length = 0 Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ExportToExcel(grcDanhSach)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
