Imports C1.Win.C1FlexGrid
Imports Excel = Microsoft.Office.Interop.Excel

Namespace ESSUtility

    ''' <summary>A title written above the exported table: the text fills the merged range from Tu_o to Den_o (e.g. "A2", "H2").</summary>
    Public Class XlsCommon
        Public Tu_o, Den_o, Noi_dung As String
        Public Font As Font
        Public Mau As Color

        Public Sub New(ByVal Tu_o As String, ByVal Den_o As String, ByVal Noi_dung As String, ByVal Font As Font, ByVal Mau As Color)
            Me.Tu_o = Tu_o : Me.Den_o = Den_o : Me.Noi_dung = Noi_dung : Me.Font = Font : Me.Mau = Mau
        End Sub
    End Class

    ''' <summary>
    ''' Writes a grid as it is shown to an Excel workbook and opens it: the titles (a list of
    ''' XlsCommon, or Nothing) first, then the column captions from cell (Dong, Cot) on, then the rows,
    ''' in the font given.
    ''' </summary>
    Public Class ExportCommon

#Region "Export"
        Public Sub ExportFromDevGridViewToExcel(ByVal grv As DevExpress.XtraGrid.Views.Grid.GridView, ByVal dsTieuDe As ArrayList, ByVal Dong As Integer, ByVal Cot As Integer, ByVal Font_name As String, ByVal Font_size As Integer)
            Dim cols = grv.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList
            Dim bang As New List(Of Object())
            bang.Add(cols.Select(Function(c) CObj(c.Caption)).ToArray)
            For h As Integer = 0 To grv.RowCount - 1
                Dim i As Integer = h
                bang.Add(cols.Select(Function(c) grv.GetRowCellValue(i, c)).ToArray)
            Next
            XuatExcel(bang, dsTieuDe, Dong, Cot, Font_name, Font_size, 1)
        End Sub

        Public Sub ExportFromDataGridViewToExcel(ByVal grd As DataGridView, ByVal dsTieuDe As ArrayList, ByVal Dong As Integer, ByVal Cot As Integer, ByVal Font_name As String, ByVal Font_size As Integer)
            Dim cols = grd.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
            Dim bang As New List(Of Object())
            bang.Add(cols.Select(Function(c) CObj(c.HeaderText)).ToArray)
            For Each r As DataGridViewRow In grd.Rows
                If r.IsNewRow OrElse Not r.Visible Then Continue For
                bang.Add(cols.Select(Function(c) r.Cells(c.Index).Value).ToArray)
            Next
            XuatExcel(bang, dsTieuDe, Dong, Cot, Font_name, Font_size, 1)
        End Sub

        ''' <summary>Xuat_an: also the rows and columns hidden in the grid (height or width 0).</summary>
        Public Sub ExportFromC1flexgridToExcel(ByVal fg As C1FlexGrid, ByVal dsTieuDe As ArrayList, ByVal Dong As Integer, ByVal Cot As Integer, ByVal Xuat_an As Boolean, ByVal Font_name As String, ByVal Font_size As Integer)
            Dim cols = Enumerable.Range(0, fg.Cols.Count).Where(Function(c) Xuat_an OrElse (fg.Cols(c).Visible AndAlso fg.Cols(c).Width > 0)).ToList
            Dim bang As New List(Of Object())
            Dim So_dong_tieu_de As Integer = 0
            For r As Integer = 0 To fg.Rows.Count - 1
                If Not Xuat_an AndAlso fg.Rows(r).Height = 0 Then Continue For
                Dim i As Integer = r
                bang.Add(cols.Select(Function(c) fg(i, c)).ToArray)
                If r < fg.Rows.Fixed Then So_dong_tieu_de += 1
            Next
            XuatExcel(bang, dsTieuDe, Dong, Cot, Font_name, Font_size, So_dong_tieu_de)
        End Sub
#End Region

        ''' <summary>bang: the captions' rows (So_dong_tieu_de of them, in bold) then the data rows.</summary>
        Private Sub XuatExcel(ByVal bang As List(Of Object()), ByVal dsTieuDe As ArrayList, ByVal Dong As Integer, ByVal Cot As Integer, ByVal Font_name As String, ByVal Font_size As Integer, ByVal So_dong_tieu_de As Integer)
            Dim xlApp As New Excel.Application
            Dim xlBook As Excel.Workbook = xlApp.Workbooks.Add
            Dim xlSheet As Excel.Worksheet = xlBook.ActiveSheet
            If dsTieuDe IsNot Nothing Then
                For Each td As XlsCommon In dsTieuDe
                    Dim rg As Excel.Range = xlSheet.Range(td.Tu_o, td.Den_o)
                    rg.Merge()
                    rg.Value = td.Noi_dung
                    rg.Font.Name = td.Font.Name
                    rg.Font.Size = td.Font.Size
                    rg.Font.Bold = td.Font.Bold
                    rg.Font.Color = ColorTranslator.ToOle(td.Mau)
                Next
            End If
            If bang.Count = 0 OrElse bang(0).Length = 0 Then Exit Sub
            For r As Integer = 0 To bang.Count - 1
                For c As Integer = 0 To bang(r).Length - 1
                    xlSheet.Cells(Dong + r, Cot + c) = bang(r)(c)
                Next
            Next
            Dim vung As Excel.Range = xlSheet.Range(xlSheet.Cells(Dong, Cot), xlSheet.Cells(Dong + bang.Count - 1, Cot + bang(0).Length - 1))
            vung.Font.Name = Font_name
            vung.Font.Size = Font_size
            If So_dong_tieu_de > 0 Then xlSheet.Range(xlSheet.Cells(Dong, Cot), xlSheet.Cells(Dong + So_dong_tieu_de - 1, Cot + bang(0).Length - 1)).Font.Bold = True
            xlSheet.Columns.AutoFit()
            Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Export_" & Now.ToString("yyyyMMdd_HHmmss_fff") & ".xls")
            xlBook.SaveAs(path)
            xlBook.Close(False)
            xlApp.Quit()
            Try
                ' Opens the file in the program the system associates with .xls, where there is one.
                System.Diagnostics.Process.Start(path)
            Catch
            End Try
        End Sub

    End Class

End Namespace
