Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>Helpers the screens call on their DevExpress grids.</summary>
Partial Module mdlCommon

#Region "Grid"
    ''' <summary>The rows the grid shows, in its order; Nothing when no data is bound.</summary>
    Public Function GetFilteredDataView(ByVal grid As GridControl) As DataView
        Dim view As GridView = TryCast(grid.MainView, GridView)
        If view Is Nothing Then Return Nothing
        Dim dv As DataView = TryCast(view.DataSource, DataView)
        If dv Is Nothing Then Return Nothing
        Return New DataView(dv.Table, dv.RowFilter, dv.Sort, dv.RowStateFilter)
    End Function

    ''' <summary>Writes the grid as shown to a workbook in the temp folder and opens it; returns the file.</summary>
    Public Function ExportToExcel(ByVal grid As GridControl) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "Export_" & Now.ToString("yyyyMMdd_HHmmss_fff") & ".xls")
        CType(grid.MainView, GridView).ExportToXls(path)
        Try
            ' Opens the file in the program the system associates with .xls, where there is one.
            Process.Start(path)
        Catch
        End Try
        Return path
    End Function
#End Region

End Module
