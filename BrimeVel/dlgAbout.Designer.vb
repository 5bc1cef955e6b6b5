<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAbout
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAbout))
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.LabelControl1 = New System.Windows.Forms.Label()
        Me.tmrCredits = New System.Windows.Forms.Timer(Me.components)
        Me.lnkFamFamFamIcons = New System.Windows.Forms.LinkLabel()
        Me.lnkTangoIcons = New System.Windows.Forms.LinkLabel()
        Me.lnkCrystalIcons = New System.Windows.Forms.LinkLabel()
        Me.lblIconsCredit = New System.Windows.Forms.Label()
        Me.lblLicenseStatus = New System.Windows.Forms.Label()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.lblTrademark = New System.Windows.Forms.Label()
        Me.CreditsPanel = New DevExpress.XtraEditors.PanelControl()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.AboutLayoutControl = New DevExpress.XtraLayout.LayoutControl()
        Me.AboutLayoutGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AboutLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AboutLayoutControl.SuspendLayout()
        CType(Me.AboutLayoutGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picLogo.Image = My.Resources.Resources.BranoBex_logo_2017_01
        Me.picLogo.Location = New System.Drawing.Point(0, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(494, 81)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(2, 2)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(456, 27)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version"
        '
        'lblCopyright
        '
        Me.lblCopyright.Location = New System.Drawing.Point(2, 33)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(456, 20)
        Me.lblCopyright.TabIndex = 3
        Me.lblCopyright.Text = "Copyright"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(15, 390)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(368, 84)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = resources.GetString("LabelControl1.Text")
        Me.LabelControl1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tmrCredits
        '
        Me.tmrCredits.Enabled = True
        Me.tmrCredits.Interval = 50
        '
        'lnkFamFamFamIcons
        '
        Me.lnkFamFamFamIcons.AutoSize = True
        Me.lnkFamFamFamIcons.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkFamFamFamIcons.Location = New System.Drawing.Point(338, 375)
        Me.lnkFamFamFamIcons.Name = "lnkFamFamFamIcons"
        Me.lnkFamFamFamIcons.Size = New System.Drawing.Size(138, 15)
        Me.lnkFamFamFamIcons.TabIndex = 13
        Me.lnkFamFamFamIcons.TabStop = True
        Me.lnkFamFamFamIcons.Text = "Silk Icon Set"
        '
        'lnkTangoIcons
        '
        Me.lnkTangoIcons.AutoSize = True
        Me.lnkTangoIcons.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTangoIcons.Location = New System.Drawing.Point(205, 375)
        Me.lnkTangoIcons.Name = "lnkTangoIcons"
        Me.lnkTangoIcons.Size = New System.Drawing.Size(126, 15)
        Me.lnkTangoIcons.TabIndex = 12
        Me.lnkTangoIcons.TabStop = True
        Me.lnkTangoIcons.Text = "Tango Desktop Project"
        '
        'lnkCrystalIcons
        '
        Me.lnkCrystalIcons.AutoSize = True
        Me.lnkCrystalIcons.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCrystalIcons.Location = New System.Drawing.Point(90, 375)
        Me.lnkCrystalIcons.Name = "lnkCrystalIcons"
        Me.lnkCrystalIcons.Size = New System.Drawing.Size(109, 15)
        Me.lnkCrystalIcons.TabIndex = 11
        Me.lnkCrystalIcons.TabStop = True
        Me.lnkCrystalIcons.Text = "Crystal Icon Project"
        '
        'lblIconsCredit
        '
        Me.lblIconsCredit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIconsCredit.Location = New System.Drawing.Point(12, 375)
        Me.lblIconsCredit.Name = "lblIconsCredit"
        Me.lblIconsCredit.Size = New System.Drawing.Size(72, 15)
        Me.lblIconsCredit.TabIndex = 10
        Me.lblIconsCredit.Text = "Icons by:"
        '
        'lblLicenseStatus
        '
        Me.lblLicenseStatus.Location = New System.Drawing.Point(2, 82)
        Me.lblLicenseStatus.Name = "lblLicenseStatus"
        Me.lblLicenseStatus.Size = New System.Drawing.Size(456, 20)
        Me.lblLicenseStatus.TabIndex = 14
        Me.lblLicenseStatus.Text = "Support for this code will expire on:"
        '
        'lblTrademark
        '
        Me.lblTrademark.Location = New System.Drawing.Point(2, 57)
        Me.lblTrademark.Name = "lblTrademark"
        Me.lblTrademark.Size = New System.Drawing.Size(456, 21)
        Me.lblTrademark.TabIndex = 15
        Me.lblTrademark.Text = "Trademark"
        '
        'CreditsPanel
        '
        Me.CreditsPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CreditsPanel.Location = New System.Drawing.Point(15, 190)
        Me.CreditsPanel.Name = "CreditsPanel"
        Me.CreditsPanel.Size = New System.Drawing.Size(461, 182)
        Me.CreditsPanel.TabIndex = 16
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(389, 442)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(93, 28)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        '
        'AboutLayoutControl
        '
        Me.AboutLayoutControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AboutLayoutControl.Controls.Add(Me.lblLicenseStatus)
        Me.AboutLayoutControl.Controls.Add(Me.lblTrademark)
        Me.AboutLayoutControl.Controls.Add(Me.lblVersion)
        Me.AboutLayoutControl.Controls.Add(Me.lblCopyright)
        Me.AboutLayoutControl.Location = New System.Drawing.Point(15, 82)
        Me.AboutLayoutControl.Margin = New System.Windows.Forms.Padding(0)
        Me.AboutLayoutControl.Name = "AboutLayoutControl"
        Me.AboutLayoutControl.Root = Me.AboutLayoutGroup
        Me.AboutLayoutControl.Size = New System.Drawing.Size(460, 104)
        Me.AboutLayoutControl.TabIndex = 18
        Me.AboutLayoutControl.Text = "LayoutControl1"
        '
        'AboutLayoutGroup
        '
        Me.AboutLayoutGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.AboutLayoutGroup.GroupBordersVisible = False
        Me.AboutLayoutGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.AboutLayoutGroup.Name = "AboutLayoutGroup"
        Me.AboutLayoutGroup.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.AboutLayoutGroup.Size = New System.Drawing.Size(460, 104)
        Me.AboutLayoutGroup.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lblVersion
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(460, 31)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.lblCopyright
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(460, 24)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.lblTrademark
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 55)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(460, 25)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.lblLicenseStatus
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 80)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(460, 24)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'dlgAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(494, 482)
        Me.Controls.Add(Me.AboutLayoutControl)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.CreditsPanel)
        Me.Controls.Add(Me.lnkFamFamFamIcons)
        Me.Controls.Add(Me.lnkTangoIcons)
        Me.Controls.Add(Me.lnkCrystalIcons)
        Me.Controls.Add(Me.lblIconsCredit)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.picLogo)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "index.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAbout"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AboutLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AboutLayoutControl.ResumeLayout(False)
        CType(Me.AboutLayoutGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents picLogo As PictureBox
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblCopyright As Label
    Friend WithEvents LabelControl1 As Label
    Friend WithEvents tmrCredits As Timer
    Friend WithEvents lnkFamFamFamIcons As LinkLabel
    Friend WithEvents lnkTangoIcons As LinkLabel
    Friend WithEvents lnkCrystalIcons As LinkLabel
    Friend WithEvents lblIconsCredit As Label
    Friend WithEvents lblLicenseStatus As Label
    Friend WithEvents myHelpProvider As HelpProvider
    Friend WithEvents lblTrademark As Label
    Friend WithEvents CreditsPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AboutLayoutControl As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents AboutLayoutGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
End Class
