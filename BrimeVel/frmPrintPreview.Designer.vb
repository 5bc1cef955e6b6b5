<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintPreview
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.PreviewToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.MyPrintControl = New DevExpress.XtraPrinting.Control.PrintControl()
        Me.PreviewToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'PreviewToolStrip
        '
        Me.PreviewToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrint, Me.btnClose})
        Me.PreviewToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.PreviewToolStrip.Name = "PreviewToolStrip"
        Me.PreviewToolStrip.Size = New System.Drawing.Size(884, 25)
        Me.PreviewToolStrip.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.document_print
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(60, 22)
        Me.btnPrint.Text = "Print..."
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(40, 22)
        Me.btnClose.Text = "Close"
        '
        'MyPrintControl
        '
        Me.MyPrintControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPrintControl.Location = New System.Drawing.Point(0, 25)
        Me.MyPrintControl.Name = "MyPrintControl"
        Me.MyPrintControl.Size = New System.Drawing.Size(884, 736)
        Me.MyPrintControl.TabIndex = 1
        '
        'frmPrintPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 761)
        Me.Controls.Add(Me.MyPrintControl)
        Me.Controls.Add(Me.PreviewToolStrip)
        Me.Name = "frmPrintPreview"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Preview"
        Me.PreviewToolStrip.ResumeLayout(False)
        Me.PreviewToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PreviewToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Public WithEvents MyPrintControl As DevExpress.XtraPrinting.Control.PrintControl
End Class
