Partial Class frmMARealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private m_case As New BranoBexDB.TLCase
    Private m_currentParty As New BranoBexDB.RealEstate.Common.Person
    Private m_mortgage As New BranoBexDB.RealEstate.Common.Money
    Private m_otherMortgage As New BranoBexDB.RealEstate.Common.Money
    Private m_financing As New BranoBexDB.RealEstate.Common.Money
    Private m_deed As New BranoBexDB.RealEstate.Common.Deed
    Private m_property As New BranoBexDB.RealEstate.Common.PropertyInfo
    Private m_cancelClicked As Boolean = False
    Private myListViewSorter As New ListViewColumnSorter

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
