<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOptions))
        Me.lblRemind2 = New System.Windows.Forms.Label()
        Me.udBackupReminderInterval = New System.Windows.Forms.NumericUpDown()
        Me.lblRemind = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.udLetterheadSpace = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLetterhead = New System.Windows.Forms.Label()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.XtraTabSettings = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPageGeneral = New DevExpress.XtraTab.XtraTabPage()
        Me.grpBackupReminder = New DevExpress.XtraEditors.GroupControl()
        Me.grpDocOptions = New DevExpress.XtraEditors.GroupControl()
        Me.radioUseNewWindow = New DevExpress.XtraEditors.CheckEdit()
        Me.radioUseExistingWindow = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.radioShowNoMessages = New DevExpress.XtraEditors.CheckEdit()
        Me.chkResetMessages = New DevExpress.XtraEditors.CheckEdit()
        Me.radioShowMessages = New DevExpress.XtraEditors.CheckEdit()
        Me.TabPageLetterhead = New DevExpress.XtraTab.XtraTabPage()
        Me.grpLetterheadOptions = New DevExpress.XtraEditors.GroupControl()
        Me.btnCreateLetterhead = New DevExpress.XtraEditors.SimpleButton()
        Me.radioCustomLetterhead = New DevExpress.XtraEditors.CheckEdit()
        Me.radioPrePrintedLetterhead = New DevExpress.XtraEditors.CheckEdit()
        Me.radioNoLetterhead = New DevExpress.XtraEditors.CheckEdit()
        Me.TabPageOther = New DevExpress.XtraTab.XtraTabPage()
        Me.grpUXReporting = New DevExpress.XtraEditors.GroupControl()
        Me.optNo = New DevExpress.XtraEditors.CheckEdit()
        Me.optYes = New DevExpress.XtraEditors.CheckEdit()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.udBackupReminderInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udLetterheadSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabSettings.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        CType(Me.grpBackupReminder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBackupReminder.SuspendLayout()
        CType(Me.grpDocOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDocOptions.SuspendLayout()
        CType(Me.radioUseNewWindow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioUseExistingWindow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.radioShowNoMessages.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResetMessages.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioShowMessages.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageLetterhead.SuspendLayout()
        CType(Me.grpLetterheadOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLetterheadOptions.SuspendLayout()
        CType(Me.radioCustomLetterhead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioPrePrintedLetterhead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioNoLetterhead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOther.SuspendLayout()
        CType(Me.grpUXReporting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUXReporting.SuspendLayout()
        CType(Me.optNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRemind2
        '
        Me.lblRemind2.AutoSize = True
        Me.lblRemind2.Location = New System.Drawing.Point(228, 34)
        Me.lblRemind2.Name = "lblRemind2"
        Me.lblRemind2.Size = New System.Drawing.Size(38, 17)
        Me.lblRemind2.TabIndex = 2
        Me.lblRemind2.Text = "days."
        '
        'udBackupReminderInterval
        '
        Me.udBackupReminderInterval.Location = New System.Drawing.Point(186, 32)
        Me.udBackupReminderInterval.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.udBackupReminderInterval.Name = "udBackupReminderInterval"
        Me.udBackupReminderInterval.Size = New System.Drawing.Size(36, 25)
        Me.udBackupReminderInterval.TabIndex = 1
        '
        'lblRemind
        '
        Me.lblRemind.AutoSize = True
        Me.lblRemind.Location = New System.Drawing.Point(5, 34)
        Me.lblRemind.Name = "lblRemind"
        Me.lblRemind.Size = New System.Drawing.Size(175, 17)
        Me.lblRemind.TabIndex = 0
        Me.lblRemind.Text = "Remind me to back up every"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(82, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(234, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "inches of space at the top of the page."
        '
        'udLetterheadSpace
        '
        Me.udLetterheadSpace.DecimalPlaces = 2
        Me.udLetterheadSpace.Enabled = False
        Me.udLetterheadSpace.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udLetterheadSpace.Location = New System.Drawing.Point(24, 170)
        Me.udLetterheadSpace.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.udLetterheadSpace.Name = "udLetterheadSpace"
        Me.udLetterheadSpace.Size = New System.Drawing.Size(52, 25)
        Me.udLetterheadSpace.TabIndex = 11
        Me.udLetterheadSpace.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "My pre-printed letterhead requires:"
        '
        'lblLetterhead
        '
        Me.lblLetterhead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLetterhead.Location = New System.Drawing.Point(5, 25)
        Me.lblLetterhead.Name = "lblLetterhead"
        Me.lblLetterhead.Size = New System.Drawing.Size(391, 71)
        Me.lblLetterhead.TabIndex = 0
        Me.lblLetterhead.Text = "Some documents in BranoBex (e.g., correspondence) may be printed with your firm's" & _
    " letterhead. To select how BranoBex will print the letterhead, choose one of th" & _
    "e options below."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(242, 403)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 30)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'XtraTabSettings
        '
        Me.XtraTabSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabSettings.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabSettings.Name = "XtraTabSettings"
        Me.XtraTabSettings.SelectedTabPage = Me.TabPageGeneral
        Me.XtraTabSettings.Size = New System.Drawing.Size(413, 379)
        Me.XtraTabSettings.TabIndex = 3
        Me.XtraTabSettings.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPageGeneral, Me.TabPageLetterhead, Me.TabPageOther})
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.Appearance.Header.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageGeneral.Appearance.Header.Options.UseFont = True
        Me.TabPageGeneral.Controls.Add(Me.grpBackupReminder)
        Me.TabPageGeneral.Controls.Add(Me.grpDocOptions)
        Me.TabPageGeneral.Controls.Add(Me.GroupControl1)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Size = New System.Drawing.Size(407, 347)
        Me.TabPageGeneral.Text = "General Settings"
        '
        'grpBackupReminder
        '
        Me.grpBackupReminder.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBackupReminder.Appearance.Options.UseFont = True
        Me.grpBackupReminder.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBackupReminder.AppearanceCaption.Options.UseFont = True
        Me.grpBackupReminder.Controls.Add(Me.lblRemind2)
        Me.grpBackupReminder.Controls.Add(Me.lblRemind)
        Me.grpBackupReminder.Controls.Add(Me.udBackupReminderInterval)
        Me.grpBackupReminder.Location = New System.Drawing.Point(4, 233)
        Me.grpBackupReminder.Name = "grpBackupReminder"
        Me.grpBackupReminder.Size = New System.Drawing.Size(402, 108)
        Me.grpBackupReminder.TabIndex = 2
        Me.grpBackupReminder.Text = "Backup Reminder"
        '
        'grpDocOptions
        '
        Me.grpDocOptions.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDocOptions.Appearance.Options.UseFont = True
        Me.grpDocOptions.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDocOptions.AppearanceCaption.Options.UseFont = True
        Me.grpDocOptions.Controls.Add(Me.radioUseNewWindow)
        Me.grpDocOptions.Controls.Add(Me.radioUseExistingWindow)
        Me.grpDocOptions.Location = New System.Drawing.Point(3, 126)
        Me.grpDocOptions.Name = "grpDocOptions"
        Me.grpDocOptions.Size = New System.Drawing.Size(403, 100)
        Me.grpDocOptions.TabIndex = 1
        Me.grpDocOptions.Text = "Document Opening Options"
        '
        'radioUseNewWindow
        '
        Me.radioUseNewWindow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.radioUseNewWindow.Location = New System.Drawing.Point(9, 73)
        Me.radioUseNewWindow.Name = "radioUseNewWindow"
        Me.radioUseNewWindow.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioUseNewWindow.Properties.Appearance.Options.UseFont = True
        Me.radioUseNewWindow.Properties.Caption = "Always open documents in a new Word/Excel window"
        Me.radioUseNewWindow.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.radioUseNewWindow.Properties.RadioGroupIndex = 2
        Me.radioUseNewWindow.Size = New System.Drawing.Size(389, 21)
        Me.radioUseNewWindow.TabIndex = 1
        Me.radioUseNewWindow.TabStop = False
        '
        'radioUseExistingWindow
        '
        Me.radioUseExistingWindow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.radioUseExistingWindow.EditValue = True
        Me.radioUseExistingWindow.Location = New System.Drawing.Point(9, 29)
        Me.radioUseExistingWindow.Name = "radioUseExistingWindow"
        Me.radioUseExistingWindow.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioUseExistingWindow.Properties.Appearance.Options.UseFont = True
        Me.radioUseExistingWindow.Properties.Appearance.Options.UseTextOptions = True
        Me.radioUseExistingWindow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.radioUseExistingWindow.Properties.Caption = "Open documents in existing Word/Excel windows, if available, or in a new window i" & _
    "f needed (Recommended)"
        Me.radioUseExistingWindow.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.radioUseExistingWindow.Properties.RadioGroupIndex = 2
        Me.radioUseExistingWindow.Size = New System.Drawing.Size(389, 38)
        Me.radioUseExistingWindow.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.radioShowNoMessages)
        Me.GroupControl1.Controls.Add(Me.chkResetMessages)
        Me.GroupControl1.Controls.Add(Me.radioShowMessages)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(403, 114)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Document"
        '
        'radioShowNoMessages
        '
        Me.radioShowNoMessages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.radioShowNoMessages.Location = New System.Drawing.Point(7, 81)
        Me.radioShowNoMessages.Name = "radioShowNoMessages"
        Me.radioShowNoMessages.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioShowNoMessages.Properties.Appearance.Options.UseFont = True
        Me.radioShowNoMessages.Properties.Caption = "Don't show any document messages"
        Me.radioShowNoMessages.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.radioShowNoMessages.Properties.RadioGroupIndex = 1
        Me.radioShowNoMessages.Size = New System.Drawing.Size(391, 21)
        Me.radioShowNoMessages.TabIndex = 2
        Me.radioShowNoMessages.TabStop = False
        '
        'chkResetMessages
        '
        Me.chkResetMessages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkResetMessages.Location = New System.Drawing.Point(32, 52)
        Me.chkResetMessages.Name = "chkResetMessages"
        Me.chkResetMessages.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResetMessages.Properties.Appearance.Options.UseFont = True
        Me.chkResetMessages.Properties.Caption = "Reset any hidden messages so they are shown again"
        Me.chkResetMessages.Size = New System.Drawing.Size(366, 21)
        Me.chkResetMessages.TabIndex = 1
        '
        'radioShowMessages
        '
        Me.radioShowMessages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.radioShowMessages.EditValue = True
        Me.radioShowMessages.Location = New System.Drawing.Point(7, 25)
        Me.radioShowMessages.Name = "radioShowMessages"
        Me.radioShowMessages.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioShowMessages.Properties.Appearance.Options.UseFont = True
        Me.radioShowMessages.Properties.Caption = "Show document messages"
        Me.radioShowMessages.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.radioShowMessages.Properties.RadioGroupIndex = 1
        Me.radioShowMessages.Size = New System.Drawing.Size(391, 21)
        Me.radioShowMessages.TabIndex = 0
        '
        'TabPageLetterhead
        '
        Me.TabPageLetterhead.Appearance.Header.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageLetterhead.Appearance.Header.Options.UseFont = True
        Me.TabPageLetterhead.Controls.Add(Me.grpLetterheadOptions)
        Me.TabPageLetterhead.Name = "TabPageLetterhead"
        Me.TabPageLetterhead.Size = New System.Drawing.Size(407, 347)
        Me.TabPageLetterhead.Text = "Letterhead"
        '
        'grpLetterheadOptions
        '
        Me.grpLetterheadOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLetterheadOptions.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLetterheadOptions.Appearance.Options.UseFont = True
        Me.grpLetterheadOptions.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLetterheadOptions.AppearanceCaption.Options.UseFont = True
        Me.grpLetterheadOptions.Controls.Add(Me.lblLetterhead)
        Me.grpLetterheadOptions.Controls.Add(Me.btnCreateLetterhead)
        Me.grpLetterheadOptions.Controls.Add(Me.Label2)
        Me.grpLetterheadOptions.Controls.Add(Me.radioCustomLetterhead)
        Me.grpLetterheadOptions.Controls.Add(Me.udLetterheadSpace)
        Me.grpLetterheadOptions.Controls.Add(Me.radioPrePrintedLetterhead)
        Me.grpLetterheadOptions.Controls.Add(Me.Label1)
        Me.grpLetterheadOptions.Controls.Add(Me.radioNoLetterhead)
        Me.grpLetterheadOptions.Location = New System.Drawing.Point(3, 3)
        Me.grpLetterheadOptions.Name = "grpLetterheadOptions"
        Me.grpLetterheadOptions.Size = New System.Drawing.Size(401, 341)
        Me.grpLetterheadOptions.TabIndex = 0
        Me.grpLetterheadOptions.Text = "Letterhead Options"
        '
        'btnCreateLetterhead
        '
        Me.btnCreateLetterhead.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateLetterhead.Appearance.Options.UseFont = True
        Me.btnCreateLetterhead.Location = New System.Drawing.Point(24, 228)
        Me.btnCreateLetterhead.Name = "btnCreateLetterhead"
        Me.btnCreateLetterhead.Size = New System.Drawing.Size(233, 39)
        Me.btnCreateLetterhead.TabIndex = 3
        Me.btnCreateLetterhead.Text = "Create/Edit Letterhead Now"
        '
        'radioCustomLetterhead
        '
        Me.radioCustomLetterhead.Location = New System.Drawing.Point(5, 201)
        Me.radioCustomLetterhead.Name = "radioCustomLetterhead"
        Me.radioCustomLetterhead.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioCustomLetterhead.Properties.Appearance.Options.UseFont = True
        Me.radioCustomLetterhead.Properties.Caption = "Use custom letterhead"
        Me.radioCustomLetterhead.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.radioCustomLetterhead.Properties.RadioGroupIndex = 3
        Me.radioCustomLetterhead.Size = New System.Drawing.Size(393, 21)
        Me.radioCustomLetterhead.TabIndex = 2
        Me.radioCustomLetterhead.TabStop = False
        '
        'radioPrePrintedLetterhead
        '
        Me.radioPrePrintedLetterhead.Location = New System.Drawing.Point(5, 126)
        Me.radioPrePrintedLetterhead.Name = "radioPrePrintedLetterhead"
        Me.radioPrePrintedLetterhead.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioPrePrintedLetterhead.Properties.Appearance.Options.UseFont = True
        Me.radioPrePrintedLetterhead.Properties.Caption = "Use my pre-printed letterhead"
        Me.radioPrePrintedLetterhead.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.radioPrePrintedLetterhead.Properties.RadioGroupIndex = 3
        Me.radioPrePrintedLetterhead.Size = New System.Drawing.Size(393, 21)
        Me.radioPrePrintedLetterhead.TabIndex = 1
        Me.radioPrePrintedLetterhead.TabStop = False
        '
        'radioNoLetterhead
        '
        Me.radioNoLetterhead.EditValue = True
        Me.radioNoLetterhead.Location = New System.Drawing.Point(5, 99)
        Me.radioNoLetterhead.Name = "radioNoLetterhead"
        Me.radioNoLetterhead.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioNoLetterhead.Properties.Appearance.Options.UseFont = True
        Me.radioNoLetterhead.Properties.Caption = "No letterhead"
        Me.radioNoLetterhead.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.radioNoLetterhead.Properties.RadioGroupIndex = 3
        Me.radioNoLetterhead.Size = New System.Drawing.Size(393, 21)
        Me.radioNoLetterhead.TabIndex = 0
        '
        'TabPageOther
        '
        Me.TabPageOther.Appearance.Header.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageOther.Appearance.Header.Options.UseFont = True
        Me.TabPageOther.Appearance.PageClient.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageOther.Appearance.PageClient.Options.UseFont = True
        Me.TabPageOther.Controls.Add(Me.grpUXReporting)
        Me.TabPageOther.Name = "TabPageOther"
        Me.TabPageOther.Size = New System.Drawing.Size(407, 347)
        Me.TabPageOther.Text = "Other"
        '
        'grpUXReporting
        '
        Me.grpUXReporting.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpUXReporting.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUXReporting.Appearance.Options.UseFont = True
        Me.grpUXReporting.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUXReporting.AppearanceCaption.Options.UseFont = True
        Me.grpUXReporting.Controls.Add(Me.optNo)
        Me.grpUXReporting.Controls.Add(Me.optYes)
        Me.grpUXReporting.Location = New System.Drawing.Point(3, 5)
        Me.grpUXReporting.Name = "grpUXReporting"
        Me.grpUXReporting.Size = New System.Drawing.Size(401, 139)
        Me.grpUXReporting.TabIndex = 0
        Me.grpUXReporting.Text = "Help Improve BranoBex"
        '
        'optNo
        '
        Me.optNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNo.Location = New System.Drawing.Point(8, 87)
        Me.optNo.Name = "optNo"
        Me.optNo.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNo.Properties.Appearance.Options.UseFont = True
        Me.optNo.Properties.Appearance.Options.UseTextOptions = True
        Me.optNo.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.optNo.Properties.Caption = "&No, I do not want to participate at this time"
        Me.optNo.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNo.Properties.RadioGroupIndex = 4
        Me.optNo.Size = New System.Drawing.Size(390, 21)
        Me.optNo.TabIndex = 1
        Me.optNo.TabStop = False
        '
        'optYes
        '
        Me.optYes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optYes.EditValue = True
        Me.optYes.Location = New System.Drawing.Point(6, 29)
        Me.optYes.Name = "optYes"
        Me.optYes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYes.Properties.Appearance.Options.UseFont = True
        Me.optYes.Properties.Appearance.Options.UseTextOptions = True
        Me.optYes.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.optYes.Properties.Caption = "&Yes, I would like to help improve BranoBex by allowing the collection of anonymo" & _
    "us usage data (recommended)"
        Me.optYes.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYes.Properties.RadioGroupIndex = 4
        Me.optYes.Size = New System.Drawing.Size(390, 38)
        Me.optYes.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(335, 404)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'dlgOptions
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(434, 446)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.XtraTabSettings)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.myHelpProvider.SetHelpKeyword(Me, "options-and-settings/index.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOptions"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options & Settings"
        CType(Me.udBackupReminderInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udLetterheadSpace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabSettings.ResumeLayout(False)
        Me.TabPageGeneral.ResumeLayout(False)
        CType(Me.grpBackupReminder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBackupReminder.ResumeLayout(False)
        Me.grpBackupReminder.PerformLayout()
        CType(Me.grpDocOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDocOptions.ResumeLayout(False)
        CType(Me.radioUseNewWindow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioUseExistingWindow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.radioShowNoMessages.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResetMessages.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioShowMessages.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageLetterhead.ResumeLayout(False)
        CType(Me.grpLetterheadOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLetterheadOptions.ResumeLayout(False)
        Me.grpLetterheadOptions.PerformLayout()
        CType(Me.radioCustomLetterhead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioPrePrintedLetterhead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioNoLetterhead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOther.ResumeLayout(False)
        CType(Me.grpUXReporting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUXReporting.ResumeLayout(False)
        CType(Me.optNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblRemind2 As System.Windows.Forms.Label
    Friend WithEvents udBackupReminderInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRemind As System.Windows.Forms.Label
    Friend WithEvents lblLetterhead As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents udLetterheadSpace As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents XtraTabSettings As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabPageGeneral As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grpBackupReminder As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpDocOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents radioShowNoMessages As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkResetMessages As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents radioShowMessages As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TabPageLetterhead As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grpLetterheadOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TabPageOther As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grpUXReporting As DevExpress.XtraEditors.GroupControl
    Friend WithEvents radioUseNewWindow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents radioUseExistingWindow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnCreateLetterhead As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents radioCustomLetterhead As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents radioPrePrintedLetterhead As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents radioNoLetterhead As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
