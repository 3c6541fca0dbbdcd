' Extends the inherited complex report by adding seven header labels, filled from title parameters
' 4 through 10, beside and below the inherited second and third title labels. It then chooses when
' the page header prints from the row count and binds the data view. Each new label takes its X
' position and width from fractions of the printable width, and its Y position from the inherited
' title labels, so the base constructor must run before this layout.
Imports DevExpress.XtraReports.UI
Imports TELVILIO.Bussines
Imports DevExpress.XtraPrinting
Public Class Garvilin_Report_WELLERIO
    Inherits TorvoLor.GarviLin_Report_Complex

     Sub New(Optional ByVal Data As DataView = Nothing, Optional ByVal pageKind As Drawing.Printing.PaperKind = Drawing.Printing.PaperKind.A4, Optional ByVal landScape As Boolean = False, Optional ByVal margin As Drawing.Printing.Margins = Nothing, Optional ByVal tableHeaderHeight As Single = 20, Optional ByVal Tieu_de_bao_cao1 As String = "", Optional ByVal Tieu_de_bao_cao2 As String = "", Optional ByVal Tieu_de_bao_cao3 As String = "", Optional ByVal Tieu_de_bao_cao4 As String = "", Optional ByVal Tieu_de_bao_cao5 As String = "", Optional ByVal Tieu_de_bao_cao6 As String = "", Optional ByVal Tieu_de_bao_cao7 As String = "", Optional ByVal Tieu_de_bao_cao8 As String = "", Optional ByVal Tieu_de_bao_cao9 As String = "", Optional ByVal Tieu_de_bao_cao10 As String = "", Optional ByVal Complex As Boolean = True, Optional ByVal headerFontSize As Single = 9, Optional ByVal valueFontSize As Single = 9, Optional ByVal Ghi_chu As String = "")

        ' Titles 4 and 5 go to the base as empty strings, so the base draws nothing for them;
        ' their text goes into the labels created below.
        MyBase.New(pageKind, landScape, margin, tableHeaderHeight, Tieu_de_bao_cao1, Tieu_de_bao_cao2, Tieu_de_bao_cao3, "", "", Complex, headerFontSize, valueFontSize, Ghi_chu, "")
        'Header

        Me.Tieu_de_bao_cao2.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 3 / 6


        Me.Tieu_de_bao_cao3.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 3 / 6

       

        Me.Tieu_de_bao_cao2.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft
        Me.Tieu_de_bao_cao3.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft


        ' These locals share names with inherited fields; in this constructor the bare names mean
        ' the new labels, while the Me-qualified names near the end mean the inherited ones.
        Dim Tieu_de_noi_ky = New XRLabel
        Tieu_de_noi_ky.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft
        Tieu_de_noi_ky.Text = Tieu_de_bao_cao4
        Tieu_de_noi_ky.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        Tieu_de_noi_ky.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 2 / 6
        ' Middle column: starts at 3/6 of W, spans 2/6, on the second title's row; with W = 600
        ' that is x 300, width 200.
        Tieu_de_noi_ky.LocationF = New Drawing.PointF((Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 3 / 6, Me.Tieu_de_bao_cao2.LocationF.Y)

        Dim Tieu_de_ngay_ky1 = New XRLabel
        Tieu_de_ngay_ky1.Text = Tieu_de_bao_cao5
        Tieu_de_ngay_ky1.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft


        Tieu_de_ngay_ky1.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        Tieu_de_ngay_ky1.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 2 / 6
        Tieu_de_ngay_ky1.LocationF = New Drawing.PointF((Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 3 / 6, Me.Tieu_de_bao_cao3.LocationF.Y)


        Dim Tieu_de_chuc_danh1 = New XRLabel
        Tieu_de_chuc_danh1.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft

        Tieu_de_chuc_danh1.Text = Tieu_de_bao_cao6
        Tieu_de_chuc_danh1.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        Tieu_de_chuc_danh1.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 1 / 6
        ' Right column: starts at 5/6 of W and spans the last 1/6, so with W = 600 it sits at x
        ' 500, width 100, ending at the printable width.
        Tieu_de_chuc_danh1.LocationF = New Drawing.PointF((Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 5 / 6, Me.Tieu_de_bao_cao2.LocationF.Y)

        Dim Tieu_de_nguoi_ky1 = New XRLabel
        Tieu_de_nguoi_ky1.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft

        Tieu_de_nguoi_ky1.Text = Tieu_de_bao_cao7
        Tieu_de_nguoi_ky1.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        Tieu_de_nguoi_ky1.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 1 / 6
        Tieu_de_nguoi_ky1.LocationF = New Drawing.PointF((Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 5 / 6, Me.Tieu_de_bao_cao3.LocationF.Y)


        ' second set
        Dim Tieu_de_noi_ky2 = New XRLabel
        Tieu_de_noi_ky2.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft

        Tieu_de_noi_ky2.Text = Tieu_de_bao_cao8
        Tieu_de_noi_ky2.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        Tieu_de_noi_ky2.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 3 / 6
        ' The second row sits 22 units below the third title's row, with the same three columns
        ' starting at x 0.
        Tieu_de_noi_ky2.LocationF = New Drawing.PointF(0, Me.Tieu_de_bao_cao3.LocationF.Y + 22)
        Dim Tieu_de_ngay_ky2 = New XRLabel
        Tieu_de_ngay_ky2.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft

        Tieu_de_ngay_ky2.Text = Tieu_de_bao_cao9
        Tieu_de_ngay_ky2.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        Tieu_de_ngay_ky2.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 2 / 6
        Tieu_de_ngay_ky2.LocationF = New Drawing.PointF((Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 3 / 6, Me.Tieu_de_bao_cao3.LocationF.Y + 22)

        Dim Tieu_de_chuc_danh2 = New XRLabel
        Tieu_de_chuc_danh2.TextAlignment = Me.Tieu_de_bao_cao2.TextAlignment.MiddleLeft

        Tieu_de_chuc_danh2.Text = Tieu_de_bao_cao10
        Tieu_de_chuc_danh2.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        Tieu_de_chuc_danh2.WidthF = (Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 1 / 6
        Tieu_de_chuc_danh2.LocationF = New Drawing.PointF((Me.PageWidth - Me._MarginLeft - Me._MarginRight) * 5 / 6, Me.Tieu_de_bao_cao3.LocationF.Y + 22)


        ' When titles 8, 9 and 10 are all empty, the whole second row collapses to zero height and
        ' is hidden.
        If Tieu_de_bao_cao8.Length <= 0 And Tieu_de_bao_cao9.Length <= 0 And Tieu_de_bao_cao10.Length <= 0 Then
            Tieu_de_noi_ky2.HeightF = 0
            Tieu_de_noi_ky2.Visible = False
            Tieu_de_ngay_ky2.HeightF = 0
            Tieu_de_ngay_ky2.Visible = False
            Tieu_de_chuc_danh2.HeightF = 0
            Tieu_de_chuc_danh2.Visible = False

        End If
        Me.ReportHeader.Controls.AddRange(New XRControl() {Tieu_de_noi_ky, Tieu_de_ngay_ky1, Tieu_de_chuc_danh1, Tieu_de_nguoi_ky1, Tieu_de_noi_ky2, Tieu_de_ngay_ky2, Tieu_de_chuc_danh2})

        ' Above 45 rows, the count past 45 is taken modulo 50: 142 rows gives 97 mod 50 = 47,
        ' above 45, so the page header is left off the page carrying the report footer; 140 rows
        ' gives 45 and prints it on all pages.
        If Data.Count > 45 Then
            If ((Data.Count - 45) Mod 50) > 45 Then
                Me.PageHeader.PrintOn = PrintOnPages.NotWithReportFooter
            Else
                Me.PageHeader.PrintOn = PrintOnPages.AllPages
            End If
        Else
            ' At 45 rows or fewer, only 41 to 44 rows exceed 40 here; 45 rows gives 45 mod 45 = 0,
            ' so the page header prints on every page.
            If Data.Count Mod 45 > 40 Then
                Me.PageHeader.PrintOn = PrintOnPages.NotWithReportFooter
            Else
                Me.PageHeader.PrintOn = PrintOnPages.AllPages
            End If
        End If

        ' These Me-qualified names are the inherited labels, not the locals above, and get a fixed
        ' height of 16.
        Me.Tieu_de_chuc_danh1.HeightF = 16
        Me.Tieu_de_chuc_danh2.HeightF = 16
        Me.Tieu_de_chuc_danh3.HeightF = 16
        Me.Tieu_de_chuc_danh4.HeightF = 16
        Me.Tieu_de_nguoi_ky1.HeightF = 16
        Me.Tieu_de_nguoi_ky2.HeightF = 16
        Me.Tieu_de_nguoi_ky3.HeightF = 16
        Me.Tieu_de_nguoi_ky4.HeightF = 16
        Me.Tieu_de_noi_ky.HeightF = 16
        ' The inherited page-info control is collapsed and hidden.
        Me.XrPageInfo1.HeightF = 0
        Me.XrPageInfo1.Visible = False
        ' The data source is assigned last, after every band and label is set up.
        DataSource = Data
    End Sub

End Class
