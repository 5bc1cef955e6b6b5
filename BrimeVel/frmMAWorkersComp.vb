Imports System.Data.OleDb
Imports BranoBexDB
Imports GemBox.Spreadsheet
Imports TextEdit = DevExpress.XtraEditors.TextEdit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds non-control components such as tipWizard. A ToolTip is a Component rather than a
    ''' Control, so disposing the form's Controls does not dispose it; only a container like this
    ''' one can.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'Form Components

    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' None of these Friend WithEvents fields has an initializer, so each stays Nothing until an
    ''' instance is assigned to it, and reading one earlier throws a NullReferenceException. Any
    ''' Handles clause tied to such a field follows whatever instance is assigned later, so
    ''' replacing the instance moves its handlers with it.
    ''' </summary>
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' An EmptySpaceItem hosts no control. It only takes up room in a layout so that neighbouring
    ''' items keep their places, and removing one lets the items around it close the gap.
    ''' </summary>
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' PanelEmployerConvertedLayout is a control in its own right and one of four LayoutControl
    ''' fields declared in this class. Each LayoutControl arranges its own tree of groups and items,
    ''' so the fields listed after it are not tied to it just because they appear next to it here.
    ''' </summary>
    Friend WithEvents PanelEmployerConvertedLayout As DevExpress.XtraLayout.LayoutControl
    ''' <summary>
    ''' A LayoutControlGroup holds items and other groups and arranges them as one unit. Hiding or
    ''' moving a group carries all its children with it, so check a group's contents before changing
    ''' its visibility.
    ''' </summary>
    Friend WithEvents LayoutControlGroup10 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem29 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup11 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem32 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup12 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem33 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem34 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem35 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem36 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem37 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem38 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Filler items like this one and the two below it affect spacing only. Dropping them changes
    ''' where the remaining items sit, not which controls the form shows.
    ''' </summary>
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' These fields are Friend, so any code in the same assembly can reach this layout and its
    ''' items directly by field name. Renaming a field here means renaming it at every such use as
    ''' well.
    ''' </summary>
    Friend WithEvents PanelInsurerConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem39 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup15 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem45 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem47 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem48 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup14 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem44 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup13 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem8 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' PanelThirdPartyConvertedLayout and PanelThirdPartyInsurerConvertedLayout differ only by the
    ''' Insurer part of their names. Confirm which of the two is meant before editing code that
    ''' refers to either one.
    ''' </summary>
    Friend WithEvents PanelThirdPartyConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup16 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem49 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem50 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem51 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup17 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem52 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup18 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem53 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem54 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem55 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem56 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem57 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem9 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem10 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem11 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' PanelThirdPartyInsurerConvertedLayout is the last of the four LayoutControl fields declared
    ''' in this class. The groups and items after it, like those after each earlier panel, are
    ''' placed by assignment rather than by their order in this list.
    ''' </summary>
    Friend WithEvents PanelThirdPartyInsurerConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup19 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem58 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem59 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem60 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem61 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem62 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem94 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem95 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem96 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup33 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem97 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem98 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem21 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' The date of birth and SSN editors are declared after the layout items that host them.
    ''' Declaration order says nothing about where they appear on the page.
    ''' </summary>
    Friend WithEvents dtEmployeeDOB As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' txtEmployeeSSN is declared with the full type name DevExpress.XtraEditors.TextEdit. That is
    ''' the same class the imported TextEdit alias refers to, so either spelling can be used for it.
    ''' </summary>
    Friend WithEvents txtEmployeeSSN As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' LayoutControlItem103 and LayoutControlItem104 are the items added along with dtEmployeeDOB
    ''' and txtEmployeeSSN.
    ''' </summary>
    Friend WithEvents LayoutControlItem103 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A layout item hosts a single control. If dtEmployeeDOB or txtEmployeeSSN is removed or
    ''' renamed, the matching item in this pair has to be updated as well. Any Handles clause that
    ''' names one of these WithEvents fields also has to follow the new name.
    ''' </summary>
    Friend WithEvents LayoutControlItem104 As DevExpress.XtraLayout.LayoutControlItem

End Class
