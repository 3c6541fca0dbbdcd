<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_TORSATRA_MARK_BangDiemTongHopMonHoc
	Inherits DevExpress.XtraReports.UI.XtraReport

	'XtraReport overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Managed parts are released only when disposing is True. On the finalizer path (False)
		' other managed objects may already be gone. AndAlso skips the Dispose call when
		' components is Nothing.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		' The base call runs on both paths and after the container is released, so the report's
		' own resources are freed last.
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Report Designer
	Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level makes this field Private. It starts at 0 and is set back to 0 each time
    ''' the report starts building its document, so a second run numbers its rows from 1 again.
    ''' </summary>
    Dim count As Integer
    ''' <summary>
    ''' This view is never added to components, so the Dispose override above does not release it.
    ''' It stays Nothing until it is assigned, so code that reads it first must handle Nothing.
    ''' </summary>
    Private dv As System.Data.DataView
End Class
