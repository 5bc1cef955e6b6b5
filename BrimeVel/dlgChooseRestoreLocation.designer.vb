<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgChooseRestoreLocation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgChooseRestoreLocation))
        Me.splitCommandLink = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.linkRestoreOther = New Vista_Api.CommandLink()
        Me.linkRestoreDefault = New Vista_Api.CommandLink()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblExplanation = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.splitCommandLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitCommandLink.Panel1.SuspendLayout()
        Me.splitCommandLink.Panel2.SuspendLayout()
        Me.splitCommandLink.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'splitCommandLink
        '
        Me.splitCommandLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitCommandLink.IsSplitterFixed = True
        Me.splitCommandLink.Location = New System.Drawing.Point(0, 0)
        Me.splitCommandLink.Name = "splitCommandLink"
        Me.splitCommandLink.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitCommandLink.Panel1
        '
        Me.splitCommandLink.Panel1.BackColor = System.Drawing.Color.White
        Me.splitCommandLink.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'splitCommandLink.Panel2
        '
        Me.splitCommandLink.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.splitCommandLink.Size = New System.Drawing.Size(434, 329)
        Me.splitCommandLink.SplitterDistance = 276
        Me.splitCommandLink.SplitterWidth = 1
        Me.splitCommandLink.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.81567!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.18433!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.linkRestoreOther, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.linkRestoreDefault, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTitle, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblExplanation, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Padding = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 39.39394!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.60606!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(434, 276)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.questionmark_blue
        Me.PictureBox1.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.TableLayoutPanel2.SetRowSpan(Me.PictureBox1, 2)
        Me.PictureBox1.Size = New System.Drawing.Size(79, 59)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'linkRestoreOther
        '
        Me.linkRestoreOther.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.SetColumnSpan(Me.linkRestoreOther, 2)
        Me.linkRestoreOther.Description = "I'd like to restore my files to a different location (e.g., to a network or remov" &
    "able drive)"
        Me.linkRestoreOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.linkRestoreOther.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.linkRestoreOther.Location = New System.Drawing.Point(5, 179)
        Me.linkRestoreOther.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.linkRestoreOther.Name = "linkRestoreOther"
        Me.linkRestoreOther.Size = New System.Drawing.Size(424, 93)
        Me.linkRestoreOther.TabIndex = 3
        Me.linkRestoreOther.TabStop = False
        Me.linkRestoreOther.Text = "Restore to a different location"
        Me.linkRestoreOther.UseVisualStyleBackColor = True
        '
        'linkRestoreDefault
        '
        Me.linkRestoreDefault.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.SetColumnSpan(Me.linkRestoreDefault, 2)
        Me.linkRestoreDefault.Description = "Restore my files to the default location on this computer only."
        Me.linkRestoreDefault.Dock = System.Windows.Forms.DockStyle.Fill
        Me.linkRestoreDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.linkRestoreDefault.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.linkRestoreDefault.Location = New System.Drawing.Point(5, 90)
        Me.linkRestoreDefault.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.linkRestoreDefault.Name = "linkRestoreDefault"
        Me.linkRestoreDefault.Size = New System.Drawing.Size(424, 85)
        Me.linkRestoreDefault.TabIndex = 2
        Me.linkRestoreDefault.TabStop = False
        Me.linkRestoreDefault.Text = "Restore to this computer"
        Me.linkRestoreDefault.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Franklin Gothic Medium", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTitle.Location = New System.Drawing.Point(90, 2)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(339, 26)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Choose Restore Location"
        '
        'lblExplanation
        '
        Me.lblExplanation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExplanation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblExplanation.Location = New System.Drawing.Point(90, 36)
        Me.lblExplanation.Name = "lblExplanation"
        Me.lblExplanation.Size = New System.Drawing.Size(339, 52)
        Me.lblExplanation.TabIndex = 4
        Me.lblExplanation.Text = "Choose where you would like your BranoBex files restored to."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(434, 52)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(342, 13)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'dlgChooseRestoreLocation
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(434, 329)
        Me.Controls.Add(Me.splitCommandLink)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "backup-and-restore/restore.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgChooseRestoreLocation"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Choose Restore Location"
        Me.splitCommandLink.Panel1.ResumeLayout(False)
        Me.splitCommandLink.Panel2.ResumeLayout(False)
        CType(Me.splitCommandLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitCommandLink.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splitCommandLink As System.Windows.Forms.SplitContainer
    Friend WithEvents lblExplanation As System.Windows.Forms.Label
    Friend WithEvents linkRestoreOther As Vista_Api.CommandLink
    Friend WithEvents linkRestoreDefault As Vista_Api.CommandLink
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
