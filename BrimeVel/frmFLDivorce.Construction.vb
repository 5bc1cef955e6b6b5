' Sets up the divorce form's per-instance state: the case, the current child and party, a cancel
' flag starting False, and two list view sorters. The constructor builds the designer controls,
' and Dispose releases the components container before the base form.
#Region "Imports"

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraWizard
Imports BranoBexDB
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports System.Drawing
Imports DevExpress.XtraBars

#End Region 'Imports

Partial Public Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

#Region "Class Definitions"

    Private m_case As New TLCase
    Dim m_currentChild As New Divorce.Common.Child
    Private m_currentParty As New Divorce.Common.Party
    Private m_cancelClicked As Boolean = False

#End Region

#Region "List View Controls"

    Private partyListViewSorter As New ListViewColumnSorter()
    Private childListViewSorter As New ListViewColumnSorter()

#End Region 'List View Controls

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, and only when the container
        ' exists, so a null container is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
