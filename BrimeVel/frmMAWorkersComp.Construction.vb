' Creates a fresh record object for the case and each related party when the form is built, tracks
' whether cancel was clicked, and frees designer components on disposal.
Imports BranoBexDB
Imports BranoBexDB.WorkersComp.MA
Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private m_case As New TLCase
    Private m_dia As New DIA
    Private m_employee As New Employee
    Private m_employer As New Employer
    Private m_insurer As New Insurer
    Private m_medicalTreatment As New MedicalTreatment
    Private m_thirdParty As New ThirdParty
    Private m_thirdPartyInsurer As New ThirdPartyInsurer
    Private m_vr As New VocationalRehabilitation
    Private m_injury As New Injury
    ''' <summary>
    ''' Starts False, so the form counts as not cancelled until code sets it.
    ''' </summary>
    Private m_cancelClicked As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added none; the base call still runs either
        ' way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
