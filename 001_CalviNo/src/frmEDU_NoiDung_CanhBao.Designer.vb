<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_NoiDung_CanhBao
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnGui_TinNhan = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 50)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(609, 382)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(645, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "NHẬP NỘI DUNG CẢNH BÁO KÈM THEO LÝ DO CẢNH BÁO THÔI - NGỪNG HỌC"
        '
        'btnGui_TinNhan
        '
        Me.btnGui_TinNhan.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGui_TinNhan.Image = My.Resources.Resources.ChuyenLop
        Me.btnGui_TinNhan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGui_TinNhan.Location = New System.Drawing.Point(609, 194)
        Me.btnGui_TinNhan.Name = "btnGui_TinNhan"
        Me.btnGui_TinNhan.Size = New System.Drawing.Size(75, 23)
        Me.btnGui_TinNhan.TabIndex = 2
        Me.btnGui_TinNhan.Text = "Gửi"
        Me.btnGui_TinNhan.UseVisualStyleBackColor = True
        '
        'frmEDU_NoiDung_CanhBao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 430)
        Me.Controls.Add(Me.btnGui_TinNhan)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEDU_NoiDung_CanhBao"
        Me.Text = "frmEDU_NoiDung_CanhBao"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnGui_TinNhan As System.Windows.Forms.Button
End Class
