<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDocMessage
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDocMessage))
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgDocMessageConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.chkShowMessage = New System.Windows.Forms.CheckBox()
        Me.txtMessage = New System.Windows.Forms.RichTextBox()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.MessageBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.MessageBar = New DevExpress.XtraBars.Bar()
        Me.BarPrintMenu = New DevExpress.XtraBars.BarSubItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintPreview = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.MessagePrintingSystem = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.RichTextBoxLink1 = New DevExpress.XtraPrintingLinks.RichTextBoxLink()
        CType(Me.dlgDocMessageConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dlgDocMessageConvertedLayout.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessageBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessagePrintingSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(250, 251)
        Me.cmdOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(184, 34)
        Me.cmdOK.StyleController = Me.dlgDocMessageConvertedLayout
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        '
        'dlgDocMessageConvertedLayout
        '
        Me.dlgDocMessageConvertedLayout.AllowCustomization = False
        Me.dlgDocMessageConvertedLayout.Controls.Add(Me.chkShowMessage)
        Me.dlgDocMessageConvertedLayout.Controls.Add(Me.txtMessage)
        Me.dlgDocMessageConvertedLayout.Controls.Add(Me.cmdOK)
        Me.dlgDocMessageConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dlgDocMessageConvertedLayout.Location = New System.Drawing.Point(0, 24)
        Me.dlgDocMessageConvertedLayout.Name = "dlgDocMessageConvertedLayout"
        Me.dlgDocMessageConvertedLayout.Root = Me.LayoutControlGroup1
        Me.dlgDocMessageConvertedLayout.Size = New System.Drawing.Size(446, 297)
        Me.dlgDocMessageConvertedLayout.TabIndex = 22
        '
        'chkShowMessage
        '
        Me.chkShowMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkShowMessage.Location = New System.Drawing.Point(12, 265)
        Me.chkShowMessage.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkShowMessage.Name = "chkShowMessage"
        Me.chkShowMessage.Size = New System.Drawing.Size(234, 20)
        Me.chkShowMessage.TabIndex = 17
        Me.chkShowMessage.Text = "Don't show me this message again"
        Me.chkShowMessage.UseVisualStyleBackColor = True
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.Location = New System.Drawing.Point(12, 12)
        Me.txtMessage.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(422, 235)
        Me.txtMessage.TabIndex = 12
        Me.txtMessage.Text = ""
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(446, 297)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.chkShowMessage
        Me.LayoutControlItem1.CustomizationFormText = "chkShowMessageitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 253)
        Me.LayoutControlItem1.Name = "chkShowMessageitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(238, 24)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtMessage
        Me.LayoutControlItem2.CustomizationFormText = "txtMessageitem"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "txtMessageitem"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(426, 239)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmdOK
        Me.LayoutControlItem3.CustomizationFormText = "cmdOKitem"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(238, 239)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(29, 26)
        Me.LayoutControlItem3.Name = "cmdOKitem"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(188, 38)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 239)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(238, 14)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'MessageBarManager
        '
        Me.MessageBarManager.AllowCustomization = False
        Me.MessageBarManager.AllowQuickCustomization = False
        Me.MessageBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.MessageBar})
        Me.MessageBarManager.DockControls.Add(Me.barDockControlTop)
        Me.MessageBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.MessageBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.MessageBarManager.DockControls.Add(Me.barDockControlRight)
        Me.MessageBarManager.Form = Me
        Me.MessageBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnPrint, Me.BarPrintMenu, Me.btnPrintPreview})
        Me.MessageBarManager.MainMenu = Me.MessageBar
        Me.MessageBarManager.MaxItemId = 4
        '
        'MessageBar
        '
        Me.MessageBar.BarName = "Main menu"
        Me.MessageBar.DockCol = 0
        Me.MessageBar.DockRow = 0
        Me.MessageBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.MessageBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarPrintMenu)})
        Me.MessageBar.OptionsBar.AllowQuickCustomization = False
        Me.MessageBar.OptionsBar.DisableClose = True
        Me.MessageBar.OptionsBar.DisableCustomization = True
        Me.MessageBar.OptionsBar.DrawDragBorder = False
        Me.MessageBar.OptionsBar.MultiLine = True
        Me.MessageBar.OptionsBar.UseWholeRow = True
        Me.MessageBar.Text = "Main menu"
        '
        'BarPrintMenu
        '
        Me.BarPrintMenu.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarPrintMenu.Caption = "Print this Message"
        Me.BarPrintMenu.Glyph = My.Resources.Resources.document_print
        Me.BarPrintMenu.Id = 1
        Me.BarPrintMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintPreview)})
        Me.BarPrintMenu.Name = "BarPrintMenu"
        Me.BarPrintMenu.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnPrint
        '
        Me.btnPrint.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnPrint.Caption = "Print..."
        Me.btnPrint.Glyph = My.Resources.Resources.document_print
        Me.btnPrint.Id = 0
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem1.Appearance.Options.UseImage = True
        ToolTipTitleItem1.Text = "Print"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Prints the contents of this message."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnPrint.SuperTip = SuperToolTip1
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Caption = "Print Preview"
        Me.btnPrintPreview.Glyph = My.Resources.Resources.document_print_preview
        Me.btnPrintPreview.Id = 2
        Me.btnPrintPreview.Name = "btnPrintPreview"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(446, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 321)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(446, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 297)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(446, 24)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 297)
        '
        'MessagePrintingSystem
        '
        Me.MessagePrintingSystem.Links.AddRange(New Object() {Me.RichTextBoxLink1})
        '
        'RichTextBoxLink1
        '
        Me.RichTextBoxLink1.PrintingSystemBase = Me.MessagePrintingSystem
        Me.RichTextBoxLink1.RichTextBox = Me.txtMessage
        '
        'dlgDocMessage
        '
        Me.AcceptButton = Me.cmdOK
        Me.Appearance.Options.UseFont = True
        Me.Appearance.Options.UseTextOptions = True
        Me.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(446, 321)
        Me.Controls.Add(Me.dlgDocMessageConvertedLayout)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "using-branobex/creating-case-documents.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "dlgDocMessage"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Document Message"
        CType(Me.dlgDocMessageConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.dlgDocMessageConvertedLayout.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessageBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessagePrintingSystem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MessageBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents MessageBar As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarPrintMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnPrintPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents txtMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents MessagePrintingSystem As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents chkShowMessage As System.Windows.Forms.CheckBox
    Friend WithEvents RichTextBoxLink1 As DevExpress.XtraPrintingLinks.RichTextBoxLink
    Friend WithEvents dlgDocMessageConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
End Class
