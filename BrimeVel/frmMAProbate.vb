' Holds the probate form's editors and layout items together with its working state: the case
' being edited, the current party, a cancel flag and a list-view column sorter. The constructor
' builds the controls, and Dispose releases the designer's component container before the base
' form tears itself down.
Imports DevExpress.XtraReports.UI
Imports GemBox
Imports BranoBexDB
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports BranoBexDB.Probate

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMAProbate
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal, not from a finalizer; the null
        ' check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in either case, so the form's own handle and child controls are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
    ''' field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents LayoutDOB As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents optNA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtDOWE As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtAliases As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDomiciledAt As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents DomiciledAtLayoutItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AliasesControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbPartyTypes As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DecedentDatesGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutDOW As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutDOWE As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutDOE As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutDOD As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkDomicileSame As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DomicileSameControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Field initializers run before the constructor body, so both objects exist before
    ''' InitializeComponent runs.
    ''' </summary>
    Private m_case As New TLCase()
    Private m_currentParty As New BranoBexDB.Probate.Common.Person()

    Private m_cancelClicked As Boolean = False

    Private myListViewSorter As ListViewColumnSorter = New ListViewColumnSorter()

    ''' <summary>
    ''' InitializeComponent creates every control above; until it runs, those fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
