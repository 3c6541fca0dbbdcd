<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_ProgressMarBar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MarQ = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        CType(Me.MarQ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MarQ
        '
        Me.MarQ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MarQ.Location = New System.Drawing.Point(0, 0)
        Me.MarQ.Name = "MarQ"
        Me.MarQ.Size = New System.Drawing.Size(373, 35)
        Me.MarQ.TabIndex = 0
        '
        'lorlaVia_ProgressMarBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 35)
        Me.Controls.Add(Me.MarQ)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "lorlaVia_ProgressMarBar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hệ thống đang xử lý ... Xin hãy đợi"
        Me.TopMost = True
        CType(Me.MarQ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MarQ As DevExpress.XtraEditors.MarqueeProgressBarControl
End Class
