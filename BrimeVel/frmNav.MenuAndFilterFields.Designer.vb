Partial Class frmNav
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents tipError As System.Windows.Forms.ToolTip
    Friend WithEvents CaseContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents WorkOnCaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaseInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaseNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteCaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllCasesListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedCaseDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPageCases As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupCases As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnWorkOnCase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEditCase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CasePrintMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnuPrintSelectedCase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeleteCase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnShowInactiveCases As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPrintAllCases As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtSearch As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lstCases As System.Windows.Forms.ListView
    Friend WithEvents colCaseName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAttorney As System.Windows.Forms.ColumnHeader
    Friend WithEvents colState As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAOP As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCaseDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents RibbonPageGroupCasesView As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents cmbShowOnly As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCmbShowOnly As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents btnExportParties As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageCasesDatabase As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupExport As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnCaseInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCaseNotes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBlankForm As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNewCase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbState As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbAOP As DevExpress.XtraEditors.ComboBoxEdit
End Class
