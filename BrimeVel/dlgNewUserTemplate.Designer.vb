<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgNewUserTemplate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgNewUserTemplate))
        Me.lstDocuments = New System.Windows.Forms.ListView()
        Me.colDocumentName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblTemplateTitle = New System.Windows.Forms.Label()
        Me.lblStep1 = New System.Windows.Forms.Label()
        Me.lblTemplateName = New System.Windows.Forms.Label()
        Me.txtTemplateName = New System.Windows.Forms.TextBox()
        Me.tipError = New System.Windows.Forms.ToolTip(Me.components)
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.cmbState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbAOP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCategories = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnCreateTemplate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCategories.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstDocuments
        '
        Me.lstDocuments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstDocuments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDocumentName})
        Me.lstDocuments.FullRowSelect = True
        Me.lstDocuments.Location = New System.Drawing.Point(17, 116)
        Me.lstDocuments.MultiSelect = False
        Me.lstDocuments.Name = "lstDocuments"
        Me.lstDocuments.Size = New System.Drawing.Size(447, 269)
        Me.lstDocuments.TabIndex = 7
        Me.lstDocuments.UseCompatibleStateImageBehavior = False
        Me.lstDocuments.View = System.Windows.Forms.View.Details
        '
        'colDocumentName
        '
        Me.colDocumentName.Text = "Document Name"
        '
        'lblTemplateTitle
        '
        Me.lblTemplateTitle.AutoSize = True
        Me.lblTemplateTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemplateTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblTemplateTitle.Location = New System.Drawing.Point(13, 13)
        Me.lblTemplateTitle.Name = "lblTemplateTitle"
        Me.lblTemplateTitle.Size = New System.Drawing.Size(229, 21)
        Me.lblTemplateTitle.TabIndex = 8
        Me.lblTemplateTitle.Text = "Create a Custom User Template"
        '
        'lblStep1
        '
        Me.lblStep1.AutoSize = True
        Me.lblStep1.Location = New System.Drawing.Point(14, 34)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(367, 17)
        Me.lblStep1.TabIndex = 9
        Me.lblStep1.Text = "Select the document you'd like to base your new template on:"
        '
        'lblTemplateName
        '
        Me.lblTemplateName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTemplateName.AutoSize = True
        Me.lblTemplateName.Location = New System.Drawing.Point(14, 388)
        Me.lblTemplateName.Name = "lblTemplateName"
        Me.lblTemplateName.Size = New System.Drawing.Size(194, 17)
        Me.lblTemplateName.TabIndex = 10
        Me.lblTemplateName.Text = "Enter a name for your template:"
        '
        'txtTemplateName
        '
        Me.txtTemplateName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTemplateName.Location = New System.Drawing.Point(17, 408)
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.Size = New System.Drawing.Size(447, 25)
        Me.txtTemplateName.TabIndex = 11
        '
        'tipError
        '
        Me.tipError.IsBalloon = True
        '
        'cmbState
        '
        Me.cmbState.Location = New System.Drawing.Point(17, 54)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.Properties.Appearance.Options.UseFont = True
        Me.cmbState.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbState.Properties.Sorted = True
        Me.cmbState.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbState.Size = New System.Drawing.Size(77, 24)
        Me.cmbState.TabIndex = 14
        '
        'cmbAOP
        '
        Me.cmbAOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAOP.Location = New System.Drawing.Point(100, 54)
        Me.cmbAOP.Name = "cmbAOP"
        Me.cmbAOP.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAOP.Properties.Appearance.Options.UseFont = True
        Me.cmbAOP.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAOP.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbAOP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAOP.Properties.Sorted = True
        Me.cmbAOP.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAOP.Size = New System.Drawing.Size(364, 24)
        Me.cmbAOP.TabIndex = 15
        '
        'cmbCategories
        '
        Me.cmbCategories.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCategories.Location = New System.Drawing.Point(17, 84)
        Me.cmbCategories.Name = "cmbCategories"
        Me.cmbCategories.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategories.Properties.Appearance.Options.UseFont = True
        Me.cmbCategories.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategories.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCategories.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCategories.Properties.Sorted = True
        Me.cmbCategories.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCategories.Size = New System.Drawing.Size(447, 24)
        Me.cmbCategories.TabIndex = 16
        '
        'btnCreateTemplate
        '
        Me.btnCreateTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateTemplate.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateTemplate.Appearance.Options.UseFont = True
        Me.btnCreateTemplate.Location = New System.Drawing.Point(195, 439)
        Me.btnCreateTemplate.Name = "btnCreateTemplate"
        Me.btnCreateTemplate.Size = New System.Drawing.Size(164, 35)
        Me.btnCreateTemplate.TabIndex = 17
        Me.btnCreateTemplate.Text = "Create New Template"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.Location = New System.Drawing.Point(366, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 34)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Close"
        '
        'dlgNewUserTemplate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(475, 486)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCreateTemplate)
        Me.Controls.Add(Me.cmbCategories)
        Me.Controls.Add(Me.cmbAOP)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.txtTemplateName)
        Me.Controls.Add(Me.lblTemplateName)
        Me.Controls.Add(Me.lblStep1)
        Me.Controls.Add(Me.lblTemplateTitle)
        Me.Controls.Add(Me.lstDocuments)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "advanced/manage-user-templates.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "dlgNewUserTemplate"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create New User Template"
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCategories.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstDocuments As System.Windows.Forms.ListView
    Friend WithEvents colDocumentName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTemplateTitle As System.Windows.Forms.Label
    Friend WithEvents lblStep1 As System.Windows.Forms.Label
    Friend WithEvents lblTemplateName As System.Windows.Forms.Label
    Friend WithEvents txtTemplateName As System.Windows.Forms.TextBox
    Friend WithEvents tipError As System.Windows.Forms.ToolTip
    Friend WithEvents myHelpProvider As HelpProvider
    Friend WithEvents cmbState As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbAOP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCategories As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnCreateTemplate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
