Imports BranoBexDB
Imports BranoBexDB.RealEstate.Common
Imports DevExpress.XtraEditors.DXErrorProvider

Partial Public Class frmVTRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    'form-level variables
    Dim m_case As New TLCase
    Dim m_currentParty As New Person

    Dim m_mortgage As New Money
    Dim m_otherMortgage As New Money

    Dim m_financing As New Money

    Dim m_deed As New Deed
    Dim m_property As New PropertyInfo

    Dim m_cancelClicked As Boolean = False

    ' Create an instance of a ListView column sorter.
    Dim myListViewSorter As New ListViewColumnSorter()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components is only created when the designer adds non-control components, so it can be
        ' Nothing; managed cleanup runs only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
