' Builds a DevExpress form by declaring its layout items, layout groups and editors, and keeping
' its working state: a case object, a current party object, a cancel flag and two list view
' sorters. The constructor builds the controls, and Dispose releases the component container
' before handing off to the base form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports BranoBexDB
Imports BranoBexDB.Probate
Imports DevExpress.XtraWizard
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmRIProbate
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are declared WithEvents, so any Handles clause bound to them follows whichever
    ''' object is assigned, and they stay Nothing until InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents LayoutDOD As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutDOW As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutDOB As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents grpPartyGender As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents grpAliases As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents optNA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPartyTypes As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DecedentInfoTabGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Field initializers run during construction, before InitializeComponent, so these objects are
    ''' never Nothing when the form is first used.
    ''' </summary>
    Private m_case As New BranoBexDB.TLCase
    Private m_currentParty As New BranoBexDB.Probate.Common.Person
    ''' <summary>
    ''' Starts False on every new instance of the form.
    ''' </summary>
    Private m_cancelClicked As Boolean = False

    'Listview sorting stuff
    Private myListViewSorter As New ListViewColumnSorter
    ''' <summary>
    ''' This is a separate instance, so its sort state is independent of myListViewSorter.
    ''' </summary>
    Private caseNumberListViewSorter As New ListViewColumnSorter

    ''' <summary>
    ''' InitializeComponent must run here, before any control is touched; without it every
    ''' WithEvents field would remain Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is always called, even when the container is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
