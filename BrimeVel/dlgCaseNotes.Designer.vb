<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCaseNotes
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgCaseNotes))
        Me.NoteBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarNotes = New DevExpress.XtraBars.Bar()
        Me.BarButtonTimestamp = New DevExpress.XtraBars.BarButtonItem()
        Me.BarItemPrintNotes = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonPrintPreview = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.NotePrintingSystem = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.NoteBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotePrintingSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NoteBarManager
        '
        Me.NoteBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.BarNotes})
        Me.NoteBarManager.DockControls.Add(Me.barDockControlTop)
        Me.NoteBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.NoteBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.NoteBarManager.DockControls.Add(Me.barDockControlRight)
        Me.NoteBarManager.Form = Me
        Me.NoteBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarItemPrintNotes, Me.BarButtonPrint, Me.BarButtonPrintPreview, Me.BarButtonTimestamp})
        Me.NoteBarManager.MainMenu = Me.BarNotes
        Me.NoteBarManager.MaxItemId = 6
        '
        'BarNotes
        '
        Me.BarNotes.BarName = "Main menu"
        Me.BarNotes.DockCol = 0
        Me.BarNotes.DockRow = 0
        Me.BarNotes.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.BarNotes.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonTimestamp), New DevExpress.XtraBars.LinkPersistInfo(Me.BarItemPrintNotes)})
        Me.BarNotes.OptionsBar.AllowQuickCustomization = False
        Me.BarNotes.OptionsBar.DisableCustomization = True
        Me.BarNotes.OptionsBar.DrawDragBorder = False
        Me.BarNotes.OptionsBar.MultiLine = True
        Me.BarNotes.OptionsBar.UseWholeRow = True
        Me.BarNotes.Text = "Main menu"
        '
        'BarButtonTimestamp
        '
        Me.BarButtonTimestamp.Caption = "Insert Timestamp"
        Me.BarButtonTimestamp.Glyph = My.Resources.Resources.time_16
        Me.BarButtonTimestamp.Id = 5
        Me.BarButtonTimestamp.Name = "BarButtonTimestamp"
        Me.BarButtonTimestamp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipItem1.Text = "Inserts a timestamp with today's date at the top of your notes."
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.BarButtonTimestamp.SuperTip = SuperToolTip1
        '
        'BarItemPrintNotes
        '
        Me.BarItemPrintNotes.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarItemPrintNotes.Caption = "Print Notes"
        Me.BarItemPrintNotes.Glyph = My.Resources.Resources.document_print
        Me.BarItemPrintNotes.Id = 1
        Me.BarItemPrintNotes.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonPrintPreview)})
        Me.BarItemPrintNotes.Name = "BarItemPrintNotes"
        Me.BarItemPrintNotes.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonPrint
        '
        Me.BarButtonPrint.Caption = "Print..."
        Me.BarButtonPrint.Glyph = My.Resources.Resources.document_print
        Me.BarButtonPrint.Id = 2
        Me.BarButtonPrint.Name = "BarButtonPrint"
        '
        'BarButtonPrintPreview
        '
        Me.BarButtonPrintPreview.Caption = "Print Preview"
        Me.BarButtonPrintPreview.Glyph = My.Resources.Resources.document_print_preview
        Me.BarButtonPrintPreview.Id = 3
        Me.BarButtonPrintPreview.Name = "BarButtonPrintPreview"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(466, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 392)
        Me.barDockControlBottom.Size = New System.Drawing.Size(466, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 368)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(466, 24)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 368)
        '
        'NotePrintingSystem
        '
        Me.NotePrintingSystem.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.PrintingSystemBase = Me.NotePrintingSystem
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(12, 30)
        Me.txtNotes.MenuManager = Me.NoteBarManager
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Properties.Appearance.Options.UseFont = True
        Me.txtNotes.Size = New System.Drawing.Size(442, 307)
        Me.txtNotes.TabIndex = 7
        Me.txtNotes.UseOptimizedRendering = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Location = New System.Drawing.Point(258, 343)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 37)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "&Save"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(359, 343)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 37)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        '
        'dlgCaseNotes
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(466, 392)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.HelpButton = True
        Me.myHelpProvider.SetHelpKeyword(Me, "managing-cases/index.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCaseNotes"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Case Notes"
        CType(Me.NoteBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotePrintingSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NoteBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents BarNotes As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarItemPrintNotes As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonPrintPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents NotePrintingSystem As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents txtNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents BarButtonTimestamp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents myHelpProvider As HelpProvider
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
End Class
