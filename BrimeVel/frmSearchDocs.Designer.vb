<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSearchDocs
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim superToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim superToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchDocs))
        Me.panelSearch = New System.Windows.Forms.Panel()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.txtSearch = New DevExpress.XtraEditors.ButtonEdit()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnOpenBlankDocument = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintDocList = New DevExpress.XtraBars.BarButtonItem()
        Me.cmbSearchOnlyState = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSearchOnlyState = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.cmbSearchOnlyAOP = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSearchOnlyAOP = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RibbonPageSearch = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupSearch = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupSearchOptions = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.lstDocuments = New System.Windows.Forms.ListView()
        Me.colDocName = New System.Windows.Forms.ColumnHeader()
        Me.colState = New System.Windows.Forms.ColumnHeader()
        Me.colAOP = New System.Windows.Forms.ColumnHeader()
        Me.colCategory = New System.Windows.Forms.ColumnHeader()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.panelSearch.SuspendLayout()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchOnlyState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchOnlyAOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelSearch
        '
        Me.panelSearch.Controls.Add(Me.lblSearch)
        Me.panelSearch.Controls.Add(Me.txtSearch)
        Me.panelSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelSearch.Location = New System.Drawing.Point(0, 143)
        Me.panelSearch.Name = "panelSearch"
        Me.panelSearch.Size = New System.Drawing.Size(678, 93)
        Me.panelSearch.TabIndex = 0
        '
        'lblSearch
        '
        Me.lblSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearch.Location = New System.Drawing.Point(13, 13)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(653, 37)
        Me.lblSearch.TabIndex = 1
        Me.lblSearch.Text = "Enter all or part of a document name in the box below. The documents which match " &
    "what you type will be displayed below."
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(16, 53)
        Me.txtSearch.MenuManager = Me.RibbonControl1
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Properties.Appearance.Options.UseFont = True
        Me.txtSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clears your search", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtSearch.Size = New System.Drawing.Size(650, 24)
        Me.txtSearch.TabIndex = 2
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.btnOpenBlankDocument, Me.btnPrintDocList, Me.cmbSearchOnlyState, Me.cmbSearchOnlyAOP})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 6
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageSearch})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemSearchOnlyState, Me.RepositoryItemSearchOnlyAOP})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(678, 143)
        '
        'btnOpenBlankDocument
        '
        Me.btnOpenBlankDocument.Caption = "Open Document"
        Me.btnOpenBlankDocument.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnOpenBlankDocument.Id = 1
        Me.btnOpenBlankDocument.ImageOptions.Image = My.Resources.Resources.redo_16
        Me.btnOpenBlankDocument.ImageOptions.LargeImage = My.Resources.Resources.redo_32
        Me.btnOpenBlankDocument.Name = "btnOpenBlankDocument"
        toolTipTitleItem1.Text = "Open Document"
        toolTipItem1.Appearance.Image = My.Resources.Resources.redo_32
        toolTipItem1.Appearance.Options.UseImage = True
        toolTipItem1.ImageOptions.Image = My.Resources.Resources.redo_32
        toolTipItem1.LeftIndent = 6
        toolTipItem1.Text = "Opens the selected document or form. You can choose whether you want to save the " &
    "form or just view it quickly without saving."
        superToolTip1.Items.Add(toolTipTitleItem1)
        superToolTip1.Items.Add(toolTipItem1)
        Me.btnOpenBlankDocument.SuperTip = superToolTip1
        '
        'btnPrintDocList
        '
        Me.btnPrintDocList.Caption = "Print List"
        Me.btnPrintDocList.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnPrintDocList.Id = 3
        Me.btnPrintDocList.ImageOptions.Image = My.Resources.Resources.printer_16
        Me.btnPrintDocList.ImageOptions.LargeImage = My.Resources.Resources.printer_32
        Me.btnPrintDocList.Name = "btnPrintDocList"
        toolTipTitleItem2.Text = "Print List"
        toolTipItem2.Appearance.Image = My.Resources.Resources.printer_32
        toolTipItem2.Appearance.Options.UseImage = True
        toolTipItem2.ImageOptions.Image = My.Resources.Resources.printer_32
        toolTipItem2.LeftIndent = 6
        toolTipItem2.Text = "Prints the entire list of displayed documents."
        superToolTip2.Items.Add(toolTipTitleItem2)
        superToolTip2.Items.Add(toolTipItem2)
        Me.btnPrintDocList.SuperTip = superToolTip2
        '
        'cmbSearchOnlyState
        '
        Me.cmbSearchOnlyState.Caption = "Search only this State:"
        Me.cmbSearchOnlyState.Edit = Me.RepositoryItemSearchOnlyState
        Me.cmbSearchOnlyState.EditWidth = 75
        Me.cmbSearchOnlyState.Id = 4
        Me.cmbSearchOnlyState.ImageOptions.Image = My.Resources.Resources.filter_16
        Me.cmbSearchOnlyState.Name = "cmbSearchOnlyState"
        toolTipTitleItem3.Text = "Search only this state"
        toolTipItem3.ImageOptions.Image = My.Resources.Resources.filter_16
        toolTipItem3.LeftIndent = 6
        toolTipItem3.Text = "Limits the search results to only documents and forms from the selected state."
        superToolTip3.Items.Add(toolTipTitleItem3)
        superToolTip3.Items.Add(toolTipItem3)
        Me.cmbSearchOnlyState.SuperTip = superToolTip3
        '
        'RepositoryItemSearchOnlyState
        '
        Me.RepositoryItemSearchOnlyState.AutoHeight = False
        Me.RepositoryItemSearchOnlyState.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, True, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemSearchOnlyState.Name = "RepositoryItemSearchOnlyState"
        Me.RepositoryItemSearchOnlyState.Sorted = True
        Me.RepositoryItemSearchOnlyState.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'cmbSearchOnlyAOP
        '
        Me.cmbSearchOnlyAOP.Caption = "Search only this AOP:"
        Me.cmbSearchOnlyAOP.Edit = Me.RepositoryItemSearchOnlyAOP
        Me.cmbSearchOnlyAOP.EditWidth = 200
        Me.cmbSearchOnlyAOP.Id = 5
        Me.cmbSearchOnlyAOP.ImageOptions.Image = My.Resources.Resources.filter_16
        Me.cmbSearchOnlyAOP.Name = "cmbSearchOnlyAOP"
        toolTipTitleItem4.Text = "Search only this AOP"
        toolTipItem4.ImageOptions.Image = My.Resources.Resources.filter_16
        toolTipItem4.LeftIndent = 6
        toolTipItem4.Text = "Limits the search results to only documents/forms from the selected area of pract" &
    "ice."
        superToolTip4.Items.Add(toolTipTitleItem4)
        superToolTip4.Items.Add(toolTipItem4)
        Me.cmbSearchOnlyAOP.SuperTip = superToolTip4
        '
        'RepositoryItemSearchOnlyAOP
        '
        Me.RepositoryItemSearchOnlyAOP.AutoHeight = False
        Me.RepositoryItemSearchOnlyAOP.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, True, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemSearchOnlyAOP.Name = "RepositoryItemSearchOnlyAOP"
        Me.RepositoryItemSearchOnlyAOP.Sorted = True
        Me.RepositoryItemSearchOnlyAOP.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RibbonPageSearch
        '
        Me.RibbonPageSearch.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupSearch, Me.RibbonPageGroupSearchOptions})
        Me.RibbonPageSearch.Name = "RibbonPageSearch"
        Me.RibbonPageSearch.Text = "Home"
        '
        'RibbonPageGroupSearch
        '
        Me.RibbonPageGroupSearch.ItemLinks.Add(Me.btnOpenBlankDocument)
        Me.RibbonPageGroupSearch.ItemLinks.Add(Me.btnPrintDocList, True)
        Me.RibbonPageGroupSearch.Name = "RibbonPageGroupSearch"
        Me.RibbonPageGroupSearch.ShowCaptionButton = False
        Me.RibbonPageGroupSearch.Text = "Documents"
        '
        'RibbonPageGroupSearchOptions
        '
        Me.RibbonPageGroupSearchOptions.ItemLinks.Add(Me.cmbSearchOnlyState)
        Me.RibbonPageGroupSearchOptions.ItemLinks.Add(Me.cmbSearchOnlyAOP)
        Me.RibbonPageGroupSearchOptions.Name = "RibbonPageGroupSearchOptions"
        Me.RibbonPageGroupSearchOptions.ShowCaptionButton = False
        Me.RibbonPageGroupSearchOptions.Text = "Search Options"
        '
        'lstDocuments
        '
        Me.lstDocuments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDocName, Me.colState, Me.colAOP, Me.colCategory})
        Me.lstDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDocuments.FullRowSelect = True
        Me.lstDocuments.GridLines = True
        Me.lstDocuments.Location = New System.Drawing.Point(0, 236)
        Me.lstDocuments.MultiSelect = False
        Me.lstDocuments.Name = "lstDocuments"
        Me.lstDocuments.Size = New System.Drawing.Size(678, 256)
        Me.lstDocuments.TabIndex = 1
        Me.lstDocuments.UseCompatibleStateImageBehavior = False
        Me.lstDocuments.View = System.Windows.Forms.View.Details
        '
        'colDocName
        '
        Me.colDocName.Text = "Document Name"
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
        'frmSearchDocs
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(678, 492)
        Me.Controls.Add(Me.lstDocuments)
        Me.Controls.Add(Me.panelSearch)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "using-branobex/searching-for-documents.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmSearchDocs"
        Me.Ribbon = Me.RibbonControl1
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.Text = "Search"
        Me.panelSearch.ResumeLayout(False)
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchOnlyState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchOnlyAOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelSearch As System.Windows.Forms.Panel
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents lstDocuments As System.Windows.Forms.ListView
    Friend WithEvents colDocName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colState As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAOP As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPageSearch As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupSearch As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnOpenBlankDocument As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtSearch As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnPrintDocList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemSearchOnlyState As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemSearchOnlyAOP As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmbSearchOnlyState As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cmbSearchOnlyAOP As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RibbonPageGroupSearchOptions As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
