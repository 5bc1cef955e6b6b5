Imports BranoBexDB
Imports BranoBexDB.Divorce

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CaseWizard As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WizardPageCase As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPageChildren As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grpCaseInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpCaseStatus As System.Windows.Forms.GroupBox
    Friend WithEvents optCaseInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCaseAttorney As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaseName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grpCaseFolder As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomCaseFolder As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblCustomCaseFolder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optDefaultCaseFolder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCustomCaseFolder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpCaseOptional As System.Windows.Forms.GroupBox
    Friend WithEvents txtCaseDocket As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lstChildren As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteChild As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optChildFemale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optChildMale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtChildDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtChildSSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtChildAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtChildName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents tipWizard As System.Windows.Forms.ToolTip
    Friend WithEvents btnSaveChild As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearChildFields As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optCaseNeither As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseDefendant As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCasePlaintiff As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents WizardPageParties As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPageMarriage As DevExpress.XtraWizard.WizardPage
    Friend WithEvents txtChildBirthCountry As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtChildBirthCounty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtChildBirthCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbChildBirthState As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtCaseDLL As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCaseMarriedLastAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCaseMarriageCounty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbCaseMarriageState As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaseMarriageCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtCaseDOM As DevExpress.XtraEditors.DateEdit
    Friend WithEvents PanelChildrenConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelPartiesConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents lstParties As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRole As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClearFields As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents optPlaintiff As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtSSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnDeleteParty As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveParty As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtAttorney As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents optFemale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optMale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents optDefendant As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem29 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem33 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents PanelControl1ConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup8 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup9 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup10 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem32 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem34 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents chkCommonChild As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlGroup11 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem35 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbBirthFather As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBirthMother As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem36 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem37 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCaseMarriageCountry As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem38 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem39 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkAdultDependant As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtChildAdoptedName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbSameAddressList As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtChildAddressitem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbCaseDistrict As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbSameAddressPartyList As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbSameAddressMarriedList As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem44 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCourtTown As DevExpress.XtraEditors.TextEdit

#Region "Members"

    ' Case Children

#End Region

End Class
