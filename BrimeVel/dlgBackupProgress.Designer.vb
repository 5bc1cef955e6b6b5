<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgBackupProgress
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgBackupProgress))
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.BackupWorker = New System.ComponentModel.BackgroundWorker()
        Me.BackupProgress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.BackupProgressMarquee = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.BackupProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackupProgressMarquee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(13, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(75, 15)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Backing up..."
        '
        'BackupWorker
        '
        Me.BackupWorker.WorkerReportsProgress = True
        Me.BackupWorker.WorkerSupportsCancellation = True
        '
        'BackupProgress
        '
        Me.BackupProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackupProgress.Location = New System.Drawing.Point(16, 31)
        Me.BackupProgress.Name = "BackupProgress"
        Me.BackupProgress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackupProgress.Size = New System.Drawing.Size(538, 28)
        Me.BackupProgress.TabIndex = 3
        '
        'BackupProgressMarquee
        '
        Me.BackupProgressMarquee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackupProgressMarquee.EditValue = 0
        Me.BackupProgressMarquee.Location = New System.Drawing.Point(16, 31)
        Me.BackupProgressMarquee.Name = "BackupProgressMarquee"
        Me.BackupProgressMarquee.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackupProgressMarquee.Size = New System.Drawing.Size(538, 28)
        Me.BackupProgressMarquee.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(436, 66)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(118, 31)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'dlgBackupProgress
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(566, 109)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.BackupProgressMarquee)
        Me.Controls.Add(Me.BackupProgress)
        Me.Controls.Add(Me.lblStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "dlgBackupProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Backup Progress"
        CType(Me.BackupProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackupProgressMarquee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStatus As Label
    Friend WithEvents BackupWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackupProgress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents BackupProgressMarquee As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
