<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgRestoreProgress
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgRestoreProgress))
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.RestoreWorker = New System.ComponentModel.BackgroundWorker()
        Me.RestoreProgress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.RestoreProgressMarquee = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.RestoreProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RestoreProgressMarquee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(13, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(66, 15)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Restoring..."
        '
        'RestoreWorker
        '
        Me.RestoreWorker.WorkerReportsProgress = True
        Me.RestoreWorker.WorkerSupportsCancellation = True
        '
        'RestoreProgress
        '
        Me.RestoreProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RestoreProgress.Location = New System.Drawing.Point(16, 30)
        Me.RestoreProgress.Name = "RestoreProgress"
        Me.RestoreProgress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestoreProgress.Size = New System.Drawing.Size(538, 29)
        Me.RestoreProgress.TabIndex = 3
        '
        'RestoreProgressMarquee
        '
        Me.RestoreProgressMarquee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RestoreProgressMarquee.EditValue = 0
        Me.RestoreProgressMarquee.Location = New System.Drawing.Point(16, 31)
        Me.RestoreProgressMarquee.Name = "RestoreProgressMarquee"
        Me.RestoreProgressMarquee.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestoreProgressMarquee.Size = New System.Drawing.Size(538, 28)
        Me.RestoreProgressMarquee.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.Location = New System.Drawing.Point(452, 65)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(102, 32)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'dlgRestoreProgress
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(566, 109)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.RestoreProgressMarquee)
        Me.Controls.Add(Me.RestoreProgress)
        Me.Controls.Add(Me.lblStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "dlgRestoreProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Restore Progress"
        CType(Me.RestoreProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RestoreProgressMarquee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStatus As Label
    Friend WithEvents RestoreWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents RestoreProgress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents RestoreProgressMarquee As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
