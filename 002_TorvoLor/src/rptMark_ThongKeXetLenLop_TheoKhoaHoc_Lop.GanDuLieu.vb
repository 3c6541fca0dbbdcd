' Binds the cells of a DevExpress report to named fields of the report's data source so that each
' printed row shows class-level counts and percentages. A single method, binding, does all the
' work: the unprefixed, K-prefixed and Z-prefixed cells each receive the same count fields (SL1 to
' SL5, then XLSL1 to XLSL5, HTSL, CBSL, THSL) and differ only in which ratio fields they show. The
' unprefixed cells use the PT ratios, the K cells use KPT and the Z cells use HPT. Every ratio
' cell uses the same percentage format string.
Imports ESS.BUSINESS
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports System.Drawing.Printing

Partial Public Class rptMark_ThongKeXetLenLop_TheoKhoaHoc_Lop
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Declared Friend WithEvents, so code in this class can handle the cells' events through
    ''' Handles clauses. Each cell's text comes only from the field it is bound to in binding.
    ''' </summary>
    Friend WithEvents Ten_lop As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_sv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tyle_Yeu As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_XS As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tyle_XS As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_Gioi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tyle_gioi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_Kha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tyle_Kha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_TB As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tyle_TB As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_Yeu As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' The Z-prefixed cells take the same count fields as their unprefixed counterparts. Their
    ''' ratio cells take the HPT (or XLHPT) fields instead.
    ''' </summary>
    Friend WithEvents ZSo_sv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ZSo_XS As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ZTyle_XS As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ZSo_Gioi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ZTyle_gioi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ZSo_Kha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ZTyle_Kha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ZSo_TB As DevExpress.XtraReports.UI.XRTableCell

    ''' <summary>
    ''' Call this after DataSource is assigned. Each Add reads Me.DataSource at the moment it runs,
    ''' so the bindings refer to whatever object is the report's data source then. Field names are
    ''' passed as strings, so a misspelled or renamed column is not caught by the compiler.
    ''' </summary>
    Public Sub binding()


        ' First group: the unprefixed cells show the course and class name, the per-class student
        ' count, the counts SL1 to SL5 and the matching fractions PT1 to PT5.
        Khoa_hoc.DataBindings.Add("Text", Me.DataSource, "Khoa_hoc")
        Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")
        So_sv.DataBindings.Add("Text", Me.DataSource, "So_sv_lop")
        So_XS.DataBindings.Add("Text", Me.DataSource, "SL1")
        ' The format "{0:0.00%}" multiplies the value by 100 and keeps two decimals. A field
        ' holding 0.1234 prints as 12.34%, so the PT fields are expected to hold fractions, not
        ' percentages.
        Tyle_XS.DataBindings.Add("Text", Me.DataSource, "PT1", "{0:0.00%}")
        So_Gioi.DataBindings.Add("Text", Me.DataSource, "SL2")
        Tyle_gioi.DataBindings.Add("Text", Me.DataSource, "PT2", "{0:0.00%}")
        So_Kha.DataBindings.Add("Text", Me.DataSource, "SL3")
        Tyle_Kha.DataBindings.Add("Text", Me.DataSource, "PT3", "{0:0.00%}")
        So_TB.DataBindings.Add("Text", Me.DataSource, "SL4")
        Tyle_TB.DataBindings.Add("Text", Me.DataSource, "PT4", "{0:0.00%}")
        So_Yeu.DataBindings.Add("Text", Me.DataSource, "SL5")
        Tyle_Yeu.DataBindings.Add("Text", Me.DataSource, "PT5", "{0:0.00%}")


        ' The K cells repeat the same count fields (So_sv_lop, SL1 to SL5) as the unprefixed
        ' cells. Only their ratios switch to KPT1 to KPT5.
        KSo_sv.DataBindings.Add("Text", Me.DataSource, "So_sv_lop")
        KSo_XS.DataBindings.Add("Text", Me.DataSource, "SL1")
        KTyle_XS.DataBindings.Add("Text", Me.DataSource, "KPT1", "{0:0.00%}")
        KSo_Gioi.DataBindings.Add("Text", Me.DataSource, "SL2")
        KTyle_gioi.DataBindings.Add("Text", Me.DataSource, "KPT2", "{0:0.00%}")
        KSo_Kha.DataBindings.Add("Text", Me.DataSource, "SL3")
        KTyle_Kha.DataBindings.Add("Text", Me.DataSource, "KPT3", "{0:0.00%}")
        KSo_TB.DataBindings.Add("Text", Me.DataSource, "SL4")
        KTyle_TB.DataBindings.Add("Text", Me.DataSource, "KPT4", "{0:0.00%}")
        KSo_Yeu.DataBindings.Add("Text", Me.DataSource, "SL5")
        KTyle_Yeu.DataBindings.Add("Text", Me.DataSource, "KPT5", "{0:0.00%}")

        ' The Z cells follow the same pattern, using the HPT1 to HPT5 ratios.
        ZSo_sv.DataBindings.Add("Text", Me.DataSource, "So_sv_lop")
        ZSo_XS.DataBindings.Add("Text", Me.DataSource, "SL1")
        ZTyle_XS.DataBindings.Add("Text", Me.DataSource, "HPT1", "{0:0.00%}")
        ZSo_Gioi.DataBindings.Add("Text", Me.DataSource, "SL2")
        ZTyle_gioi.DataBindings.Add("Text", Me.DataSource, "HPT2", "{0:0.00%}")
        ZSo_Kha.DataBindings.Add("Text", Me.DataSource, "SL3")
        ZTyle_Kha.DataBindings.Add("Text", Me.DataSource, "HPT3", "{0:0.00%}")
        ZSo_TB.DataBindings.Add("Text", Me.DataSource, "SL4")
        ZTyle_TB.DataBindings.Add("Text", Me.DataSource, "HPT4", "{0:0.00%}")
        ZSo_Yeu.DataBindings.Add("Text", Me.DataSource, "SL5")
        ZTyle_Yeu.DataBindings.Add("Text", Me.DataSource, "HPT5", "{0:0.00%}")

        ' Second pass over the same cells and the same Text property, this time naming the
        ' XL-prefixed fields. Index n of XLSLn and XLPTn lines up with the same cell as SLn and
        ' PTn above.
        Khoa_hoc.DataBindings.Add("Text", Me.DataSource, "Khoa_hoc")
        Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")
        So_sv.DataBindings.Add("Text", Me.DataSource, "So_sv_lop")
        So_XS.DataBindings.Add("Text", Me.DataSource, "XLSL1")
        Tyle_XS.DataBindings.Add("Text", Me.DataSource, "XLPT1", "{0:0.00%}")
        So_Gioi.DataBindings.Add("Text", Me.DataSource, "XLSL2")
        Tyle_gioi.DataBindings.Add("Text", Me.DataSource, "XLPT2", "{0:0.00%}")
        So_Kha.DataBindings.Add("Text", Me.DataSource, "XLSL3")
        Tyle_Kha.DataBindings.Add("Text", Me.DataSource, "XLPT3", "{0:0.00%}")
        So_TB.DataBindings.Add("Text", Me.DataSource, "XLSL4")
        Tyle_TB.DataBindings.Add("Text", Me.DataSource, "XLPT4", "{0:0.00%}")
        So_Yeu.DataBindings.Add("Text", Me.DataSource, "XLSL5")
        Tyle_Yeu.DataBindings.Add("Text", Me.DataSource, "XLPT5", "{0:0.00%}")


        ' For the K cells, the ratio fields carry both prefixes, XL and KPT, as in XLKPT1.
        KSo_sv.DataBindings.Add("Text", Me.DataSource, "So_sv_lop")
        KSo_XS.DataBindings.Add("Text", Me.DataSource, "XLSL1")
        KTyle_XS.DataBindings.Add("Text", Me.DataSource, "XLKPT1", "{0:0.00%}")
        KSo_Gioi.DataBindings.Add("Text", Me.DataSource, "XLSL2")
        KTyle_gioi.DataBindings.Add("Text", Me.DataSource, "XLKPT2", "{0:0.00%}")
        KSo_Kha.DataBindings.Add("Text", Me.DataSource, "XLSL3")
        KTyle_Kha.DataBindings.Add("Text", Me.DataSource, "XLKPT3", "{0:0.00%}")
        KSo_TB.DataBindings.Add("Text", Me.DataSource, "XLSL4")
        KTyle_TB.DataBindings.Add("Text", Me.DataSource, "XLKPT4", "{0:0.00%}")
        KSo_Yeu.DataBindings.Add("Text", Me.DataSource, "XLSL5")
        KTyle_Yeu.DataBindings.Add("Text", Me.DataSource, "XLKPT5", "{0:0.00%}")

        ' For the Z cells, the ratio fields are XLHPT1 to XLHPT5, with the counts again shared
        ' with the other two groups.
        ZSo_sv.DataBindings.Add("Text", Me.DataSource, "So_sv_lop")
        ZSo_XS.DataBindings.Add("Text", Me.DataSource, "XLSL1")
        ZTyle_XS.DataBindings.Add("Text", Me.DataSource, "XLHPT1", "{0:0.00%}")
        ZSo_Gioi.DataBindings.Add("Text", Me.DataSource, "XLSL2")
        ZTyle_gioi.DataBindings.Add("Text", Me.DataSource, "XLHPT2", "{0:0.00%}")
        ZSo_Kha.DataBindings.Add("Text", Me.DataSource, "XLSL3")
        ZTyle_Kha.DataBindings.Add("Text", Me.DataSource, "XLHPT3", "{0:0.00%}")
        ZSo_TB.DataBindings.Add("Text", Me.DataSource, "XLSL4")
        ZTyle_TB.DataBindings.Add("Text", Me.DataSource, "XLHPT4", "{0:0.00%}")
        ZSo_Yeu.DataBindings.Add("Text", Me.DataSource, "XLSL5")
        ZTyle_Yeu.DataBindings.Add("Text", Me.DataSource, "XLHPT5", "{0:0.00%}")


        ' The HT row follows the shared-count rule: one field, HTSL, feeds the count cell of all
        ' three groups.
        So_HT.DataBindings.Add("Text", Me.DataSource, "HTSL")
        KSo_HT.DataBindings.Add("Text", Me.DataSource, "HTSL")
        ZSo_HT.DataBindings.Add("Text", Me.DataSource, "HTSL")

        ' The three HT ratio cells take separate fields, HTPT, HTKPT and HTHPT, matching the
        ' unprefixed, K and Z columns in that order.
        Tyle_HT.DataBindings.Add("Text", Me.DataSource, "HTPT", "{0:0.00%}")


        KTyle_HT.DataBindings.Add("Text", Me.DataSource, "HTKPT", "{0:0.00%}")


        ZTyle_HT.DataBindings.Add("Text", Me.DataSource, "HTHPT", "{0:0.00%}")


        ' The CB row repeats the HT layout: one shared count field, CBSL, and three ratio fields
        ' ending in PT, KPT and HPT.
        So_CB.DataBindings.Add("Text", Me.DataSource, "CBSL")
        KSo_CB.DataBindings.Add("Text", Me.DataSource, "CBSL")
        ZSo_CB.DataBindings.Add("Text", Me.DataSource, "CBSL")

        Tyle_CB.DataBindings.Add("Text", Me.DataSource, "CBPT", "{0:0.00%}")


        KTyle_CB.DataBindings.Add("Text", Me.DataSource, "CBKPT", "{0:0.00%}")


        ZTyle_CB.DataBindings.Add("Text", Me.DataSource, "CBHPT", "{0:0.00%}")

        ' The TH row uses the same layout with THSL and the THPT, THKPT and THHPT ratios, each
        ' formatted as a two-decimal percentage.
        So_TH.DataBindings.Add("Text", Me.DataSource, "THSL")
        KSo_TH.DataBindings.Add("Text", Me.DataSource, "THSL")
        ZSo_TH.DataBindings.Add("Text", Me.DataSource, "THSL")

        Tyle_TH.DataBindings.Add("Text", Me.DataSource, "THPT", "{0:0.00%}")


        KTyle_TH.DataBindings.Add("Text", Me.DataSource, "THKPT", "{0:0.00%}")


        ZTyle_TH.DataBindings.Add("Text", Me.DataSource, "THHPT", "{0:0.00%}")

    End Sub

End Class
