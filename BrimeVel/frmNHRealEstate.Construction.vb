Imports BranoBexDB
Imports BranoBexDB.RealEstate.Common

Partial Public Class frmNHRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Every record starts as an empty instance, so code can read these fields before data loads
    ''' without checking for Nothing.
    ''' </summary>
    Private m_case As New TLCase
    Private m_currentParty As Person = New Person
    Private m_mortgage As Money = New Money
    Private m_otherMortgage As Money = New Money
    Private m_financing As Money = New Money
    Private m_deed As Deed = New Deed
    Private m_property As PropertyInfo = New PropertyInfo
    Private m_cancelClicked As Boolean = False

    ' Create an instance of a ListView column sorter.
    Private myListViewSorter As ListViewColumnSorter = New ListViewColumnSorter()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose; the base call always runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
