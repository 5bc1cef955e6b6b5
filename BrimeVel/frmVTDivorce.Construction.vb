Imports System.Data.SqlClient
Imports BrimeVel.ToolsRoutines
Imports BrimeVel.LeapAIRoutines
Imports DevExpress.XtraEditors.DXErrorProvider
Imports BranoBexDB.Divorce.Common

Partial Public Class frmVTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    ' local variable(s) to hold property value(s)
    Private m_case As New BranoBexDB.TLCase ' local copy
    ''' <summary>
    ''' Created empty here, so they are not Nothing when the form is first built.
    ''' </summary>
    Private m_currentChild As New BranoBexDB.Divorce.Common.Child
    Private m_currentParty As New BranoBexDB.Divorce.Common.Party
    Private m_cancelClicked As Boolean = False

    Private partyListViewSorter As New ListViewColumnSorter
    Private childListViewSorter As New ListViewColumnSorter

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed cleanup is skipped when called from the finalizer (disposing False); components
        ' stays Nothing if the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
