' Builds a DevExpress report whose table mirrors the visible, data-backed columns of the first
' view of a grid. The constructor loads heading parameters from TorvoLor.ReportModel, copies them
' into the heading labels, then calls DrawReport. DrawReport copies those columns into a new
' DataTable in on-screen order and works out each column's share of the total width. DrawTable
' then inserts one header cell and one bound detail cell per column beside placeholder cells. When
' report parameters are submitted, the labels are refreshed and the heading texts are saved for
' the current user.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI

Public Class rpt_DynamicReport

    Public Sub New(grc As GridControl, Optional tieuDeBC As String = "")
        InitializeComponent()

        ' _grc must be assigned before DrawReport runs, because DrawReport reads its first view.
        _grc = grc

        ' The parameters are set first because Fill_TieuDeBaoCao copies their values into the
        ' labels.
        pTieu_de_bao_cao.Value = tieuDeBC.ToString()
        pTieu_de_ten_bo.Value = TorvoLor.ReportModel.Tieu_de_ten_bo
        pTieu_de_ten_truong.Value = TorvoLor.ReportModel.Tieu_de_ten_truong
        pTieu_de_chuc_danh_1.Value = TorvoLor.ReportModel.Tieu_de_chuc_danh1
        pTieu_de_chuc_danh_2.Value = TorvoLor.ReportModel.Tieu_de_chuc_danh2
        pTieu_de_chuc_danh_3.Value = TorvoLor.ReportModel.Tieu_de_chuc_danh3
        pTieu_de_chuc_danh_4.Value = TorvoLor.ReportModel.Tieu_de_chuc_danh4
        pTieu_de_nguoi_ky_1.Value = TorvoLor.ReportModel.Tieu_de_nguoi_ki1
        pTieu_de_nguoi_ky_2.Value = TorvoLor.ReportModel.Tieu_de_nguoi_ki2
        pTieu_de_nguoi_ky_3.Value = TorvoLor.ReportModel.Tieu_de_nguoi_ki3
        pTieu_de_nguoi_ky_4.Value = TorvoLor.ReportModel.Tieu_de_nguoi_ki4
        pTieu_de_noi_ky.Value = TorvoLor.ReportModel.Tieu_de_noi_ki
        pTieu_de_ngay_ky.Value = TorvoLor.ReportModel.Tieu_de_noi_ki

        Fill_TieuDeBaoCao()
        DrawReport()
    End Sub

    Public Sub DrawReport()
        Dim gvDSnhanvien As New GridView
        ' Takes the view at ViewCollection(0); its DataSource is then read as a DataView, which is
        ' what ToTable needs.
        gvDSnhanvien = _grc.ViewCollection(0)
        Dim dv As DataView = gvDSnhanvien.DataSource
        Dim dt1 As DataTable = dv.ToTable    ' Tren luoi xuat ra datasource nguon datable

        Dim List_fieldsName As New List(Of String)
        Dim listOfCaption As New List(Of String)
        Dim listOfWidth As New List(Of Double)
        Dim listOfIndexVisible As New List(Of Integer)
        Dim totalGridWidth As Double = 0

        ' Sums widths only for visible columns that have a matching DataColumn, so the width
        ' fractions cover exactly the columns that get copied.
        For Each _clm As DevExpress.XtraGrid.Columns.GridColumn In gvDSnhanvien.Columns
            If _clm.Visible Then
                For Each column As DataColumn In dt1.Columns
                    If column.ColumnName = _clm.FieldName Then
                        listOfIndexVisible.Add(_clm.VisibleIndex)
                        totalGridWidth = totalGridWidth + _clm.VisibleWidth
                    End If
                Next
            End If
        Next

        ' Sorting by VisibleIndex makes the output columns follow the grid's left-to-right order.
        listOfIndexVisible.Sort()
        ''Them danh sach ten truoc

        Dim dt2 As New DataTable

        For Each _idx As Integer In listOfIndexVisible

            For Each _clm As DevExpress.XtraGrid.Columns.GridColumn In gvDSnhanvien.Columns
                If _clm.VisibleIndex = _idx And _clm.Visible Then
                    List_fieldsName.Add(_clm.FieldName)

                    For Each column As DataColumn In dt1.Columns
                        If column.ColumnName = _clm.FieldName Then
                            Dim fff As Double = _clm.VisibleWidth
                            ' Each column's fraction of the total width is rounded to two places.
                            ' For example, widths 100, 150 and 250 (total 500) give 0.2, 0.3 and
                            ' 0.5.
                            Dim ttidUcase As Double = Math.Round((fff / (totalGridWidth)), 2, MidpointRounding.AwayFromZero)
                            listOfWidth.Add(ttidUcase)
                            Dim _column As New DataColumn
                            _column.ColumnName = column.ColumnName
                            _column.DataType = column.DataType
                            dt2.Columns.Add(_column)
                            listOfCaption.Add(_clm.Caption)

                            ' Rows are created only while copying the first column, one per source
                            ' row, so later columns fill existing rows by position.
                            If dt2.Rows.Count = 0 Then
                                For j As Integer = 0 To dt1.Rows.Count - 1
                                    dt2.Rows.Add(dt2.NewRow())
                                Next
                            End If
                            For k As Integer = 0 To dt1.Rows.Count - 1

                                ' Copies by row index, so row k of dt2 always corresponds to row k
                                ' of dt1.
                                dt2.Rows(k)(column.ColumnName.ToString()) = dt1.Rows(k)(column.ColumnName.ToString())
                            Next
                        End If
                    Next

                End If
            Next

        Next
        ' This must be set before DrawTable, because WriteDetail binds each new cell to
        ' Me.DataSource.
        Me.DataSource = dt2

        DrawTable(dt2, listOfCaption, listOfWidth)
    End Sub

    Public Sub WriteHeader(ByVal headerText As String, _percentWidth As Double)


        ' Each new cell is inserted just left of the placeholder, so calling this in column order
        ' lays the columns out from left to right.
        Dim tblCell As XRTableCell = Header.InsertColumnToLeft(HeaderCell)(0)

        tblCell.Text = headerText

        ' _width is the placeholder detail width captured in DrawTable; for example, 600 × 0.3
        ' gives 180.
        Dim w As Double = _width * _percentWidth
        ' PreviousCell is the cell that was just inserted to the left of the placeholder.
        HeaderCell.PreviousCell.WidthF = CType(w, Single)


    End Sub

    Public Sub WriteDetail(ByVal name As String, _percentWidth As Double)

        Dim tblCell As XRTableCell = DetailReport.InsertColumnToLeft(DetailCell)(0)
        tblCell.Name = name
        ' The DateTime check compares the type's Name; DateTime columns get a day/month/year
        ' format, and all other columns use plain text.
        If _dt.Columns(name).DataType.Name = "DateTime" Then
            tblCell.DataBindings.Add("Text", Me.DataSource, _dt.Columns(name).ColumnName, "  {0:dd/MM/yyy}")
        Else
            tblCell.DataBindings.Add("Text", Me.DataSource, _dt.Columns(name).ColumnName, " {0}")
        End If

        tblCell.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft

        Dim w As Double = _width * _percentWidth
        tblCell.WidthF = CType(w, Single)
        Dim cbf As New MyDelegate(AddressOf haha)
        ' Only the column named Gioi_tinh gets a BeforePrint handler on DetailCell, which runs
        ' haha against this new cell.
        If tblCell.Name = "Gioi_tinh" Then
            AddHandler DetailCell.BeforePrint, Function() cbf(tblCell)
        End If


    End Sub
    Dim _grc As GridControl
    Dim _dt As DataTable
    Private _width As Integer = 0
    Public Delegate Function MyDelegate(ByVal cell As XRTableCell) As Integer
    ''' <summary>
    ''' Colors the cell from the next row's Gioi_tinh value: white for "Nam", AliceBlue for anything
    ''' else. UseBackColor makes the cell's own color take priority over its style. Any exception is
    ''' caught, leaving the color unchanged.
    ''' </summary>
    Public Function haha(ByVal cell As XRTableCell) As Integer
        Try
            Dim a As String = Me.GetNextColumnValue("Gioi_tinh").ToString()
            cell.StylePriority.UseBackColor = True
            If Me.GetNextColumnValue("Gioi_tinh").ToString() = "Nam" Then
                cell.BackColor = Color.White
            Else
                cell.BackColor = Color.AliceBlue
            End If
            Return 0
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' listCaption and listOfWidth are read by column index, so each must have at least as many
    ''' entries as dt has columns.
    ''' </summary>
    Public Sub DrawTable(ByVal dt As DataTable, listCaption As List(Of String), listOfWidth As List(Of Double))

        _dt = dt
        ' The placeholder width is read once, before any inserts, and converted to Integer for
        ' every width calculation.
        _width = DetailCell.WidthF

        For i As Integer = 0 To dt.Columns.Count - 1
            WriteHeader(listCaption(i), listOfWidth(i))
            WriteDetail(dt.Columns(i).ColumnName.ToString(), listOfWidth(i))

        Next

        ' The placeholders are hidden only after all inserts, since they serve as the insertion
        ' anchors.
        DetailCell.Visible = False
        HeaderCell.Visible = False

    End Sub

    ''' <summary>
    ''' Refreshes the labels, saves the heading texts under gobjUser.ID_dv and UserID, then reloads
    ''' the header through GetReportHeader. Any error is shown in a message.
    ''' </summary>
    Public Sub rpt_DynamicReport_ParametersRequestSubmit(sender As Object, e As DevExpress.XtraReports.Parameters.ParametersRequestEventArgs) Handles Me.ParametersRequestSubmit
        Try
            Fill_TieuDeBaoCao()
            Dim oDM_Bus As New ESS.Bussines.DanhMuc_Bussines

            oDM_Bus.UpdateTieuDe_BaoCao(gobjUser.ID_dv, gobjUser.UserID,
                                        Tieu_de_ten_bo.Text.Trim, Tieu_de_ten_truong.Text.Trim,
                                        Tieu_de_chuc_danh_1.Text.Trim, Tieu_de_chuc_danh_2.Text.Trim, Tieu_de_chuc_danh_3.Text.Trim, Convert.ToString(pTieu_de_chuc_danh_4.Value).Trim,
                                        Tieu_de_nguoi_ki_1.Text.Trim, Tieu_de_nguoi_ki_2.Text.Trim, Tieu_de_nguoi_ky_3.Text.Trim, Convert.ToString(pTieu_de_nguoi_ky_4.Value).Trim, Convert.ToString(pTieu_de_noi_ky.Value))
            TorvoLor.ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Copies the parameter values into the heading labels; the date label's final text is
    ''' mdlCommon.gTieu_de_noi_ki followed by GetReportDate().
    ''' </summary>
    Public Sub Fill_TieuDeBaoCao()
        Try
            Tieu_de1.Text = Convert.ToString(pTieu_de_bao_cao.Value)
            Tieu_de_ngay_ki.Text = Convert.ToString(pTieu_de_ngay_ky.Value)
            Tieu_de_ten_bo.Text = Convert.ToString(pTieu_de_ten_bo.Value)
            Tieu_de_ten_truong.Text = Convert.ToString(pTieu_de_ten_truong.Value)
            Tieu_de_chuc_danh_1.Text = Convert.ToString(pTieu_de_chuc_danh_1.Value)
            Tieu_de_chuc_danh_2.Text = Convert.ToString(pTieu_de_chuc_danh_2.Value)
            Tieu_de_chuc_danh_3.Text = Convert.ToString(pTieu_de_chuc_danh_3.Value)
            Tieu_de_nguoi_ki_1.Text = Convert.ToString(pTieu_de_nguoi_ky_1.Value)
            Tieu_de_nguoi_ki_2.Text = Convert.ToString(pTieu_de_nguoi_ky_2.Value)
            Tieu_de_nguoi_ky_3.Text = Convert.ToString(pTieu_de_nguoi_ky_3.Value)

            Tieu_de_ngay_ki.Text = mdlCommon.gTieu_de_noi_ki + mdlCommon.GetReportDate()

        Catch ex As Exception

        End Try
    End Sub
End Class
