' Holds the form's working objects, each created new per instance, with a constructor that builds
' the designer controls and a Dispose override that releases them.
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Windows.Forms.ListView
Imports BranoBexDB.Divorce.Common
Imports BranoBexDB


Partial Public Class frmRIDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim m_case As New TLCase
    Dim m_currentChild As New Child
    Dim m_plaintiff As New Party
    Dim m_defendant As New Party
    Dim m_caretaker As New Party
    Dim m_cancelClicked As Boolean = False
    Dim myListViewSorter As New ListViewColumnSorter

    ''' <summary>
    ''' Field initializers above have already run when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Components are released only when disposing is True; the base call runs either way.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
    End Sub

End Class
