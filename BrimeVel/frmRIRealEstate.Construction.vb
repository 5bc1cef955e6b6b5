' Holds the form's working state in fields, builds its controls in the constructor, and frees the
' designer's component container when disposed.
Imports BranoBexDB

Partial Public Class frmRIRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim m_case As New TLCase
    Dim m_currentParty As New RealEstate.Common.Person
    Dim m_mortgage As New RealEstate.Common.Money
    Dim m_otherMortgage As New RealEstate.Common.Money
    Dim m_financing As New RealEstate.Common.Money
    Dim m_deed As New RealEstate.Common.Deed
    Dim m_property As New RealEstate.Common.PropertyInfo
    Dim m_cancelClicked As Boolean = False
    Private myListViewSorter As New ListViewColumnSorter()

    ''' <summary>
    ''' InitializeComponent has to run first so the controls exist before other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components may be Nothing when the form created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases.
        MyBase.Dispose(disposing)
    End Sub

End Class
