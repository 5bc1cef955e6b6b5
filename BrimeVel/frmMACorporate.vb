' Designer half of a DevExpress XtraForm. It releases the form's component container on dispose
' and declares the layout items and editors as WithEvents fields. It also holds per-instance
' state: a case, a current party, a corporation, a cancel flag and a list-view column sorter. The
' constructor's only step is InitializeComponent.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB
Imports GemBox.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMACorporate
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The check runs only on an explicit Dispose (disposing is True), not from the finalizer,
        ' and skips the container when no components were ever added to it, since components
        ' starts as Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs unconditionally, so the XtraForm base always releases its own resources, even
        ' when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these layout items.
    ''' </summary>
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem29 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' Editors for the term expiration date, the PO-same-address flag, the PO address and the party
    ''' types, where one CheckedComboBoxEdit holds several checked values.
    ''' </summary>
    Friend WithEvents dtTermExpiration As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkPOSameAddress As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtPOAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbPartyTypes As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LayoutControlItem32 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Field initializers run before the constructor body, so each form instance gets its own new,
    ''' empty case, party and corporation before InitializeComponent.
    ''' </summary>
    Private m_case As New BranoBexDB.TLCase
    Private m_currentParty As New BranoBexDB.Corporate.MA.Party
    Private m_corporation As New BranoBexDB.Corporate.MA.Corporation

    ''' <summary>
    ''' Starts as False for every new form instance.
    ''' </summary>
    Private m_cancelClicked As Boolean = False
    Private myListViewSorter As New ListViewColumnSorter

    ''' <summary>
    ''' The form is built only through this parameterless constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
