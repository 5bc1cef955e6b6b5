Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Imports BranoBexDB.SharedClasses

Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers anywhere in this partial class attach with Handles clauses,
    ''' and assigning a new control to one of these fields moves those handlers onto it. Friend also
    ''' lets other code in the same assembly reach the field.
    ''' </summary>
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
    ''' <summary>
    ''' This is a ButtonEdit rather than a plain TextEdit, so it can show editor buttons and raise
    ''' ButtonClick in addition to the usual text events.
    ''' </summary>
    Friend WithEvents txtChildAdoptedName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbSameAddressList As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Despite its name, this field holds a layout item, not an editor; the child address editor
    ''' itself is txtChildAddress.
    ''' </summary>
    Friend WithEvents txtChildAddressitem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A ComboBoxEdit accepts typed text unless its text editor is disabled, so code reading these
    ''' two combos may get a value that is not one of their items.
    ''' </summary>
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCaseCircuit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbSameAddressPartyList As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbSameAddressMarriedList As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem44 As DevExpress.XtraLayout.LayoutControlItem

#Region "Private Member Variables"

#End Region

End Class
