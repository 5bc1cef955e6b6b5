Imports BranoBexDB
Imports BranoBexDB.Divorce.Common


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmRIDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields like this one can be handled by any method of the class through a
    ''' Handles clause, and assigning a different control to the field detaches those handlers from
    ''' the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' This is a standard Windows Forms GroupBox rather than a DevExpress control, so it does not
    ''' follow the DevExpress skin and appearance settings used by the editors around it.
    ''' </summary>
    Friend WithEvents grpPlaceOfMarriage As System.Windows.Forms.GroupBox
    Friend WithEvents txtCaseMarriageCounty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' By default a ComboBoxEdit lets the user type free text as well as pick from its Items list,
    ''' so its text may hold a value that is not one of the listed entries.
    ''' </summary>
    Friend WithEvents cmbCaseMarriageState As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaseMarriageCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' When this editor is empty, EditValue is Nothing and the DateTime property reads as
    ''' DateTime.MinValue, so test EditValue before treating the date as entered.
    ''' </summary>
    Friend WithEvents dtCaseDOM As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Read this editor through its Boolean Checked property. CheckState can also report
    ''' Indeterminate when the editor allows a grayed state.
    ''' </summary>
    Friend WithEvents chkPlaintiffSameAddress As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDefendantSameAddress As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseMarriedOther As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseMarriedDefendant As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseMarriedPlaintiff As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Controls hosted in this LayoutControl are placed by their layout items. Setting a control's
    ''' Location or Size directly is overridden by the layout, so move or resize the layout item
    ''' instead.
    ''' </summary>
    Friend WithEvents PanelChildrenConvertedLayout As DevExpress.XtraLayout.LayoutControl
    ''' <summary>
    ''' A LayoutControlGroup arranges the layout items inside it, so hiding or moving the group
    ''' affects every item it contains.
    ''' </summary>
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' Each LayoutControlItem wraps one hosted control together with its caption. Size constraints
    ''' belong to the item, not the control.
    ''' </summary>
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' The splitter lets the user resize the regions on either side of it at run time, so do not
    ''' assume fixed widths for the controls next to it.
    ''' </summary>
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' An EmptySpaceItem takes up layout space without hosting a control and keeps neighbouring
    ''' items apart. Removing it lets the adjacent items stretch into the gap.
    ''' </summary>
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' A SimpleButton raises Click, which a method can pick up through a Handles clause on this
    ''' WithEvents field.
    ''' </summary>
    Friend WithEvents btnSwapPlaintiff As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSwapDefendant As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' EditValue holds the selected or typed entry and is Nothing while the editor is empty, so
    ''' check for Nothing before reading it as text.
    ''' </summary>
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit

#Region "Fields"
    '************************************************************************************************
    'Object Variables
    '************************************************************************************************

    'Parties to the case

    'Object for sorting children listview

#End Region
End Class
