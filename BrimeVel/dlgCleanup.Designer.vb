Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWaitForm

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCleanup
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
        Me.CleanupProgressPanel = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.CleanupProgressBar = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.CleanupWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.CleanupProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CleanupProgressPanel
        '
        Me.CleanupProgressPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CleanupProgressPanel.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.CleanupProgressPanel.Appearance.Options.UseBackColor = True
        Me.CleanupProgressPanel.AppearanceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CleanupProgressPanel.AppearanceCaption.Options.UseFont = True
        Me.CleanupProgressPanel.AppearanceDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CleanupProgressPanel.AppearanceDescription.Options.UseFont = True
        Me.CleanupProgressPanel.Caption = "Cleaning up, please wait..."
        Me.CleanupProgressPanel.Description = "BranoBex is performing maintenance, this will take just a few moments."
        Me.CleanupProgressPanel.Location = New System.Drawing.Point(12, 12)
        Me.CleanupProgressPanel.LookAndFeel.SkinName = "Seven"
        Me.CleanupProgressPanel.Name = "CleanupProgressPanel"
        Me.CleanupProgressPanel.Size = New System.Drawing.Size(486, 66)
        Me.CleanupProgressPanel.TabIndex = 0
        Me.CleanupProgressPanel.Text = "ProgressPanel1"
        '
        'CleanupProgressBar
        '
        Me.CleanupProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CleanupProgressBar.EditValue = 0
        Me.CleanupProgressBar.Location = New System.Drawing.Point(12, 84)
        Me.CleanupProgressBar.Name = "CleanupProgressBar"
        Me.CleanupProgressBar.Size = New System.Drawing.Size(486, 22)
        Me.CleanupProgressBar.TabIndex = 1
        '
        'CleanupWorker
        '
        Me.CleanupWorker.WorkerSupportsCancellation = True
        '
        'dlgCleanup
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(510, 118)
        Me.ControlBox = False
        Me.Controls.Add(Me.CleanupProgressBar)
        Me.Controls.Add(Me.CleanupProgressPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCleanup"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cleaning up, please wait..."
        Me.TopMost = True
        CType(Me.CleanupProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CleanupProgressPanel As ProgressPanel
    Friend WithEvents CleanupProgressBar As MarqueeProgressBarControl
    Friend WithEvents CleanupWorker As BackgroundWorker
End Class
