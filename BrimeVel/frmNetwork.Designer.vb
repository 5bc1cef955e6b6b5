<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetwork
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNetwork))
        Me.NetworkWizardControl = New DevExpress.XtraWizard.WizardControl()
        Me.NetworkWizardPage1 = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.lblNetworkTitle = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.linkNetwork = New Vista_Api.CommandLink()
        Me.linkStandAlone = New Vista_Api.CommandLink()
        Me.NetworkWizardPage2 = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.chkCopyFiles = New System.Windows.Forms.CheckBox()
        Me.lblFinishText = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.lblSelectedFolder = New System.Windows.Forms.Label()
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton()
        Me.lblChooseFolderTitle = New System.Windows.Forms.Label()
        Me.components = New System.ComponentModel.Container()
        Me.tipError = New System.Windows.Forms.ToolTip(Me.components)
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.NetworkWizardControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NetworkWizardControl.SuspendLayout()
        Me.NetworkWizardPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.NetworkWizardPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'NetworkWizardControl
        '
        Me.NetworkWizardControl.Controls.Add(Me.NetworkWizardPage1)
        Me.NetworkWizardControl.Controls.Add(Me.NetworkWizardPage2)
        Me.NetworkWizardControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NetworkWizardControl.Location = New System.Drawing.Point(0, 0)
        Me.NetworkWizardControl.Name = "NetworkWizardControl"
        Me.NetworkWizardControl.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.NetworkWizardPage1, Me.NetworkWizardPage2})
        Me.NetworkWizardControl.Size = New System.Drawing.Size(649, 401)
        Me.NetworkWizardControl.Text = "Configure BranoBex for use on a network"
        Me.NetworkWizardControl.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'NetworkWizardPage1
        '
        Me.NetworkWizardPage1.AllowNext = False
        Me.NetworkWizardPage1.Controls.Add(Me.lblNetworkTitle)
        Me.NetworkWizardPage1.Controls.Add(Me.Panel1)
        Me.NetworkWizardPage1.Name = "NetworkWizardPage1"
        Me.NetworkWizardPage1.Size = New System.Drawing.Size(589, 234)
        Me.NetworkWizardPage1.Text = "Are you using BranoBex on a network?"
        '
        'lblNetworkTitle
        '
        Me.lblNetworkTitle.AutoSize = True
        Me.lblNetworkTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblNetworkTitle.Location = New System.Drawing.Point(4, 4)
        Me.lblNetworkTitle.Name = "lblNetworkTitle"
        Me.lblNetworkTitle.Size = New System.Drawing.Size(526, 17)
        Me.lblNetworkTitle.TabIndex = 2
        Me.lblNetworkTitle.Text = "Select whether you will be using BranoBex by itself (stand-alone) or as part of a " & _
    "network."
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.linkNetwork)
        Me.Panel1.Controls.Add(Me.linkStandAlone)
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(586, 207)
        Me.Panel1.TabIndex = 3
        '
        'linkNetwork
        '
        Me.linkNetwork.BackColor = System.Drawing.Color.White
        Me.linkNetwork.Description = "I want to share my cases with other BranoBex users. I will choose the network fol" & _
    "der where my files are located."
        Me.linkNetwork.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.linkNetwork.Location = New System.Drawing.Point(65, 24)
        Me.linkNetwork.Name = "linkNetwork"
        Me.linkNetwork.Size = New System.Drawing.Size(465, 72)
        Me.linkNetwork.TabIndex = 1
        Me.linkNetwork.TabStop = False
        Me.linkNetwork.Text = "Yes, I am using BranoBex on a network"
        Me.linkNetwork.UseVisualStyleBackColor = True
        '
        'linkStandAlone
        '
        Me.linkStandAlone.BackColor = System.Drawing.Color.White
        Me.linkStandAlone.Description = "My BranoBex cases will be visible only to me. If I was networked previously, I wi" & _
    "ll be switched back to the cases on my computer."
        Me.linkStandAlone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.linkStandAlone.Location = New System.Drawing.Point(65, 102)
        Me.linkStandAlone.Name = "linkStandAlone"
        Me.linkStandAlone.Size = New System.Drawing.Size(465, 72)
        Me.linkStandAlone.TabIndex = 0
        Me.linkStandAlone.TabStop = False
        Me.linkStandAlone.Text = "No, I am not using BranoBex on a network"
        Me.linkStandAlone.UseVisualStyleBackColor = True
        '
        'NetworkWizardPage2
        '
        Me.NetworkWizardPage2.Controls.Add(Me.chkCopyFiles)
        Me.NetworkWizardPage2.Controls.Add(Me.lblFinishText)
        Me.NetworkWizardPage2.Controls.Add(Me.txtFolder)
        Me.NetworkWizardPage2.Controls.Add(Me.lblSelectedFolder)
        Me.NetworkWizardPage2.Controls.Add(Me.btnBrowse)
        Me.NetworkWizardPage2.Controls.Add(Me.lblChooseFolderTitle)
        Me.NetworkWizardPage2.Name = "NetworkWizardPage2"
        Me.NetworkWizardPage2.Size = New System.Drawing.Size(589, 234)
        Me.NetworkWizardPage2.Text = "Choose your network folder"
        '
        'chkCopyFiles
        '
        Me.chkCopyFiles.AutoSize = True
        Me.chkCopyFiles.BackColor = System.Drawing.Color.Transparent
        Me.chkCopyFiles.Location = New System.Drawing.Point(109, 183)
        Me.chkCopyFiles.Name = "chkCopyFiles"
        Me.chkCopyFiles.Size = New System.Drawing.Size(405, 21)
        Me.chkCopyFiles.TabIndex = 5
        Me.chkCopyFiles.Text = "I want to copy my existing BranoBex files to the folder I selected."
        Me.chkCopyFiles.UseVisualStyleBackColor = False
        Me.chkCopyFiles.Visible = False
        '
        'lblFinishText
        '
        Me.lblFinishText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinishText.AutoSize = True
        Me.lblFinishText.BackColor = System.Drawing.Color.Transparent
        Me.lblFinishText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinishText.Location = New System.Drawing.Point(172, 219)
        Me.lblFinishText.Name = "lblFinishText"
        Me.lblFinishText.Size = New System.Drawing.Size(414, 15)
        Me.lblFinishText.TabIndex = 4
        Me.lblFinishText.Text = "When you have finished selecting a folder, click 'Finish' to save your changes."
        '
        'txtFolder
        '
        Me.txtFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolder.Location = New System.Drawing.Point(109, 152)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(477, 25)
        Me.txtFolder.TabIndex = 3
        '
        'lblSelectedFolder
        '
        Me.lblSelectedFolder.AutoSize = True
        Me.lblSelectedFolder.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectedFolder.Location = New System.Drawing.Point(4, 155)
        Me.lblSelectedFolder.Name = "lblSelectedFolder"
        Me.lblSelectedFolder.Size = New System.Drawing.Size(99, 17)
        Me.lblSelectedFolder.TabIndex = 2
        Me.lblSelectedFolder.Text = "Selected folder:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Appearance.Options.UseFont = True
        Me.btnBrowse.Location = New System.Drawing.Point(204, 84)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(180, 42)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse"
        '
        'lblChooseFolderTitle
        '
        Me.lblChooseFolderTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChooseFolderTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblChooseFolderTitle.Location = New System.Drawing.Point(4, 4)
        Me.lblChooseFolderTitle.Name = "lblChooseFolderTitle"
        Me.lblChooseFolderTitle.Size = New System.Drawing.Size(582, 61)
        Me.lblChooseFolderTitle.TabIndex = 0
        Me.lblChooseFolderTitle.Text = "Select the folder on your network where your BranoBex data files are located, or" & _
    " where you would like them to be located, such as on a network server."
        '
        'tipError
        '
        Me.tipError.IsBalloon = True
        '
        'frmNetwork
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(649, 401)
        Me.Controls.Add(Me.NetworkWizardControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.myHelpProvider.SetHelpKeyword(Me, "networking/network-setup-assistant.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNetwork"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure for Network"
        CType(Me.NetworkWizardControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NetworkWizardControl.ResumeLayout(False)
        Me.NetworkWizardPage1.ResumeLayout(False)
        Me.NetworkWizardPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.NetworkWizardPage2.ResumeLayout(False)
        Me.NetworkWizardPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NetworkWizardControl As DevExpress.XtraWizard.WizardControl
    Friend WithEvents NetworkWizardPage1 As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents NetworkWizardPage2 As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents lblNetworkTitle As System.Windows.Forms.Label
    Friend WithEvents linkNetwork As Vista_Api.CommandLink
    Friend WithEvents linkStandAlone As Vista_Api.CommandLink
    Friend WithEvents btnBrowse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblChooseFolderTitle As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblSelectedFolder As System.Windows.Forms.Label
    Friend WithEvents lblFinishText As System.Windows.Forms.Label
    Friend WithEvents chkCopyFiles As System.Windows.Forms.CheckBox
    Friend WithEvents tipError As System.Windows.Forms.ToolTip
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
