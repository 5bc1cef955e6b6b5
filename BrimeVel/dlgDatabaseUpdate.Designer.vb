<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgDatabaseUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(dlgDatabaseUpdate))
        Me.myProgressPanel = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.myProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.DbUpgradeWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.myProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myProgressPanel
        '
        Me.myProgressPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.myProgressPanel.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.myProgressPanel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myProgressPanel.Appearance.Options.UseBackColor = True
        Me.myProgressPanel.Appearance.Options.UseFont = True
        Me.myProgressPanel.AppearanceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.myProgressPanel.AppearanceCaption.Options.UseFont = True
        Me.myProgressPanel.AppearanceDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.myProgressPanel.AppearanceDescription.Options.UseFont = True
        Me.myProgressPanel.Caption = "Updating Database, Please Wait..."
        Me.myProgressPanel.Description = "This may take a few minutes, but will only happen once."
        Me.myProgressPanel.Location = New System.Drawing.Point(13, 13)
        Me.myProgressPanel.LookAndFeel.SkinName = "Seven"
        Me.myProgressPanel.Name = "myProgressPanel"
        Me.myProgressPanel.Size = New System.Drawing.Size(415, 71)
        Me.myProgressPanel.TabIndex = 0
        Me.myProgressPanel.Text = "ProgressPanel1"
        '
        'myProgressBar
        '
        Me.myProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.myProgressBar.Location = New System.Drawing.Point(12, 90)
        Me.myProgressBar.Name = "myProgressBar"
        Me.myProgressBar.Properties.LookAndFeel.SkinName = "Seven"
        Me.myProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.myProgressBar.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.myProgressBar.Size = New System.Drawing.Size(416, 20)
        Me.myProgressBar.TabIndex = 1
        '
        'DbUpgradeWorker
        '
        Me.DbUpgradeWorker.WorkerReportsProgress = True
        '
        'dlgDatabaseUpdate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 123)
        Me.Controls.Add(Me.myProgressBar)
        Me.Controls.Add(Me.myProgressPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDatabaseUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Updating Database"
        CType(Me.myProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents myProgressPanel As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents myProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents DbUpgradeWorker As System.ComponentModel.BackgroundWorker
End Class
