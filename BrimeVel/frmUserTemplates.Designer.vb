<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserTemplates
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserTemplates))
        Me.lstUserTemplates = New System.Windows.Forms.ListView()
        Me.colDocName = New System.Windows.Forms.ColumnHeader()
        Me.colState = New System.Windows.Forms.ColumnHeader()
        Me.colAOP = New System.Windows.Forms.ColumnHeader()
        Me.colCategory = New System.Windows.Forms.ColumnHeader()
        Me.TemplateContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnNewTemplate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEditTemplate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDeleteTemplate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportTemplate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnExportTemplate = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageUserTemplate = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupUserTemplates = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupImportExport = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.TemplateContextMenu.SuspendLayout()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstUserTemplates
        '
        Me.lstUserTemplates.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDocName, Me.colState, Me.colAOP, Me.colCategory})
        Me.lstUserTemplates.ContextMenuStrip = Me.TemplateContextMenu
        Me.lstUserTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstUserTemplates.FullRowSelect = True
        Me.lstUserTemplates.HideSelection = False
        Me.lstUserTemplates.Location = New System.Drawing.Point(0, 144)
        Me.lstUserTemplates.MultiSelect = False
        Me.lstUserTemplates.Name = "lstUserTemplates"
        Me.lstUserTemplates.Size = New System.Drawing.Size(663, 293)
        Me.lstUserTemplates.TabIndex = 0
        Me.lstUserTemplates.UseCompatibleStateImageBehavior = False
        Me.lstUserTemplates.View = System.Windows.Forms.View.Details
        '
        'colDocName
        '
        Me.colDocName.Text = "Template Name"
        '
        'colState
        '
        Me.colState.Text = "State"
        '
        'colAOP
        '
        Me.colAOP.Text = "Area of Practice"
        '
        'colCategory
        '
        Me.colCategory.Text = "Category"
        '
        'TemplateContextMenu
        '
        Me.TemplateContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditTemplateToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteToolStripMenuItem})
        Me.TemplateContextMenu.Name = "TemplateContextMenu"
        Me.TemplateContextMenu.Size = New System.Drawing.Size(148, 54)
        '
        'EditTemplateToolStripMenuItem
        '
        Me.EditTemplateToolStripMenuItem.Image = My.Resources.Resources.edit_16
        Me.EditTemplateToolStripMenuItem.Name = "EditTemplateToolStripMenuItem"
        Me.EditTemplateToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.EditTemplateToolStripMenuItem.Text = "Edit Template"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(144, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.button_cancel_16
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.btnNewTemplate, Me.btnEditTemplate, Me.btnDeleteTemplate, Me.btnImportTemplate, Me.btnExportTemplate})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 1
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageUserTemplate})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(663, 144)
        '
        'btnNewTemplate
        '
        Me.btnNewTemplate.Caption = "Create New Template"
        Me.btnNewTemplate.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnNewTemplate.Glyph = My.Resources.Resources.edit_add_16
        Me.btnNewTemplate.Id = 1
        Me.btnNewTemplate.LargeGlyph = My.Resources.Resources.edit_add_32
        Me.btnNewTemplate.Name = "btnNewTemplate"
        ToolTipTitleItem1.Text = "Create New Template"
        ToolTipItem1.Appearance.Image = My.Resources.Resources.document_32
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.Image = My.Resources.Resources.document_32
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Creates a new custom user template, based on an existing BranoBex document."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnNewTemplate.SuperTip = SuperToolTip1
        '
        'btnEditTemplate
        '
        Me.btnEditTemplate.Caption = "Edit Template"
        Me.btnEditTemplate.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnEditTemplate.Enabled = False
        Me.btnEditTemplate.Glyph = My.Resources.Resources.edit_16
        Me.btnEditTemplate.Id = 2
        Me.btnEditTemplate.LargeGlyph = My.Resources.Resources.edit_32
        Me.btnEditTemplate.Name = "btnEditTemplate"
        ToolTipTitleItem2.Text = "Edit Template"
        ToolTipItem2.Appearance.Image = My.Resources.Resources.edit_32
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.Image = My.Resources.Resources.edit_32
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Opens the selected template so you can make changes to it."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnEditTemplate.SuperTip = SuperToolTip2
        '
        'btnDeleteTemplate
        '
        Me.btnDeleteTemplate.Caption = "Delete"
        Me.btnDeleteTemplate.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnDeleteTemplate.Enabled = False
        Me.btnDeleteTemplate.Glyph = My.Resources.Resources.button_cancel_16
        Me.btnDeleteTemplate.Id = 3
        Me.btnDeleteTemplate.LargeGlyph = My.Resources.Resources.button_cancel_32
        Me.btnDeleteTemplate.Name = "btnDeleteTemplate"
        ToolTipTitleItem3.Text = "Delete"
        ToolTipItem3.Appearance.Image = My.Resources.Resources.button_cancel_32
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.Image = My.Resources.Resources.button_cancel_32
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Deletes the selected template permanently from BranoBex."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnDeleteTemplate.SuperTip = SuperToolTip3
        '
        'btnImportTemplate
        '
        Me.btnImportTemplate.Caption = "Import Template"
        Me.btnImportTemplate.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnImportTemplate.Glyph = My.Resources.Resources.fileimport_16
        Me.btnImportTemplate.Id = 4
        Me.btnImportTemplate.LargeGlyph = My.Resources.Resources.fileimport_32
        Me.btnImportTemplate.Name = "btnImportTemplate"
        ToolTipTitleItem4.Text = "Import Template"
        ToolTipItem4.Appearance.Image = My.Resources.Resources.fileimport_32
        ToolTipItem4.Appearance.Options.UseImage = True
        ToolTipItem4.Image = My.Resources.Resources.fileimport_32
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Imports a custom user template that has been previously exported from BranoBex."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.btnImportTemplate.SuperTip = SuperToolTip4
        '
        'btnExportTemplate
        '
        Me.btnExportTemplate.Caption = "Export Template"
        Me.btnExportTemplate.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnExportTemplate.Enabled = False
        Me.btnExportTemplate.Glyph = My.Resources.Resources.fileexport_16
        Me.btnExportTemplate.Id = 5
        Me.btnExportTemplate.LargeGlyph = My.Resources.Resources.fileexport_32
        Me.btnExportTemplate.Name = "btnExportTemplate"
        ToolTipTitleItem5.Text = "Export Template"
        ToolTipItem5.Appearance.Image = My.Resources.Resources.fileexport_32
        ToolTipItem5.Appearance.Options.UseImage = True
        ToolTipItem5.Image = My.Resources.Resources.fileexport_32
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Exports (saves) the selected custom user template so that it can be imported into" & _
    " BranoBex on a different computer."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.btnExportTemplate.SuperTip = SuperToolTip5
        '
        'RibbonPageUserTemplate
        '
        Me.RibbonPageUserTemplate.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupUserTemplates, Me.RibbonPageGroupImportExport})
        Me.RibbonPageUserTemplate.Name = "RibbonPageUserTemplate"
        Me.RibbonPageUserTemplate.Text = "User Templates"
        '
        'RibbonPageGroupUserTemplates
        '
        Me.RibbonPageGroupUserTemplates.ItemLinks.Add(Me.btnNewTemplate)
        Me.RibbonPageGroupUserTemplates.ItemLinks.Add(Me.btnEditTemplate)
        Me.RibbonPageGroupUserTemplates.ItemLinks.Add(Me.btnDeleteTemplate, True)
        Me.RibbonPageGroupUserTemplates.MergeOrder = 1
        Me.RibbonPageGroupUserTemplates.Name = "RibbonPageGroupUserTemplates"
        Me.RibbonPageGroupUserTemplates.ShowCaptionButton = False
        Me.RibbonPageGroupUserTemplates.Text = "Manage User Templates"
        '
        'RibbonPageGroupImportExport
        '
        Me.RibbonPageGroupImportExport.ItemLinks.Add(Me.btnImportTemplate)
        Me.RibbonPageGroupImportExport.ItemLinks.Add(Me.btnExportTemplate)
        Me.RibbonPageGroupImportExport.Name = "RibbonPageGroupImportExport"
        Me.RibbonPageGroupImportExport.ShowCaptionButton = False
        Me.RibbonPageGroupImportExport.Text = "Import && Export"
        '
        'frmUserTemplates
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(663, 437)
        Me.Controls.Add(Me.lstUserTemplates)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "advanced/manage-user-templates.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmUserTemplates"
        Me.Ribbon = Me.RibbonControl1
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Templates"
        Me.TemplateContextMenu.ResumeLayout(False)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstUserTemplates As System.Windows.Forms.ListView
    Friend WithEvents colDocName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colState As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAOP As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents TemplateContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditTemplateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPageUserTemplate As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupUserTemplates As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnNewTemplate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEditTemplate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeleteTemplate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnImportTemplate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExportTemplate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupImportExport As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
