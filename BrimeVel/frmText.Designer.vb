<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmText
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.rtxtText = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'rtxtText
        '
        Me.rtxtText.BackColor = System.Drawing.Color.White
        Me.rtxtText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtText.Location = New System.Drawing.Point(0, 0)
        Me.rtxtText.Name = "rtxtText"
        Me.rtxtText.ReadOnly = True
        Me.rtxtText.Size = New System.Drawing.Size(624, 441)
        Me.rtxtText.TabIndex = 0
        Me.rtxtText.Text = ""
        '
        'frmText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.rtxtText)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmText"
        Me.Text = "Text"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtxtText As RichTextBox
End Class
