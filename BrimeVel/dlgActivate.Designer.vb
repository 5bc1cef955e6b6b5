<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgActivate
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.ActivationWizard = New DevExpress.XtraWizard.WizardControl()
        Me.ActivationWizardStart = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.StartPageLayoutControl = New DevExpress.XtraLayout.LayoutControl()
        Me.txtLicenseNumber = New DevExpress.XtraEditors.TextEdit()
        Me.lblActivate = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ActivationWizardActivating = New DevExpress.XtraWizard.WizardPage()
        Me.ActivatingPageLayoutControl = New DevExpress.XtraLayout.LayoutControl()
        Me.txtActivating = New DevExpress.XtraEditors.LabelControl()
        Me.ActivationProgressBar = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem8 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ActivationWizardFinish = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.FinishPageLayoutControl = New DevExpress.XtraLayout.LayoutControl()
        Me.picFinish = New System.Windows.Forms.PictureBox()
        Me.lblFinishText = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.activationWorker = New System.ComponentModel.BackgroundWorker()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.ActivationWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ActivationWizard.SuspendLayout()
        Me.ActivationWizardStart.SuspendLayout()
        CType(Me.StartPageLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StartPageLayoutControl.SuspendLayout()
        CType(Me.txtLicenseNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ActivationWizardActivating.SuspendLayout()
        CType(Me.ActivatingPageLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ActivatingPageLayoutControl.SuspendLayout()
        CType(Me.ActivationProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ActivationWizardFinish.SuspendLayout()
        CType(Me.FinishPageLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FinishPageLayoutControl.SuspendLayout()
        CType(Me.picFinish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ActivationWizard
        '
        Me.ActivationWizard.Controls.Add(Me.ActivationWizardStart)
        Me.ActivationWizard.Controls.Add(Me.ActivationWizardActivating)
        Me.ActivationWizard.Controls.Add(Me.ActivationWizardFinish)
        Me.ActivationWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ActivationWizard.Location = New System.Drawing.Point(0, 0)
        Me.ActivationWizard.Name = "ActivationWizard"
        Me.ActivationWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.ActivationWizardStart, Me.ActivationWizardActivating, Me.ActivationWizardFinish})
        Me.ActivationWizard.Size = New System.Drawing.Size(677, 432)
        Me.ActivationWizard.Text = "Activate TurboLaw"
        Me.ActivationWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'ActivationWizardStart
        '
        Me.ActivationWizardStart.AllowNext = False
        Me.ActivationWizardStart.Controls.Add(Me.StartPageLayoutControl)
        Me.ActivationWizardStart.Name = "ActivationWizardStart"
        Me.ActivationWizardStart.Size = New System.Drawing.Size(617, 264)
        Me.ActivationWizardStart.Text = "Activate your TurboLaw Software"
        '
        'StartPageLayoutControl
        '
        Me.StartPageLayoutControl.Controls.Add(Me.txtLicenseNumber)
        Me.StartPageLayoutControl.Controls.Add(Me.lblActivate)
        Me.StartPageLayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StartPageLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.StartPageLayoutControl.Name = "StartPageLayoutControl"
        Me.StartPageLayoutControl.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(966, 119, 450, 400)
        Me.StartPageLayoutControl.Root = Me.LayoutControlGroup1
        Me.StartPageLayoutControl.Size = New System.Drawing.Size(617, 264)
        Me.StartPageLayoutControl.TabIndex = 3
        Me.StartPageLayoutControl.Text = "LayoutControl1"
        '
        'txtLicenseNumber
        '
        Me.txtLicenseNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicenseNumber.Location = New System.Drawing.Point(185, 111)
        Me.txtLicenseNumber.Name = "txtLicenseNumber"
        Me.txtLicenseNumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseNumber.Properties.Appearance.Options.UseFont = True
        Me.txtLicenseNumber.Size = New System.Drawing.Size(240, 28)
        Me.txtLicenseNumber.StyleController = Me.StartPageLayoutControl
        ToolTipTitleItem1.Text = "License Number"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Enter your license number here to activate the software. Your license number was p" & _
    "rovided when you purchased the software."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtLicenseNumber.SuperTip = SuperToolTip1
        Me.txtLicenseNumber.TabIndex = 1
        '
        'lblActivate
        '
        Me.lblActivate.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActivate.Appearance.Options.UseFont = True
        Me.lblActivate.Location = New System.Drawing.Point(12, 12)
        Me.lblActivate.Name = "lblActivate"
        Me.lblActivate.Size = New System.Drawing.Size(490, 15)
        Me.lblActivate.StyleController = Me.StartPageLayoutControl
        Me.lblActivate.TabIndex = 0
        Me.lblActivate.Text = "To activate your TurboLaw software, please enter your license number below and cl" & _
    "ick 'Next.'"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem2, Me.EmptySpaceItem3, Me.EmptySpaceItem6, Me.EmptySpaceItem7, Me.EmptySpaceItem2})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(617, 264)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lblActivate
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(494, 19)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(494, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.OptionsTableLayoutItem.ColumnIndex = 1
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(103, 19)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtLicenseNumber
        Me.LayoutControlItem2.Location = New System.Drawing.Point(173, 99)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.OptionsTableLayoutItem.RowIndex = 1
        Me.LayoutControlItem2.Size = New System.Drawing.Size(244, 32)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(417, 99)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.OptionsTableLayoutItem.ColumnIndex = 1
        Me.EmptySpaceItem3.OptionsTableLayoutItem.RowIndex = 2
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(180, 32)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 19)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(173, 112)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(173, 19)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(424, 80)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 131)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.OptionsTableLayoutItem.RowIndex = 2
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(597, 113)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'ActivationWizardActivating
        '
        Me.ActivationWizardActivating.AllowBack = False
        Me.ActivationWizardActivating.AllowFinish = False
        Me.ActivationWizardActivating.AllowNext = False
        Me.ActivationWizardActivating.Controls.Add(Me.ActivatingPageLayoutControl)
        Me.ActivationWizardActivating.Name = "ActivationWizardActivating"
        Me.ActivationWizardActivating.Size = New System.Drawing.Size(617, 264)
        Me.ActivationWizardActivating.Text = "Activating your Software"
        '
        'ActivatingPageLayoutControl
        '
        Me.ActivatingPageLayoutControl.Controls.Add(Me.txtActivating)
        Me.ActivatingPageLayoutControl.Controls.Add(Me.ActivationProgressBar)
        Me.ActivatingPageLayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ActivatingPageLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.ActivatingPageLayoutControl.Name = "ActivatingPageLayoutControl"
        Me.ActivatingPageLayoutControl.Root = Me.LayoutControlGroup2
        Me.ActivatingPageLayoutControl.Size = New System.Drawing.Size(617, 264)
        Me.ActivatingPageLayoutControl.TabIndex = 0
        Me.ActivatingPageLayoutControl.Text = "LayoutControl2"
        '
        'txtActivating
        '
        Me.txtActivating.Location = New System.Drawing.Point(12, 110)
        Me.txtActivating.Name = "txtActivating"
        Me.txtActivating.Size = New System.Drawing.Size(121, 13)
        Me.txtActivating.StyleController = Me.ActivatingPageLayoutControl
        Me.txtActivating.TabIndex = 5
        Me.txtActivating.Text = "Activating, please wait..."
        '
        'ActivationProgressBar
        '
        Me.ActivationProgressBar.EditValue = ""
        Me.ActivationProgressBar.Location = New System.Drawing.Point(12, 127)
        Me.ActivationProgressBar.Name = "ActivationProgressBar"
        Me.ActivationProgressBar.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivationProgressBar.Size = New System.Drawing.Size(593, 18)
        Me.ActivationProgressBar.StyleController = Me.ActivatingPageLayoutControl
        Me.ActivationProgressBar.TabIndex = 4
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.EmptySpaceItem5, Me.EmptySpaceItem8, Me.LayoutControlItem5})
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(617, 264)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.ActivationProgressBar
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 115)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(597, 22)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(597, 98)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 137)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(597, 107)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtActivating
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 98)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(597, 17)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'ActivationWizardFinish
        '
        Me.ActivationWizardFinish.Controls.Add(Me.FinishPageLayoutControl)
        Me.ActivationWizardFinish.Name = "ActivationWizardFinish"
        Me.ActivationWizardFinish.Size = New System.Drawing.Size(617, 264)
        Me.ActivationWizardFinish.Text = "Activation Complete"
        '
        'FinishPageLayoutControl
        '
        Me.FinishPageLayoutControl.Controls.Add(Me.picFinish)
        Me.FinishPageLayoutControl.Controls.Add(Me.lblFinishText)
        Me.FinishPageLayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FinishPageLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.FinishPageLayoutControl.Name = "FinishPageLayoutControl"
        Me.FinishPageLayoutControl.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1038, 142, 450, 400)
        Me.FinishPageLayoutControl.Root = Me.LayoutControlGroup3
        Me.FinishPageLayoutControl.Size = New System.Drawing.Size(617, 264)
        Me.FinishPageLayoutControl.TabIndex = 0
        Me.FinishPageLayoutControl.Text = "LayoutControl3"
        '
        'picFinish
        '
        Me.picFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFinish.Location = New System.Drawing.Point(12, 12)
        Me.picFinish.MaximumSize = New System.Drawing.Size(32, 32)
        Me.picFinish.Name = "picFinish"
        Me.picFinish.Size = New System.Drawing.Size(32, 32)
        Me.picFinish.TabIndex = 5
        Me.picFinish.TabStop = False
        '
        'lblFinishText
        '
        Me.lblFinishText.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinishText.Appearance.Options.UseFont = True
        Me.lblFinishText.Appearance.Options.UseTextOptions = True
        Me.lblFinishText.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblFinishText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFinishText.Location = New System.Drawing.Point(54, 12)
        Me.lblFinishText.Name = "lblFinishText"
        Me.lblFinishText.Size = New System.Drawing.Size(551, 240)
        Me.lblFinishText.StyleController = Me.FinishPageLayoutControl
        Me.lblFinishText.TabIndex = 4
        Me.lblFinishText.Text = "Activation Complete"
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem7})
        Me.LayoutControlGroup3.Name = "Root"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(617, 264)
        Me.LayoutControlGroup3.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.lblFinishText
        Me.LayoutControlItem6.Location = New System.Drawing.Point(42, 0)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(15, 19)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(555, 244)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.picFinish
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(104, 64)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(1, 1)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(42, 244)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'activationWorker
        '
        Me.activationWorker.WorkerSupportsCancellation = True
        '
        'dlgActivate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 432)
        Me.Controls.Add(Me.ActivationWizard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.myHelpProvider.SetHelpKeyword(Me, "activation.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgActivate"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activate TurboLaw"
        CType(Me.ActivationWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ActivationWizard.ResumeLayout(False)
        Me.ActivationWizardStart.ResumeLayout(False)
        CType(Me.StartPageLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StartPageLayoutControl.ResumeLayout(False)
        CType(Me.txtLicenseNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ActivationWizardActivating.ResumeLayout(False)
        CType(Me.ActivatingPageLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ActivatingPageLayoutControl.ResumeLayout(False)
        CType(Me.ActivationProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ActivationWizardFinish.ResumeLayout(False)
        CType(Me.FinishPageLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FinishPageLayoutControl.ResumeLayout(False)
        CType(Me.picFinish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ActivationWizard As DevExpress.XtraWizard.WizardControl
    Friend WithEvents ActivationWizardStart As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents ActivationWizardActivating As DevExpress.XtraWizard.WizardPage
    Friend WithEvents ActivationWizardFinish As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents activationWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtLicenseNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblActivate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StartPageLayoutControl As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ActivatingPageLayoutControl As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents ActivationProgressBar As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem8 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtActivating As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FinishPageLayoutControl As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblFinishText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents picFinish As System.Windows.Forms.PictureBox
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
End Class
