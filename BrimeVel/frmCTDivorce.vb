' Part of a DevExpress form that keeps a case, a current child and party, a cancel flag, and two
' list-view column sorters, and that frees its designer components when disposed.
Imports BrimeVel.TLUtilities
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraDialogs
Imports DevExpress.XtraPrinting
Imports BranoBexDB

Partial Public Class frmCTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private m_case As New TLCase
    Private m_currentChild As New BranoBexDB.Divorce.Common.Child
    Private m_currentParty As New BranoBexDB.Divorce.Common.Party
    Private m_cancelClicked As Boolean = False
    Dim partyListViewSorter As New ListViewColumnSorter()

    Dim childListViewSorter As New ListViewColumnSorter()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on an explicit Dispose call, and only if the designer
        ' created any, before the base form releases its own resources.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
