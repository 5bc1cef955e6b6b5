Namespace MoveTurboLaw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.myWizardControl = New DevExpress.XtraWizard.WizardControl()
        Me.PageStart = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.clnkFinishMigration = New Vista_Api.CommandLink()
        Me.clnkStartMigration = New Vista_Api.CommandLink()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PageSaveFile = New DevExpress.XtraWizard.WizardPage()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.ButtonEditBrowse = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.PageFinish = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.lblFinishText = New DevExpress.XtraEditors.LabelControl()
        Me.PageCreateMigrate = New DevExpress.XtraWizard.WizardPage()
        Me.lblCreateStatus = New DevExpress.XtraEditors.LabelControl()
        Me.myCreateProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.myCreateMarqueeProgressBar = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.PageOpenMigration = New DevExpress.XtraWizard.WizardPage()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.ButtonEditOpen = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.PageExtractMigrate = New DevExpress.XtraWizard.WizardPage()
        Me.lblMigratingStatus = New System.Windows.Forms.Label()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.myMigrateProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.myDefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.CreateMigrationWorker = New System.ComponentModel.BackgroundWorker()
        Me.ExtractMigrationWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.myWizardControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.myWizardControl.SuspendLayout()
        Me.PageStart.SuspendLayout()
        Me.PageSaveFile.SuspendLayout()
        CType(Me.ButtonEditBrowse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageFinish.SuspendLayout()
        Me.PageCreateMigrate.SuspendLayout()
        CType(Me.myCreateProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myCreateMarqueeProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageOpenMigration.SuspendLayout()
        CType(Me.ButtonEditOpen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageExtractMigrate.SuspendLayout()
        CType(Me.myMigrateProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myWizardControl
        '
        Me.myWizardControl.Controls.Add(Me.PageStart)
        Me.myWizardControl.Controls.Add(Me.PageSaveFile)
        Me.myWizardControl.Controls.Add(Me.PageFinish)
        Me.myWizardControl.Controls.Add(Me.PageCreateMigrate)
        Me.myWizardControl.Controls.Add(Me.PageOpenMigration)
        Me.myWizardControl.Controls.Add(Me.PageExtractMigrate)
        Me.myWizardControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.myWizardControl.Location = New System.Drawing.Point(0, 0)
        Me.myWizardControl.MinimumSize = New System.Drawing.Size(100, 107)
        Me.myWizardControl.Name = "myWizardControl"
        Me.myWizardControl.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.PageStart, Me.PageSaveFile, Me.PageCreateMigrate, Me.PageOpenMigration, Me.PageExtractMigrate, Me.PageFinish})
        Me.myWizardControl.Size = New System.Drawing.Size(597, 397)
        Me.myWizardControl.Text = "Move TurboLaw to a New Computer"
        Me.myWizardControl.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'PageStart
        '
        Me.PageStart.AllowBack = False
        Me.PageStart.AllowNext = False
        Me.PageStart.Controls.Add(Me.clnkFinishMigration)
        Me.PageStart.Controls.Add(Me.clnkStartMigration)
        Me.PageStart.Controls.Add(Me.LabelControl1)
        Me.PageStart.Name = "PageStart"
        Me.PageStart.Size = New System.Drawing.Size(537, 230)
        Me.PageStart.Text = "Old computer or new computer?"
        '
        'clnkFinishMigration
        '
        Me.clnkFinishMigration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clnkFinishMigration.BackColor = System.Drawing.Color.White
        Me.clnkFinishMigration.Description = "I've installed TurboLaw and want to finish moving my TurboLaw data to this compu" &
    "ter."
        Me.clnkFinishMigration.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.clnkFinishMigration.Location = New System.Drawing.Point(29, 122)
        Me.clnkFinishMigration.Name = "clnkFinishMigration"
        Me.clnkFinishMigration.Size = New System.Drawing.Size(483, 77)
        Me.clnkFinishMigration.TabIndex = 2
        Me.clnkFinishMigration.TabStop = False
        Me.clnkFinishMigration.Text = "This is my new computer"
        Me.clnkFinishMigration.UseVisualStyleBackColor = True
        '
        'clnkStartMigration
        '
        Me.clnkStartMigration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clnkStartMigration.BackColor = System.Drawing.Color.White
        Me.clnkStartMigration.Description = "This computer already has my TurboLaw data on it, and I want to start moving my " &
    "data to a new computer."
        Me.clnkStartMigration.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.clnkStartMigration.Location = New System.Drawing.Point(29, 39)
        Me.clnkStartMigration.Name = "clnkStartMigration"
        Me.clnkStartMigration.Size = New System.Drawing.Size(483, 77)
        Me.clnkStartMigration.TabIndex = 1
        Me.clnkStartMigration.TabStop = False
        Me.clnkStartMigration.Text = "This is my old computer"
        Me.clnkStartMigration.UseVisualStyleBackColor = True
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(531, 30)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Select whether this is your old computer or your new computer. (Make sure TurboLa" &
    "w is closed before you begin.)"
        '
        'PageSaveFile
        '
        Me.PageSaveFile.AllowNext = False
        Me.PageSaveFile.Controls.Add(Me.LabelControl3)
        Me.PageSaveFile.Controls.Add(Me.ButtonEditBrowse)
        Me.PageSaveFile.Controls.Add(Me.LabelControl2)
        Me.PageSaveFile.Name = "PageSaveFile"
        Me.PageSaveFile.Size = New System.Drawing.Size(537, 230)
        Me.PageSaveFile.Text = "Choose where you would like to save the migration file."
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(182, 203)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(352, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "When you are ready, click ""Next"" to begin creating the migration file."
        '
        'ButtonEditBrowse
        '
        Me.ButtonEditBrowse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditBrowse.Location = New System.Drawing.Point(3, 100)
        Me.ButtonEditBrowse.Name = "ButtonEditBrowse"
        Me.ButtonEditBrowse.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEditBrowse.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions1.EnableTransparency = False
        ToolTipTitleItem1.Text = "Browse"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Opens a new window where you can browse your computer to find a location where yo" &
    "u'd like to save the migration file."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ButtonEditBrowse.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, SuperToolTip1, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ButtonEditBrowse.Properties.ReadOnly = True
        Me.ButtonEditBrowse.Size = New System.Drawing.Size(531, 22)
        Me.ButtonEditBrowse.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(531, 45)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = resources.GetString("LabelControl2.Text")
        '
        'PageFinish
        '
        Me.PageFinish.AllowBack = False
        Me.PageFinish.Controls.Add(Me.lblFinishText)
        Me.PageFinish.Name = "PageFinish"
        Me.PageFinish.Size = New System.Drawing.Size(537, 230)
        Me.PageFinish.Text = "Migration complete"
        '
        'lblFinishText
        '
        Me.lblFinishText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinishText.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinishText.Appearance.Options.UseFont = True
        Me.lblFinishText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFinishText.Location = New System.Drawing.Point(3, 3)
        Me.lblFinishText.Name = "lblFinishText"
        Me.lblFinishText.Size = New System.Drawing.Size(531, 15)
        Me.lblFinishText.TabIndex = 0
        Me.lblFinishText.Text = "The migration is now complete."
        '
        'PageCreateMigrate
        '
        Me.PageCreateMigrate.AllowBack = False
        Me.PageCreateMigrate.AllowNext = False
        Me.PageCreateMigrate.Controls.Add(Me.lblCreateStatus)
        Me.PageCreateMigrate.Controls.Add(Me.myCreateProgressBar)
        Me.PageCreateMigrate.Controls.Add(Me.LabelControl4)
        Me.PageCreateMigrate.Controls.Add(Me.myCreateMarqueeProgressBar)
        Me.PageCreateMigrate.Name = "PageCreateMigrate"
        Me.PageCreateMigrate.Size = New System.Drawing.Size(537, 230)
        Me.PageCreateMigrate.Text = "Creating migration file"
        '
        'lblCreateStatus
        '
        Me.lblCreateStatus.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreateStatus.Appearance.Options.UseFont = True
        Me.lblCreateStatus.Appearance.Options.UseTextOptions = True
        Me.lblCreateStatus.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblCreateStatus.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblCreateStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCreateStatus.Location = New System.Drawing.Point(4, 40)
        Me.lblCreateStatus.Name = "lblCreateStatus"
        Me.lblCreateStatus.Size = New System.Drawing.Size(530, 50)
        Me.lblCreateStatus.TabIndex = 2
        Me.lblCreateStatus.Text = "Creating migration file, please wait..."
        '
        'myCreateProgressBar
        '
        Me.myCreateProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.myCreateProgressBar.Location = New System.Drawing.Point(4, 96)
        Me.myCreateProgressBar.Name = "myCreateProgressBar"
        Me.myCreateProgressBar.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myCreateProgressBar.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.myCreateProgressBar.Properties.ShowTitle = True
        Me.myCreateProgressBar.Size = New System.Drawing.Size(530, 32)
        Me.myCreateProgressBar.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(4, 4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(530, 30)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "The TurboLaw Migration Wizard is now creating your migration file. This process m" &
    "ay take a few minutes; please be patient."
        '
        'myCreateMarqueeProgressBar
        '
        Me.myCreateMarqueeProgressBar.EditValue = 0
        Me.myCreateMarqueeProgressBar.Location = New System.Drawing.Point(4, 96)
        Me.myCreateMarqueeProgressBar.Name = "myCreateMarqueeProgressBar"
        Me.myCreateMarqueeProgressBar.Size = New System.Drawing.Size(508, 32)
        Me.myCreateMarqueeProgressBar.TabIndex = 3
        Me.myCreateMarqueeProgressBar.Visible = False
        '
        'PageOpenMigration
        '
        Me.PageOpenMigration.AllowNext = False
        Me.PageOpenMigration.Controls.Add(Me.LabelControl6)
        Me.PageOpenMigration.Controls.Add(Me.ButtonEditOpen)
        Me.PageOpenMigration.Controls.Add(Me.LabelControl5)
        Me.PageOpenMigration.Name = "PageOpenMigration"
        Me.PageOpenMigration.Size = New System.Drawing.Size(537, 230)
        Me.PageOpenMigration.Text = "Open migration file"
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(4, 186)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(508, 30)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "After you have opened the migration file, click ""Next"" to begin migrating your Tu" &
    "rboLaw data to this computer."
        '
        'ButtonEditOpen
        '
        Me.ButtonEditOpen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditOpen.Location = New System.Drawing.Point(4, 91)
        Me.ButtonEditOpen.Name = "ButtonEditOpen"
        Me.ButtonEditOpen.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEditOpen.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions2.EnableTransparency = False
        ToolTipTitleItem2.Text = "Browse"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Opens a new window so you can locate and open your migration file."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.ButtonEditOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, SuperToolTip2, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ButtonEditOpen.Properties.ReadOnly = True
        Me.ButtonEditOpen.Size = New System.Drawing.Size(530, 22)
        Me.ButtonEditOpen.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(4, 4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(530, 30)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Click the ""Browse..."" button to browse for and open the migration file you create" &
    "d on your old computer."
        '
        'PageExtractMigrate
        '
        Me.PageExtractMigrate.AllowBack = False
        Me.PageExtractMigrate.AllowNext = False
        Me.PageExtractMigrate.Controls.Add(Me.lblMigratingStatus)
        Me.PageExtractMigrate.Controls.Add(Me.LabelControl7)
        Me.PageExtractMigrate.Controls.Add(Me.myMigrateProgressBar)
        Me.PageExtractMigrate.Name = "PageExtractMigrate"
        Me.PageExtractMigrate.Size = New System.Drawing.Size(537, 230)
        Me.PageExtractMigrate.Text = "Migrating TurboLaw"
        '
        'lblMigratingStatus
        '
        Me.lblMigratingStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMigratingStatus.Location = New System.Drawing.Point(4, 37)
        Me.lblMigratingStatus.Name = "lblMigratingStatus"
        Me.lblMigratingStatus.Size = New System.Drawing.Size(530, 52)
        Me.lblMigratingStatus.TabIndex = 2
        Me.lblMigratingStatus.Text = "Migrating, please wait..."
        Me.lblMigratingStatus.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LabelControl7
        '
        Me.LabelControl7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(4, 4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(530, 30)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Your TurboLaw data and files are now being migrated to this computer. This may ta" &
    "ke a few minutes; please be patient."
        '
        'myMigrateProgressBar
        '
        Me.myMigrateProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.myMigrateProgressBar.Location = New System.Drawing.Point(4, 93)
        Me.myMigrateProgressBar.Name = "myMigrateProgressBar"
        Me.myMigrateProgressBar.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myMigrateProgressBar.Properties.ShowTitle = True
        Me.myMigrateProgressBar.Size = New System.Drawing.Size(530, 37)
        Me.myMigrateProgressBar.TabIndex = 1
        '
        'myDefaultLookAndFeel
        '
        Me.myDefaultLookAndFeel.LookAndFeel.SkinName = "Office 2013 Light Gray"
        '
        'CreateMigrationWorker
        '
        Me.CreateMigrationWorker.WorkerReportsProgress = True
        Me.CreateMigrationWorker.WorkerSupportsCancellation = True
        '
        'ExtractMigrationWorker
        '
        Me.ExtractMigrationWorker.WorkerReportsProgress = True
        Me.ExtractMigrationWorker.WorkerSupportsCancellation = True
        '
        'frmMain
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(597, 397)
        Me.Controls.Add(Me.myWizardControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TurboLaw Migration Wizard"
        CType(Me.myWizardControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.myWizardControl.ResumeLayout(False)
        Me.PageStart.ResumeLayout(False)
        Me.PageSaveFile.ResumeLayout(False)
        Me.PageSaveFile.PerformLayout()
        CType(Me.ButtonEditBrowse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageFinish.ResumeLayout(False)
        Me.PageCreateMigrate.ResumeLayout(False)
        CType(Me.myCreateProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myCreateMarqueeProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageOpenMigration.ResumeLayout(False)
        CType(Me.ButtonEditOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageExtractMigrate.ResumeLayout(False)
        CType(Me.myMigrateProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents myWizardControl As DevExpress.XtraWizard.WizardControl
    Friend WithEvents PageStart As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents PageSaveFile As DevExpress.XtraWizard.WizardPage
    Friend WithEvents PageFinish As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents myDefaultLookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents clnkFinishMigration As Vista_Api.CommandLink
    Friend WithEvents clnkStartMigration As Vista_Api.CommandLink
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ButtonEditBrowse As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PageCreateMigrate As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents myCreateProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblFinishText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PageOpenMigration As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ButtonEditOpen As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents PageExtractMigrate As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CreateMigrationWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ExtractMigrationWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblCreateStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents myCreateMarqueeProgressBar As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents myMigrateProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblMigratingStatus As Label
End Class
End Namespace
