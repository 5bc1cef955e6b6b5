<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgImportUserTemplate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgImportUserTemplate))
        Me.lblTemplateTitle = New System.Windows.Forms.Label()
        Me.lblStep1 = New System.Windows.Forms.Label()
        Me.cmbState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbAOP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCategories = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnImportTemplate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tipError = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCategories.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTemplateTitle
        '
        Me.lblTemplateTitle.AutoSize = True
        Me.lblTemplateTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemplateTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblTemplateTitle.Location = New System.Drawing.Point(13, 13)
        Me.lblTemplateTitle.Name = "lblTemplateTitle"
        Me.lblTemplateTitle.Size = New System.Drawing.Size(161, 21)
        Me.lblTemplateTitle.TabIndex = 8
        Me.lblTemplateTitle.Text = "Import User Template"
        '
        'lblStep1
        '
        Me.lblStep1.AutoSize = True
        Me.lblStep1.Location = New System.Drawing.Point(14, 34)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(411, 17)
        Me.lblStep1.TabIndex = 9
        Me.lblStep1.Text = "Select the state, area of law, and category for the imported template:"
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
        'btnImportTemplate
        '
        Me.btnImportTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportTemplate.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportTemplate.Appearance.Options.UseFont = True
        Me.btnImportTemplate.Location = New System.Drawing.Point(195, 123)
        Me.btnImportTemplate.Name = "btnImportTemplate"
        Me.btnImportTemplate.Size = New System.Drawing.Size(164, 35)
        Me.btnImportTemplate.TabIndex = 17
        Me.btnImportTemplate.Text = "Import Template"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(366, 124)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 34)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        '
        'tipError
        '
        Me.tipError.IsBalloon = True
        Me.tipError.ToolTipIcon = System.Windows.Forms.ToolTipIcon.[Error]
        '
        'dlgImportUserTemplate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(475, 170)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnImportTemplate)
        Me.Controls.Add(Me.cmbCategories)
        Me.Controls.Add(Me.cmbAOP)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.lblStep1)
        Me.Controls.Add(Me.lblTemplateTitle)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "dlgImportUserTemplate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import User Template"
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCategories.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTemplateTitle As Label
    Friend WithEvents lblStep1 As Label
    Friend WithEvents cmbState As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbAOP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCategories As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnImportTemplate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tipError As ToolTip
End Class
