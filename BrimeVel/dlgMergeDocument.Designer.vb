<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgMergeDocument
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgMergeDocument))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.MergeWorker = New System.ComponentModel.BackgroundWorker()
        Me.LetterheadWorker = New System.ComponentModel.BackgroundWorker()
        Me.ProgressDocumentMarquee = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.ProgressDocument = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BlankWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.ProgressDocumentMarquee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressDocument.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(370, 17)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Please wait a moment while BranoBex creates your document."
        '
        'MergeWorker
        '
        Me.MergeWorker.WorkerReportsProgress = True
        Me.MergeWorker.WorkerSupportsCancellation = True
        '
        'LetterheadWorker
        '
        Me.LetterheadWorker.WorkerReportsProgress = True
        Me.LetterheadWorker.WorkerSupportsCancellation = True
        '
        'ProgressDocumentMarquee
        '
        Me.ProgressDocumentMarquee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressDocumentMarquee.EditValue = 0
        Me.ProgressDocumentMarquee.Location = New System.Drawing.Point(15, 30)
        Me.ProgressDocumentMarquee.Name = "ProgressDocumentMarquee"
        Me.ProgressDocumentMarquee.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressDocumentMarquee.Size = New System.Drawing.Size(425, 35)
        Me.ProgressDocumentMarquee.TabIndex = 3
        '
        'ProgressDocument
        '
        Me.ProgressDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressDocument.Location = New System.Drawing.Point(15, 30)
        Me.ProgressDocument.Name = "ProgressDocument"
        Me.ProgressDocument.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressDocument.Size = New System.Drawing.Size(425, 35)
        Me.ProgressDocument.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.Location = New System.Drawing.Point(341, 71)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(99, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'BlankWorker
        '
        Me.BlankWorker.WorkerReportsProgress = True
        Me.BlankWorker.WorkerSupportsCancellation = True
        '
        'dlgMergeDocument
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(452, 111)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ProgressDocument)
        Me.Controls.Add(Me.ProgressDocumentMarquee)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "dlgMergeDocument"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Creating Document..."
        CType(Me.ProgressDocumentMarquee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressDocument.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents MergeWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents LetterheadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressDocumentMarquee As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents ProgressDocument As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BlankWorker As System.ComponentModel.BackgroundWorker
End Class
