<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBlankDocs
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlankDocs))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.lstDocuments = New System.Windows.Forms.ListView()
        Me.colDocumentName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DocContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoveFromFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.newImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.tipError = New System.Windows.Forms.ToolTip(Me.components)
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnOpenBlankDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFavoriteBlankDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRemoveFavorite = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageBlankDocs = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageDocuments = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbDocCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.DocContextMenu.SuspendLayout()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbDocCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstDocuments
        '
        Me.lstDocuments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDocumentName})
        Me.lstDocuments.ContextMenuStrip = Me.DocContextMenu
        Me.lstDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDocuments.FullRowSelect = True
        Me.lstDocuments.Location = New System.Drawing.Point(0, 185)
        Me.lstDocuments.MultiSelect = False
        Me.lstDocuments.Name = "lstDocuments"
        Me.lstDocuments.Size = New System.Drawing.Size(667, 346)
        Me.lstDocuments.SmallImageList = Me.newImageList
        Me.lstDocuments.TabIndex = 2
        Me.lstDocuments.UseCompatibleStateImageBehavior = False
        Me.lstDocuments.View = System.Windows.Forms.View.Details
        '
        'colDocumentName
        '
        Me.colDocumentName.Text = "Document Name"
        '
        'DocContextMenu
        '
        Me.DocContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToFavoritesToolStripMenuItem, Me.ToolStripMenuItem1, Me.RemoveFromFavoritesToolStripMenuItem})
        Me.DocContextMenu.Name = "DocContextMenu"
        Me.DocContextMenu.Size = New System.Drawing.Size(197, 54)
        '
        'AddToFavoritesToolStripMenuItem
        '
        Me.AddToFavoritesToolStripMenuItem.Enabled = False
        Me.AddToFavoritesToolStripMenuItem.Image = Global.BrimeVel.My.Resources.Resources.favorites_16
        Me.AddToFavoritesToolStripMenuItem.Name = "AddToFavoritesToolStripMenuItem"
        Me.AddToFavoritesToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AddToFavoritesToolStripMenuItem.Text = "Add to Favorites"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(193, 6)
        '
        'RemoveFromFavoritesToolStripMenuItem
        '
        Me.RemoveFromFavoritesToolStripMenuItem.Enabled = False
        Me.RemoveFromFavoritesToolStripMenuItem.Image = Global.BrimeVel.My.Resources.Resources.cross
        Me.RemoveFromFavoritesToolStripMenuItem.Name = "RemoveFromFavoritesToolStripMenuItem"
        Me.RemoveFromFavoritesToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.RemoveFromFavoritesToolStripMenuItem.Text = "Remove from Favorites"
        '
        'newImageList
        '
        Me.newImageList.ImageStream = CType(resources.GetObject("newImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.newImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.newImageList.Images.SetKeyName(0, "star.png")
        '
        'tipError
        '
        Me.tipError.IsBalloon = True
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.btnOpenBlankDoc, Me.btnFavoriteBlankDoc, Me.btnRemoveFavorite})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 5
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageBlankDocs})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(667, 144)
        '
        'btnOpenBlankDoc
        '
        Me.btnOpenBlankDoc.Caption = "Open Document"
        Me.btnOpenBlankDoc.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnOpenBlankDoc.Glyph = Global.BrimeVel.My.Resources.Resources.redo_16
        Me.btnOpenBlankDoc.Id = 1
        Me.btnOpenBlankDoc.LargeGlyph = Global.BrimeVel.My.Resources.Resources.redo_32
        Me.btnOpenBlankDoc.Name = "btnOpenBlankDoc"
        ToolTipTitleItem1.Text = "Open Document"
        ToolTipItem1.Appearance.Image = Global.BrimeVel.My.Resources.Resources.redo_32
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.Image = Global.BrimeVel.My.Resources.Resources.redo_32
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Opens the selected document or form. You can choose whether you want to save the " &
    "form or just view it quickly without saving."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnOpenBlankDoc.SuperTip = SuperToolTip1
        '
        'btnFavoriteBlankDoc
        '
        Me.btnFavoriteBlankDoc.Caption = "Favorite Document"
        Me.btnFavoriteBlankDoc.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnFavoriteBlankDoc.Glyph = Global.BrimeVel.My.Resources.Resources.favorites_16
        Me.btnFavoriteBlankDoc.Id = 2
        Me.btnFavoriteBlankDoc.LargeGlyph = Global.BrimeVel.My.Resources.Resources.favorites_32
        Me.btnFavoriteBlankDoc.Name = "btnFavoriteBlankDoc"
        ToolTipTitleItem2.Text = "Favorite Document"
        ToolTipItem2.Appearance.Image = Global.BrimeVel.My.Resources.Resources.favorites_32
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.Image = Global.BrimeVel.My.Resources.Resources.favorites_32
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Adds the selected document to your list of favorite documents, so you can access " &
    "it quickly."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnFavoriteBlankDoc.SuperTip = SuperToolTip2
        '
        'btnRemoveFavorite
        '
        Me.btnRemoveFavorite.Caption = "Remove from Favorites"
        Me.btnRemoveFavorite.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnRemoveFavorite.Enabled = False
        Me.btnRemoveFavorite.Glyph = Global.BrimeVel.My.Resources.Resources.favorites_remove_16
        Me.btnRemoveFavorite.Id = 4
        Me.btnRemoveFavorite.LargeGlyph = Global.BrimeVel.My.Resources.Resources.favorites_remove_32
        Me.btnRemoveFavorite.Name = "btnRemoveFavorite"
        ToolTipTitleItem3.Text = "Remove from Favorites"
        ToolTipItem3.Appearance.Image = Global.BrimeVel.My.Resources.Resources.favorites_remove_32
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.Image = Global.BrimeVel.My.Resources.Resources.favorites_remove_32
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Removes the selected document from your list of favorite documents."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnRemoveFavorite.SuperTip = SuperToolTip3
        '
        'RibbonPageBlankDocs
        '
        Me.RibbonPageBlankDocs.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageDocuments})
        Me.RibbonPageBlankDocs.Name = "RibbonPageBlankDocs"
        Me.RibbonPageBlankDocs.Text = "Home"
        '
        'RibbonPageDocuments
        '
        Me.RibbonPageDocuments.ItemLinks.Add(Me.btnOpenBlankDoc)
        Me.RibbonPageDocuments.ItemLinks.Add(Me.btnFavoriteBlankDoc)
        Me.RibbonPageDocuments.ItemLinks.Add(Me.btnRemoveFavorite)
        Me.RibbonPageDocuments.Name = "RibbonPageDocuments"
        Me.RibbonPageDocuments.ShowCaptionButton = False
        Me.RibbonPageDocuments.Text = "Documents"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmbDocCategory)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 144)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(667, 41)
        Me.PanelControl1.TabIndex = 4
        '
        'cmbDocCategory
        '
        Me.cmbDocCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocCategory.Location = New System.Drawing.Point(5, 7)
        Me.cmbDocCategory.MenuManager = Me.RibbonControl1
        Me.cmbDocCategory.Name = "cmbDocCategory"
        Me.cmbDocCategory.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDocCategory.Properties.Appearance.Options.UseFont = True
        Me.cmbDocCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDocCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDocCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbDocCategory.Properties.DropDownRows = 18
        Me.cmbDocCategory.Properties.Sorted = True
        Me.cmbDocCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocCategory.Size = New System.Drawing.Size(657, 24)
        Me.cmbDocCategory.TabIndex = 3
        '
        'frmBlankDocs
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 531)
        Me.Controls.Add(Me.lstDocuments)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "using-branobex/creating-blank-documents.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmBlankDocs"
        Me.Ribbon = Me.RibbonControl1
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.Text = "Create Any Document (Without Case Information)"
        Me.DocContextMenu.ResumeLayout(False)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbDocCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lstDocuments As System.Windows.Forms.ListView
    Friend WithEvents colDocumentName As System.Windows.Forms.ColumnHeader
    Friend WithEvents DocContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents tipError As System.Windows.Forms.ToolTip
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPageBlankDocs As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageDocuments As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnOpenBlankDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFavoriteBlankDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbDocCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents AddToFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFromFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents newImageList As ImageList
    Friend WithEvents btnRemoveFavorite As DevExpress.XtraBars.BarButtonItem
End Class
