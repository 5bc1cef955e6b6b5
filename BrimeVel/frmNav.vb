' Partial ribbon form that declares the layout pieces of a cases panel, creates a list-view column
' sorter, and builds its controls through the designer's InitializeComponent when constructed.
' Dispose releases the components container before handing off to the base form.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Ribbon
Imports tl2 = BrimeVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmNav
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CaseImageList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' WithEvents lets Handles clauses on this class bind to these layout items' events.
    ''' </summary>
    Friend WithEvents CasesLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SearchLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AOPLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StateLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BlankFormLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NewCaseLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CasesListLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CasesSplitter As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem

    ''' <summary>
    ''' Field initializers run before the constructor body, so the sorter exists before
    ''' InitializeComponent.
    ''' </summary>
    Dim myListViewSorter As New ListViewColumnSorter

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form still disposes even if releasing the components throws.
        Try
            ' Managed components are released only on explicit disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
