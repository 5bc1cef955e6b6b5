Imports System.IO
Imports BranoBexDB
Imports BrimeVel
Imports Xunit

''' <summary>
''' A party's hasChanged as a case wizard reads it: a value typed into a bound editor makes Finish
''' ask to save the party; a blank party or one just saved does not ask.
''' </summary>
Public Class RecordChangeTests
    Implements IDisposable

    Private ReadOnly m_folder As String = Path.Combine(Path.GetTempPath(), "recchange-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(m_folder)
        File.WriteAllBytes(Path.Combine(m_folder, "branobex.mdb"), {})
        TL2Database.OpenDatabase(Path.Combine(m_folder, "branobex.mdb"))
        Call New BranoBexDB.Attorney With {.fullName = "Ann Lee", .bboNum = "555"}.Save()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Nothing
        TL2Database.ForceCloseDatabase()
        Directory.Delete(m_folder, True)
    End Sub

    <Fact>
    Public Sub GenLit_PartyTypedIntoBoundEditor_FinishAsksToSave_BlankOrSavedPartyDoesNot()
        Dim asked As New List(Of String)
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, cap, b, i)
                                                             asked.Add(cap)
                                                             Return DialogResult.No
                                                         End Function
        Using w As New frmMAGenLit
            w.Show()
            w.txtCaseName.Text = "Smith v. Jones"
            w.optCaseSuperior.Checked = True
            w.CaseWizard.SetNextPage()
            w.optPlaintiff.Checked = True
            w.txtName.Text = "John Smith"
            w.txtPhone.Text = "555-1212"
            w.btnSaveParty.PerformClick()
            w.lstParties.Items(0).Selected = True          ' switching from the blank party: no question
            Assert.Equal("555-1212", w.txtPhone.Text)
            Assert.Empty(asked)
            w.txtPhone.Text = "555-9999"
            For Each b As Button In w.CaseWizard.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of Button))
                If b.Text = w.CaseWizard.FinishText Then b.PerformClick()
            Next
        End Using
        Assert.Equal({"Save Changes?"}, asked)
    End Sub

End Class
