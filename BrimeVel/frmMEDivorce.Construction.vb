' Holds a divorce-case form's editing state (the case, the current child and party, a cancel flag
' and two list-view sorters) and creates and disposes the form.
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Partial Public Class frmMEDivorce
     Inherits DevExpress.XtraEditors.XtraForm

     'Required by the Windows Form Designer

     Private m_case As New TLCase
     Private m_currentChild As New Child
     Private m_currentParty As New Party
     Private m_cancelClicked As Boolean = False

     Private partyListViewSorter As New ListViewColumnSorter
     Private childListViewSorter As New ListViewColumnSorter

     Public Sub New()
          InitializeComponent()
     End Sub

     'Form overrides dispose to clean up the component list.
     <System.Diagnostics.DebuggerNonUserCode()> _
     Protected Overrides Sub Dispose(ByVal disposing As Boolean)
          ' The component list is disposed only on an explicit Dispose call, and only when it
          ' exists.
          If disposing AndAlso components IsNot Nothing Then
               components.Dispose()
          End If
          ' Base disposal runs either way.
          MyBase.Dispose(disposing)
     End Sub

End Class
