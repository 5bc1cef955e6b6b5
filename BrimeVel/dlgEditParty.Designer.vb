<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgEditParty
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgEditParty))
        Me.LayoutParty = New DevExpress.XtraLayout.LayoutControl()
        Me.txtRole = New DevExpress.XtraEditors.TextEdit()
        Me.txtCase = New DevExpress.XtraEditors.TextEdit()
        Me.chkNA = New DevExpress.XtraEditors.CheckEdit()
        Me.chkFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMale = New DevExpress.XtraEditors.CheckEdit()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtWorkPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtCellPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtHomePhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtSSN = New DevExpress.XtraEditors.TextEdit()
        Me.dtDOB = New DevExpress.XtraEditors.DateEdit()
        Me.txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtName = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroupParty = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.LayoutParty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutParty.SuspendLayout()
        CType(Me.txtRole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCellPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutParty
        '
        Me.LayoutParty.Controls.Add(Me.txtRole)
        Me.LayoutParty.Controls.Add(Me.txtCase)
        Me.LayoutParty.Controls.Add(Me.chkNA)
        Me.LayoutParty.Controls.Add(Me.chkFemale)
        Me.LayoutParty.Controls.Add(Me.chkMale)
        Me.LayoutParty.Controls.Add(Me.txtEmail)
        Me.LayoutParty.Controls.Add(Me.txtWorkPhone)
        Me.LayoutParty.Controls.Add(Me.txtCellPhone)
        Me.LayoutParty.Controls.Add(Me.txtHomePhone)
        Me.LayoutParty.Controls.Add(Me.txtSSN)
        Me.LayoutParty.Controls.Add(Me.dtDOB)
        Me.LayoutParty.Controls.Add(Me.txtAddress)
        Me.LayoutParty.Controls.Add(Me.txtName)
        Me.LayoutParty.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutParty.Location = New System.Drawing.Point(0, 0)
        Me.LayoutParty.Name = "LayoutParty"
        Me.LayoutParty.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(704, 135, 497, 597)
        Me.LayoutParty.Root = Me.LayoutControlGroupParty
        Me.LayoutParty.Size = New System.Drawing.Size(393, 361)
        Me.LayoutParty.TabIndex = 0
        Me.LayoutParty.Text = "LayoutParty"
        '
        'txtRole
        '
        Me.txtRole.Location = New System.Drawing.Point(84, 33)
        Me.txtRole.Name = "txtRole"
        Me.txtRole.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRole.Properties.Appearance.Options.UseFont = True
        Me.txtRole.Properties.ReadOnly = True
        Me.txtRole.Size = New System.Drawing.Size(302, 22)
        Me.txtRole.StyleController = Me.LayoutParty
        Me.txtRole.TabIndex = 17
        '
        'txtCase
        '
        Me.txtCase.Location = New System.Drawing.Point(84, 7)
        Me.txtCase.Name = "txtCase"
        Me.txtCase.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCase.Properties.Appearance.Options.UseFont = True
        Me.txtCase.Properties.ReadOnly = True
        Me.txtCase.Size = New System.Drawing.Size(302, 22)
        Me.txtCase.StyleController = Me.LayoutParty
        Me.txtCase.TabIndex = 16
        '
        'chkNA
        '
        Me.chkNA.Location = New System.Drawing.Point(12, 315)
        Me.chkNA.Name = "chkNA"
        Me.chkNA.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNA.Properties.Appearance.Options.UseFont = True
        Me.chkNA.Properties.Caption = "N/A"
        Me.chkNA.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkNA.Properties.RadioGroupIndex = 1
        Me.chkNA.Size = New System.Drawing.Size(369, 19)
        Me.chkNA.StyleController = Me.LayoutParty
        Me.chkNA.TabIndex = 15
        Me.chkNA.TabStop = False
        '
        'chkFemale
        '
        Me.chkFemale.Location = New System.Drawing.Point(198, 292)
        Me.chkFemale.Name = "chkFemale"
        Me.chkFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFemale.Properties.Appearance.Options.UseFont = True
        Me.chkFemale.Properties.Caption = "Female"
        Me.chkFemale.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkFemale.Properties.RadioGroupIndex = 1
        Me.chkFemale.Size = New System.Drawing.Size(183, 19)
        Me.chkFemale.StyleController = Me.LayoutParty
        Me.chkFemale.TabIndex = 14
        Me.chkFemale.TabStop = False
        '
        'chkMale
        '
        Me.chkMale.Location = New System.Drawing.Point(12, 292)
        Me.chkMale.Name = "chkMale"
        Me.chkMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMale.Properties.Appearance.Options.UseFont = True
        Me.chkMale.Properties.Caption = "Male"
        Me.chkMale.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkMale.Properties.RadioGroupIndex = 1
        Me.chkMale.Size = New System.Drawing.Size(182, 19)
        Me.chkMale.StyleController = Me.LayoutParty
        Me.chkMale.TabIndex = 13
        Me.chkMale.TabStop = False
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(84, 241)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Properties.Appearance.Options.UseFont = True
        Me.txtEmail.Size = New System.Drawing.Size(302, 22)
        Me.txtEmail.StyleController = Me.LayoutParty
        Me.txtEmail.TabIndex = 12
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.Location = New System.Drawing.Point(84, 215)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkPhone.Properties.Appearance.Options.UseFont = True
        Me.txtWorkPhone.Size = New System.Drawing.Size(302, 22)
        Me.txtWorkPhone.StyleController = Me.LayoutParty
        Me.txtWorkPhone.TabIndex = 11
        '
        'txtCellPhone
        '
        Me.txtCellPhone.Location = New System.Drawing.Point(84, 189)
        Me.txtCellPhone.Name = "txtCellPhone"
        Me.txtCellPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellPhone.Properties.Appearance.Options.UseFont = True
        Me.txtCellPhone.Size = New System.Drawing.Size(302, 22)
        Me.txtCellPhone.StyleController = Me.LayoutParty
        Me.txtCellPhone.TabIndex = 10
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Location = New System.Drawing.Point(84, 163)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomePhone.Properties.Appearance.Options.UseFont = True
        Me.txtHomePhone.Size = New System.Drawing.Size(302, 22)
        Me.txtHomePhone.StyleController = Me.LayoutParty
        Me.txtHomePhone.TabIndex = 9
        '
        'txtSSN
        '
        Me.txtSSN.Location = New System.Drawing.Point(84, 137)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSN.Properties.Appearance.Options.UseFont = True
        Me.txtSSN.Size = New System.Drawing.Size(302, 22)
        Me.txtSSN.StyleController = Me.LayoutParty
        Me.txtSSN.TabIndex = 8
        '
        'dtDOB
        '
        Me.dtDOB.EditValue = Nothing
        Me.dtDOB.Location = New System.Drawing.Point(84, 111)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOB.Size = New System.Drawing.Size(302, 22)
        Me.dtDOB.StyleController = Me.LayoutParty
        Me.dtDOB.TabIndex = 7
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(84, 85)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(302, 22)
        Me.txtAddress.StyleController = Me.LayoutParty
        ToolTipTitleItem1.Text = "Party Address"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Click to enter or edit the address of the party."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtAddress.SuperTip = SuperToolTip1
        Me.txtAddress.TabIndex = 6
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(84, 59)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Properties.Appearance.Options.UseFont = True
        Me.txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtName.Properties.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(302, 22)
        Me.txtName.StyleController = Me.LayoutParty
        ToolTipTitleItem2.Text = "Party Name"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Click to enter or edit the name of the party."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtName.SuperTip = SuperToolTip2
        Me.txtName.TabIndex = 5
        '
        'LayoutControlGroupParty
        '
        Me.LayoutControlGroupParty.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroupParty.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroupParty.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroupParty.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroupParty.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroupParty.GroupBordersVisible = False
        Me.LayoutControlGroupParty.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlGroup1, Me.EmptySpaceItem1, Me.LayoutControlItem12, Me.LayoutControlItem13})
        Me.LayoutControlGroupParty.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupParty.Name = "Root"
        Me.LayoutControlGroupParty.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroupParty.Size = New System.Drawing.Size(393, 361)
        Me.LayoutControlGroupParty.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtName
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem1.Text = "Name:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtAddress
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem2.Text = "Address:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.dtDOB
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem3.Text = "Date of Birth:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtSSN
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 130)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem4.Text = "SSN:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtHomePhone
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 156)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem5.Text = "Home Phone:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtCellPhone
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 182)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem6.Text = "Cell Phone:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtWorkPhone
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 208)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem7.Text = "Work Phone:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtEmail
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 234)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem8.Text = "Email:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.LayoutControlItem11, Me.LayoutControlItem10})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 260)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(383, 76)
        Me.LayoutControlGroup1.Text = "Gender"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.chkMale
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(186, 23)
        Me.LayoutControlItem9.Text = "Male"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.chkNA
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(373, 23)
        Me.LayoutControlItem11.Text = "N/A"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkFemale
        Me.LayoutControlItem10.Location = New System.Drawing.Point(186, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(187, 23)
        Me.LayoutControlItem10.Text = "Female"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 336)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(383, 15)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtCase
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem12.Text = "Case:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtRole
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(383, 26)
        Me.LayoutControlItem13.Text = "Role/Position:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(74, 15)
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Location = New System.Drawing.Point(175, 367)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 34)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.Location = New System.Drawing.Point(281, 367)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 34)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'dlgEditParty
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 413)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.LayoutParty)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dlgEditParty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Party"
        CType(Me.LayoutParty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutParty.ResumeLayout(False)
        CType(Me.txtRole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCellPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupParty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutParty As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroupParty As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkNA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFemale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkMale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWorkPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCellPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHomePhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtRole As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCase As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
End Class
