<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgBackupWarning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgBackupWarning))
        Me.lblWarningTitle = New System.Windows.Forms.Label()
        Me.lstCases = New System.Windows.Forms.ListView()
        Me.colCaseName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFolder = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblWarningTitle
        '
        Me.lblWarningTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWarningTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblWarningTitle.Name = "lblWarningTitle"
        Me.lblWarningTitle.Size = New System.Drawing.Size(355, 72)
        Me.lblWarningTitle.TabIndex = 0
        Me.lblWarningTitle.Text = "The following cases are using custom folders (i.e., the ""Alternate Case Folder"" o" &
    "ption), and cannot be backed up by BranoBex. You will have to back up the files f" &
    "or these cases yourself."
        '
        'lstCases
        '
        Me.lstCases.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCaseName, Me.colFolder})
        Me.lstCases.FullRowSelect = True
        Me.lstCases.Location = New System.Drawing.Point(15, 84)
        Me.lstCases.MultiSelect = False
        Me.lstCases.Name = "lstCases"
        Me.lstCases.Size = New System.Drawing.Size(352, 219)
        Me.lstCases.TabIndex = 1
        Me.lstCases.UseCompatibleStateImageBehavior = False
        Me.lstCases.View = System.Windows.Forms.View.Details
        '
        'colCaseName
        '
        Me.colCaseName.Text = "Case Name"
        '
        'colFolder
        '
        Me.colFolder.Text = "Custom Folder"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(262, 309)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 28)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'dlgBackupWarning
        '
        Me.AcceptButton = Me.btnOK
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(379, 349)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lstCases)
        Me.Controls.Add(Me.lblWarningTitle)
        Me.myHelpProvider.SetHelpKeyword(Me, "backup-and-restore/backup.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "dlgBackupWarning"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Backup Warning"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblWarningTitle As Label
    Friend WithEvents lstCases As ListView
    Friend WithEvents colCaseName As ColumnHeader
    Friend WithEvents colFolder As ColumnHeader
    Friend WithEvents myHelpProvider As HelpProvider
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
End Class
