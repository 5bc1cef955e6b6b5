' Partial form class holding the editor and layout-item fields of a DevExpress form, plus
' per-instance wizard state: a case, a current person, a cancel flag and a list-view sorter. Field
' initializers create the state objects before the constructor body runs InitializeComponent.
' Dispose releases the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMAPI
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses bind to them, and assigning a new control to
    ''' a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents LayoutPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutDOB As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutExamination As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutSSN As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutAccident As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutAdmission As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutDisability As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtDOD As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutDOD As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItemDOD As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutEmail As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutPartyType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbPartyTypes As DevExpress.XtraEditors.ComboBoxEdit

#Region "Case Wizard"
    ''' <summary>
    ''' Each form instance gets its own new case and person objects, so two open forms never share
    ''' wizard state.
    ''' </summary>
    Dim m_case As New BranoBexDB.TLCase
    Dim m_currentParty As New BranoBexDB.PersonalInjury.MA.Person
    ''' <summary>
    ''' Starts False and stays so until code sets it.
    ''' </summary>
    Dim m_cancelClicked As Boolean = False
    Dim myListViewSorter As New ListViewColumnSorter
#End Region

    ''' <summary>
    ''' VB runs the field initializers above before this body, so they already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so the managed container is
        ' left alone; the Nothing check covers a form that never created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
