<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOfflineProgress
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOfflineProgress))
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.SyncWorker = New System.ComponentModel.BackgroundWorker()
        Me.SyncProgress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.SyncProgressMarquee = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.SyncProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SyncProgressMarquee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(13, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(203, 15)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Preparing BranoBex to work offline..."
        '
        'SyncWorker
        '
        Me.SyncWorker.WorkerReportsProgress = True
        Me.SyncWorker.WorkerSupportsCancellation = True
        '
        'SyncProgress
        '
        Me.SyncProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SyncProgress.Location = New System.Drawing.Point(16, 30)
        Me.SyncProgress.Name = "SyncProgress"
        Me.SyncProgress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyncProgress.Size = New System.Drawing.Size(538, 29)
        Me.SyncProgress.TabIndex = 3
        '
        'SyncProgressMarquee
        '
        Me.SyncProgressMarquee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SyncProgressMarquee.EditValue = 0
        Me.SyncProgressMarquee.Location = New System.Drawing.Point(16, 30)
        Me.SyncProgressMarquee.Name = "SyncProgressMarquee"
        Me.SyncProgressMarquee.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyncProgressMarquee.Size = New System.Drawing.Size(538, 29)
        Me.SyncProgressMarquee.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(444, 65)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 32)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'dlgOfflineProgress
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(566, 109)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.SyncProgressMarquee)
        Me.Controls.Add(Me.SyncProgress)
        Me.Controls.Add(Me.lblStatus)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(250, 148)
        Me.Name = "dlgOfflineProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Sync Progress"
        CType(Me.SyncProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SyncProgressMarquee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents SyncWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SyncProgress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents SyncProgressMarquee As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
