' Part of a wizard-style XtraForm that declares its layout items and editors, and keeps a case
' record, a current child, plaintiff and defendant parties, a cancel flag and a list view sorter
' as per-form state. The constructor builds the controls through InitializeComponent, and Dispose
' releases the designer's component container before handing off to the base form.
Imports DevExpress.XtraWizard
Imports BranoBexDB.Divorce

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMADivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are declared WithEvents so handlers can attach with Handles clauses, and
    ''' InitializeComponent creates and places them.
    ''' </summary>
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents btnSwapPlaintiff As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSwapDefendant As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtServiceDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' Each record object is created along with the form, so other members never see Nothing before
    ''' data is loaded.
    ''' </summary>
    Private m_case As New BranoBexDB.TLCase
    Private m_currentChild As New Common.Child
    Private m_plaintiff As New Common.Party
    Private m_defendant As New Common.Party
    ''' <summary>
    ''' Each new form instance starts with this flag False.
    ''' </summary>
    Private m_cancelClicked As Boolean = False

    Private myListViewSorter As New ListViewColumnSorter

    ''' <summary>
    ''' InitializeComponent must run first so every WithEvents field refers to a real control before
    ''' any later code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is Nothing when the designer added no components, and managed parts are
        ' released only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This base call runs whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub
End Class
