' Sets up the divorce form: it creates the case, current child and party records and two list
' sorters as form state, builds the designer controls, and frees the designer component container
' on dispose.
Imports BranoBexDB
Imports BranoBexDB.Divorce

Partial Public Class frmSCDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private m_case As New BranoBexDB.TLCase
    Private m_currentChild As New Divorce.Common.Child
    Private m_currentParty As New Divorce.Common.Party
    Private m_cancelClicked As Boolean = False
    ''' <summary>
    ''' Each list gets its own sorter instance.
    ''' </summary>
    Private partyListViewSorter As New ListViewColumnSorter
    Private childListViewSorter As New ListViewColumnSorter

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container may be Nothing, and it is released only on an explicit dispose,
        ' not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
