' Sets up the divorce form's working objects, builds its controls through InitializeComponent, and
' releases designer components when the form is disposed.
Imports BranoBexDB
Imports System.Deployment
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports GemBox
Imports BranoBexDB.Phone
Imports LEAP.Analytics.Google
Imports BranoBexDB.Divorce.Common
Imports BranoBexDB.Divorce.NH
Imports BrimeVel.ScrollingHelper
Partial Public Class frmNHDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim m_case As New TLCase
    ''' <summary>
    ''' These New initializers run before the constructor body, so the case, child and party objects
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Dim m_currentChild As New Child
    Dim m_plaintiff As New Party
    Dim m_defendant As New Party
    Dim m_cancelClicked As Boolean = False
    Dim myListViewSorter As New ListViewColumnSorter()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only on an explicit Dispose call, and only if the
        ' designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in both the explicit and finalizer paths.
        MyBase.Dispose(disposing)
    End Sub
End Class
