Imports BranoBexDB
Imports BranoBexDB.RealEstate.Common
Imports BranoBexDB.RealEstate.NH
Imports TabControlExtension
Imports DevExpress.XtraReports.UI
Imports GemBox.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmNHRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These subordinate fields are plain TextEdit controls rather than numeric or spin editors, so
    ''' the amount, term, rate and payment are held as text. Any calculation has to convert the Text
    ''' or EditValue itself and must handle a blank box.
    ''' </summary>
    Friend WithEvents txtSubordinateMonthlyPayment As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSubordinateTerm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSubordinateInterestRate As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' DateEdit holds a DateTime in EditValue, and EditValue can be Nothing when the user clears
    ''' the box, so reads should check for that before using the date.
    ''' </summary>
    Friend WithEvents dtSubordinateDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtSubordinateAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPropertyParcelName As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' ButtonEdit is a text box with embedded buttons. WithEvents lets a handler in this partial
    ''' class subscribe with a Handles clause to its ButtonClick event as well as to its text
    ''' events.
    ''' </summary>
    Friend WithEvents txtPropertyAddress As DevExpress.XtraEditors.ButtonEdit
    ''' <summary>
    ''' MemoEdit rather than TextEdit, so the registry description and the encumbrances can each
    ''' hold several lines of text.
    ''' </summary>
    Friend WithEvents txtPropertyRegDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtPropertyRegEncumbrances As DevExpress.XtraEditors.MemoEdit
    ''' <summary>
    ''' The closing date is a separate DateEdit from the registry book, page and instrument boxes
    ''' below, so it carries its own empty state.
    ''' </summary>
    Friend WithEvents dtPropertyRegClosingDate As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' The instrument, page, book and name boxes are TextEdit, so identifiers with letters, dashes
    ''' or leading zeros stay exactly as typed.
    ''' </summary>
    Friend WithEvents txtPropertyRegInstrument As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPropertyRegPage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPropertyRegBook As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPropertyRegName As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' A free-text box, so the recordation locus is not restricted to a list of values the way the
    ''' case county combo can be.
    ''' </summary>
    Friend WithEvents txtDeedRecordationLocus As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' The delivery time is held in a DateEdit, so its value is a full DateTime rather than a bare
    ''' time of day.
    ''' </summary>
    Friend WithEvents dtDeedDeliveryTime As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' Date and time of delivery sit in two DateEdit controls, so any code that needs one moment
    ''' must take the date part from this control and the time part from dtDeedDeliveryTime.
    ''' </summary>
    Friend WithEvents dtDeedDeliveryDate As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' Kept as text, so separators and leading zeros in the tax ID survive unchanged.
    ''' </summary>
    Friend WithEvents txtTaxID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSubordinateHolderName As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' A LayoutControl sizes and positions its child controls through LayoutControlGroup and
    ''' LayoutControlItem objects. Those objects are layout-only and hold no data. Each numbered
    ''' item or group field is referenced by the designer setup, so renaming or deleting one here
    ''' breaks that setup.
    ''' </summary>
    Friend WithEvents PanelPartiesConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Despite the name, this is a layout group, not an editor; it holds no selection value and
    ''' only arranges the items placed in it.
    ''' </summary>
    Friend WithEvents grpPartyGender As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A SplitterItem lets the user drag at run time to resize the layout items on either side of
    ''' it.
    ''' </summary>
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    ''' <summary>
    ''' EmptySpaceItem fields are fillers that take up free space so neighbouring items keep their
    ''' sizes when the form is resized.
    ''' </summary>
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' This is a separate LayoutControl from the parties layout. Its groups and items belong to it
    ''' alone, and moving a control between panels means moving its layout item as well.
    ''' </summary>
    Friend WithEvents PanelMortgageConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem29 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem32 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem33 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem34 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem35 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem36 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem37 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem38 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem39 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem44 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem45 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' This third LayoutControl arranges the deed panel. Like the others, it owns its own groups,
    ''' items, splitter and empty space.
    ''' </summary>
    Friend WithEvents PanelDeedConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup8 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup9 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem47 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup10 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem49 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem50 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem51 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem52 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem53 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup11 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem54 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem55 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem56 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem8 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem57 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem58 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    ''' <summary>
    ''' ComboBoxEdit lets the user type free text by default as well as pick from its items, so the
    ''' county value may not match any list entry.
    ''' </summary>
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' A CheckedComboBoxEdit lets several party types be checked at once, so one party can hold
    ''' more than one role.
    ''' </summary>
    Friend WithEvents cmbPartyTypes As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LayoutControlItem48 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' An XtraTabPage is one page of a DevExpress tab control. The title layout and its editors are
    ''' shown only while this page is selected.
    ''' </summary>
    Friend WithEvents PageTitle As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' TitleLayout is the LayoutControl for the title page. TitleLayoutControlGroup and the
    ''' LayoutTitle items below arrange the txtTitle editors inside it.
    ''' </summary>
    Friend WithEvents TitleLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtTitleDocNum As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitlePage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitleBook As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Unlike cmbCaseCounty, the title county is a plain TextEdit, so the two county values are
    ''' entered independently and can differ.
    ''' </summary>
    Friend WithEvents txtTitleCounty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitleDistrict As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' The title number, district, book, page and document number are all TextEdit, so they keep
    ''' their typed form, including any leading zeros.
    ''' </summary>
    Friend WithEvents txtTitleNum As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TitleLayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutTitleNum As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutTitleDistrict As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutTitleBook As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutTitleCounty As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutTitlePage As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutTitleDocNum As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' These two empty-space items pad the title layout so the title editors keep their sizes as
    ''' the page grows.
    ''' </summary>
    Friend WithEvents EmptySpaceItem9 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem10 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' The court name is entered as free text rather than chosen from a list.
    ''' </summary>
    Friend WithEvents txtCourtName As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' A LabelControl only displays text and takes no input.
    ''' </summary>
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl

    'Most recent case object

End Class
