<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaseDocs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCaseDocs))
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
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Folders", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Files", System.Windows.Forms.HorizontalAlignment.Left)
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblNewDocuments = New DevExpress.XtraEditors.LabelControl()
        Me.lstDocuments = New System.Windows.Forms.ListView()
        Me.colDocName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DocumentContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoveFromFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.newImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.cmbDocCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnCreateNewDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpenSaved = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRefreshDocs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFavorite = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDeleteFile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpenFolder = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRemoveFavorite = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageCaseDocs = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupCaseDocs = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupSavedDocs = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.lblNewDocInstruction = New DevExpress.XtraEditors.LabelControl()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lstFiles = New System.Windows.Forms.ListView()
        Me.colFileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FileContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblSavedDocuments = New DevExpress.XtraEditors.LabelControl()
        Me.lblSavedInstructions = New DevExpress.XtraEditors.LabelControl()
        Me.txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.savedImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.IconWorker = New System.ComponentModel.BackgroundWorker()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tipFavorites = New System.Windows.Forms.ToolTip(Me.components)
        Me.favoriteTipTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.DocumentContextMenu.SuspendLayout()
        CType(Me.cmbDocCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FileContextMenu.SuspendLayout()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 143)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(657, 354)
        Me.SplitContainer1.SplitterDistance = 319
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblNewDocuments, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lstDocuments, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbDocCategory, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNewDocInstruction, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(319, 354)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'lblNewDocuments
        '
        Me.lblNewDocuments.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNewDocuments.Location = New System.Drawing.Point(3, 3)
        Me.lblNewDocuments.Name = "lblNewDocuments"
        Me.lblNewDocuments.Size = New System.Drawing.Size(118, 21)
        Me.lblNewDocuments.TabIndex = 0
        Me.lblNewDocuments.Text = "New Documents:"
        '
        'lstDocuments
        '
        Me.lstDocuments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDocName})
        Me.lstDocuments.ContextMenuStrip = Me.DocumentContextMenu
        Me.lstDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDocuments.FullRowSelect = True
        Me.lstDocuments.HideSelection = False
        Me.lstDocuments.Location = New System.Drawing.Point(3, 78)
        Me.lstDocuments.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lstDocuments.MultiSelect = False
        Me.lstDocuments.Name = "lstDocuments"
        Me.lstDocuments.Size = New System.Drawing.Size(313, 286)
        Me.lstDocuments.SmallImageList = Me.newImageList
        Me.lstDocuments.TabIndex = 6
        Me.lstDocuments.UseCompatibleStateImageBehavior = False
        Me.lstDocuments.View = System.Windows.Forms.View.Details
        '
        'colDocName
        '
        Me.colDocName.Text = "Document Name"
        Me.colDocName.Width = 166
        '
        'DocumentContextMenu
        '
        Me.DocumentContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToFavoritesToolStripMenuItem, Me.ToolStripMenuItem2, Me.RemoveFromFavoritesToolStripMenuItem})
        Me.DocumentContextMenu.Name = "DocumentContextMenu"
        Me.DocumentContextMenu.Size = New System.Drawing.Size(197, 54)
        '
        'AddToFavoritesToolStripMenuItem
        '
        Me.AddToFavoritesToolStripMenuItem.Enabled = False
        Me.AddToFavoritesToolStripMenuItem.Image = My.Resources.Resources.star
        Me.AddToFavoritesToolStripMenuItem.Name = "AddToFavoritesToolStripMenuItem"
        Me.AddToFavoritesToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AddToFavoritesToolStripMenuItem.Text = "Add to Favorites"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(193, 6)
        '
        'RemoveFromFavoritesToolStripMenuItem
        '
        Me.RemoveFromFavoritesToolStripMenuItem.Enabled = False
        Me.RemoveFromFavoritesToolStripMenuItem.Image = My.Resources.Resources.cross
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
        'cmbDocCategory
        '
        Me.cmbDocCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDocCategory.Location = New System.Drawing.Point(3, 49)
        Me.cmbDocCategory.MenuManager = Me.RibbonControl1
        Me.cmbDocCategory.Name = "cmbDocCategory"
        Me.cmbDocCategory.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDocCategory.Properties.Appearance.Options.UseFont = True
        Me.cmbDocCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDocCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDocCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocCategory.Properties.DropDownRows = 18
        Me.cmbDocCategory.Properties.Sorted = True
        Me.cmbDocCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocCategory.Size = New System.Drawing.Size(313, 24)
        Me.cmbDocCategory.TabIndex = 7
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.btnCreateNewDoc, Me.btnOpenSaved, Me.btnRefreshDocs, Me.btnFavorite, Me.btnDeleteFile, Me.btnOpenFolder, Me.btnRemoveFavorite})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 8
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageCaseDocs})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(657, 143)
        '
        'btnCreateNewDoc
        '
        Me.btnCreateNewDoc.Caption = "Create New Document"
        Me.btnCreateNewDoc.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnCreateNewDoc.Glyph = My.Resources.Resources.document_16
        Me.btnCreateNewDoc.Id = 1
        Me.btnCreateNewDoc.LargeGlyph = My.Resources.Resources.document_32
        Me.btnCreateNewDoc.Name = "btnCreateNewDoc"
        ToolTipTitleItem1.Text = "Create New Document"
        ToolTipItem1.Appearance.Image = My.Resources.Resources.document_32
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.Image = My.Resources.Resources.document_32
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Creates a new document and fills it in with information from this case."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnCreateNewDoc.SuperTip = SuperToolTip1
        '
        'btnOpenSaved
        '
        Me.btnOpenSaved.Caption = "Open Saved Document"
        Me.btnOpenSaved.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnOpenSaved.Glyph = My.Resources.Resources.redo_16
        Me.btnOpenSaved.Id = 2
        Me.btnOpenSaved.LargeGlyph = My.Resources.Resources.redo_32
        Me.btnOpenSaved.Name = "btnOpenSaved"
        ToolTipTitleItem2.Text = "Open Saved Document"
        ToolTipItem2.Appearance.Image = My.Resources.Resources.redo_32
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.Image = My.Resources.Resources.redo_32
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Opens the selected saved document using the default program for that type of file" & _
    "."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnOpenSaved.SuperTip = SuperToolTip2
        '
        'btnRefreshDocs
        '
        Me.btnRefreshDocs.Caption = "Refresh List"
        Me.btnRefreshDocs.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnRefreshDocs.Glyph = My.Resources.Resources.view_refresh_16
        Me.btnRefreshDocs.Id = 3
        Me.btnRefreshDocs.LargeGlyph = My.Resources.Resources.view_refresh_32
        Me.btnRefreshDocs.Name = "btnRefreshDocs"
        ToolTipTitleItem3.Text = "Refresh List"
        ToolTipItem3.Appearance.Image = My.Resources.Resources.view_refresh_32
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.Image = My.Resources.Resources.view_refresh_32
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Refreshes or reloads the list of saved documents to reflect any changes that migh" & _
    "t have been made (e.g., a file was deleted or renamed). "
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnRefreshDocs.SuperTip = SuperToolTip3
        '
        'btnFavorite
        '
        Me.btnFavorite.Caption = "Favorite Document"
        Me.btnFavorite.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnFavorite.Glyph = My.Resources.Resources.favorites_16
        Me.btnFavorite.Id = 4
        Me.btnFavorite.LargeGlyph = My.Resources.Resources.favorites_32
        Me.btnFavorite.Name = "btnFavorite"
        ToolTipTitleItem4.Text = "Favorite Document"
        ToolTipItem4.Appearance.Image = My.Resources.Resources.favorites_32
        ToolTipItem4.Appearance.Options.UseImage = True
        ToolTipItem4.Image = My.Resources.Resources.favorites_32
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Adds the selected document to your list of favorite documents so you can access " & _
    "it quickly."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.btnFavorite.SuperTip = SuperToolTip4
        '
        'btnDeleteFile
        '
        Me.btnDeleteFile.Caption = "Delete File"
        Me.btnDeleteFile.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnDeleteFile.Glyph = My.Resources.Resources.button_cancel_16
        Me.btnDeleteFile.Id = 5
        Me.btnDeleteFile.LargeGlyph = My.Resources.Resources.button_cancel_32
        Me.btnDeleteFile.Name = "btnDeleteFile"
        ToolTipTitleItem5.Text = "Delete File"
        ToolTipItem5.Appearance.Image = My.Resources.Resources.button_cancel_32
        ToolTipItem5.Appearance.Options.UseImage = True
        ToolTipItem5.Image = My.Resources.Resources.button_cancel_32
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Deletes the selected file by moving it to the recyle bin."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.btnDeleteFile.SuperTip = SuperToolTip5
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.Caption = "Open This Folder"
        Me.btnOpenFolder.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnOpenFolder.Glyph = My.Resources.Resources.folder_blue_16
        Me.btnOpenFolder.Id = 6
        Me.btnOpenFolder.LargeGlyph = My.Resources.Resources.folder_blue_32
        Me.btnOpenFolder.Name = "btnOpenFolder"
        ToolTipTitleItem6.Text = "Open This Folder"
        ToolTipItem6.Appearance.Image = My.Resources.Resources.folder_blue_32
        ToolTipItem6.Appearance.Options.UseImage = True
        ToolTipItem6.Image = My.Resources.Resources.folder_blue_32
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Opens the currently displayed folder in Windows Explorer."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.btnOpenFolder.SuperTip = SuperToolTip6
        '
        'btnRemoveFavorite
        '
        Me.btnRemoveFavorite.Caption = "Remove from Favorites"
        Me.btnRemoveFavorite.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnRemoveFavorite.Enabled = False
        Me.btnRemoveFavorite.Glyph = My.Resources.Resources.favorites_remove_16
        Me.btnRemoveFavorite.Id = 7
        Me.btnRemoveFavorite.LargeGlyph = My.Resources.Resources.favorites_remove_32
        Me.btnRemoveFavorite.Name = "btnRemoveFavorite"
        ToolTipTitleItem7.Text = "Remove from Favorites"
        ToolTipItem7.Appearance.Image = My.Resources.Resources.favorites_remove_32
        ToolTipItem7.Appearance.Options.UseImage = True
        ToolTipItem7.Image = My.Resources.Resources.favorites_remove_32
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Removes the selected document from your list of favorite documents."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.btnRemoveFavorite.SuperTip = SuperToolTip7
        '
        'RibbonPageCaseDocs
        '
        Me.RibbonPageCaseDocs.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupCaseDocs, Me.RibbonPageGroupSavedDocs})
        Me.RibbonPageCaseDocs.Name = "RibbonPageCaseDocs"
        Me.RibbonPageCaseDocs.Text = "Home"
        '
        'RibbonPageGroupCaseDocs
        '
        Me.RibbonPageGroupCaseDocs.ItemLinks.Add(Me.btnCreateNewDoc)
        Me.RibbonPageGroupCaseDocs.ItemLinks.Add(Me.btnFavorite)
        Me.RibbonPageGroupCaseDocs.ItemLinks.Add(Me.btnRemoveFavorite)
        Me.RibbonPageGroupCaseDocs.Name = "RibbonPageGroupCaseDocs"
        Me.RibbonPageGroupCaseDocs.ShowCaptionButton = False
        Me.RibbonPageGroupCaseDocs.Text = "New Documents"
        '
        'RibbonPageGroupSavedDocs
        '
        Me.RibbonPageGroupSavedDocs.ItemLinks.Add(Me.btnOpenSaved)
        Me.RibbonPageGroupSavedDocs.ItemLinks.Add(Me.btnRefreshDocs)
        Me.RibbonPageGroupSavedDocs.ItemLinks.Add(Me.btnDeleteFile, True)
        Me.RibbonPageGroupSavedDocs.ItemLinks.Add(Me.btnOpenFolder, True)
        Me.RibbonPageGroupSavedDocs.Name = "RibbonPageGroupSavedDocs"
        Me.RibbonPageGroupSavedDocs.ShowCaptionButton = False
        Me.RibbonPageGroupSavedDocs.Text = "Saved Documents"
        '
        'lblNewDocInstruction
        '
        Me.lblNewDocInstruction.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewDocInstruction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNewDocInstruction.Location = New System.Drawing.Point(3, 30)
        Me.lblNewDocInstruction.Name = "lblNewDocInstruction"
        Me.lblNewDocInstruction.Size = New System.Drawing.Size(225, 13)
        Me.lblNewDocInstruction.TabIndex = 1
        Me.lblNewDocInstruction.Text = "(Click below to select the type of document)"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lstFiles, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSavedDocuments, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSavedInstructions, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtAddress, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(333, 354)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'lstFiles
        '
        Me.lstFiles.AllowDrop = True
        Me.lstFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFileName})
        Me.lstFiles.ContextMenuStrip = Me.FileContextMenu
        Me.lstFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFiles.FullRowSelect = True
        ListViewGroup1.Header = "Folders"
        ListViewGroup1.Name = "grpFolders"
        ListViewGroup2.Header = "Files"
        ListViewGroup2.Name = "grpFiles"
        Me.lstFiles.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2})
        Me.lstFiles.HideSelection = False
        Me.lstFiles.Location = New System.Drawing.Point(3, 76)
        Me.lstFiles.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lstFiles.MultiSelect = False
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(327, 285)
        Me.lstFiles.TabIndex = 2
        Me.lstFiles.UseCompatibleStateImageBehavior = False
        Me.lstFiles.View = System.Windows.Forms.View.Details
        '
        'colFileName
        '
        Me.colFileName.Text = "File Name"
        '
        'FileContextMenu
        '
        Me.FileContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFileToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteFileToolStripMenuItem})
        Me.FileContextMenu.Name = "FileContextMenu"
        Me.FileContextMenu.Size = New System.Drawing.Size(108, 54)
        '
        'OpenFileToolStripMenuItem
        '
        Me.OpenFileToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenFileToolStripMenuItem.Name = "OpenFileToolStripMenuItem"
        Me.OpenFileToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.OpenFileToolStripMenuItem.Text = "Open"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(104, 6)
        '
        'DeleteFileToolStripMenuItem
        '
        Me.DeleteFileToolStripMenuItem.Name = "DeleteFileToolStripMenuItem"
        Me.DeleteFileToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteFileToolStripMenuItem.Text = "Delete"
        '
        'lblSavedDocuments
        '
        Me.lblSavedDocuments.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavedDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSavedDocuments.Location = New System.Drawing.Point(3, 3)
        Me.lblSavedDocuments.Name = "lblSavedDocuments"
        Me.lblSavedDocuments.Size = New System.Drawing.Size(128, 21)
        Me.lblSavedDocuments.TabIndex = 0
        Me.lblSavedDocuments.Text = "Saved Documents:"
        '
        'lblSavedInstructions
        '
        Me.lblSavedInstructions.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavedInstructions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSavedInstructions.Location = New System.Drawing.Point(3, 30)
        Me.lblSavedInstructions.Name = "lblSavedInstructions"
        Me.lblSavedInstructions.Size = New System.Drawing.Size(205, 13)
        Me.lblSavedInstructions.TabIndex = 1
        Me.lblSavedInstructions.Text = "(Double-click any item below to open it)"
        '
        'txtAddress
        '
        Me.txtAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAddress.Location = New System.Drawing.Point(3, 49)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        Me.txtAddress.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.AppearanceReadOnly.Options.UseFont = True
        ToolTipItem8.Text = "Click to go back (up) one folder."
        SuperToolTip8.Items.Add(ToolTipItem8)
        ToolTipItem9.Text = "Click to go back to the default folder for this case."
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, SuperToolTip8, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtAddress.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, SuperToolTip9, True)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(327, 22)
        Me.txtAddress.TabIndex = 8
        '
        'savedImageList
        '
        Me.savedImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.savedImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.savedImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'IconWorker
        '
        Me.IconWorker.WorkerReportsProgress = True
        Me.IconWorker.WorkerSupportsCancellation = True
        '
        'tipFavorites
        '
        Me.tipFavorites.IsBalloon = True
        Me.tipFavorites.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'favoriteTipTimer
        '
        Me.favoriteTipTimer.Enabled = True
        Me.favoriteTipTimer.Interval = 500
        '
        'frmCaseDocs
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(657, 497)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "using-branobex/creating-case-documents.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmCaseDocs"
        Me.Ribbon = Me.RibbonControl1
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.Text = "Case Document List"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.DocumentContextMenu.ResumeLayout(False)
        CType(Me.cmbDocCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FileContextMenu.ResumeLayout(False)
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblNewDocuments As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSavedDocuments As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNewDocInstruction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSavedInstructions As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lstFiles As System.Windows.Forms.ListView
    Friend WithEvents lstDocuments As System.Windows.Forms.ListView
    Friend WithEvents colDocName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents savedImageList As System.Windows.Forms.ImageList
    Friend WithEvents IconWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FileContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents txtAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents DocumentContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddToFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFromFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents newImageList As System.Windows.Forms.ImageList
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPageCaseDocs As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupCaseDocs As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnCreateNewDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpenSaved As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRefreshDocs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFavorite As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeleteFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpenFolder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupSavedDocs As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents cmbDocCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnRemoveFavorite As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tipFavorites As System.Windows.Forms.ToolTip
    Friend WithEvents favoriteTipTimer As System.Windows.Forms.Timer
End Class
