Imports System.Data
Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports BrimeVel
Imports Xunit
Imports Party = BranoBexDB.Divorce.Common.Party
Imports Child = BranoBexDB.Divorce.Common.Child

''' <summary>
''' The case wizards of RI, NH, VT, FL, ME, SC and CT, each from a new case to Edit Case, through the
''' program's own forms on a database of their own, opened as the navigator opens them (no Tag for a
''' new case, the saved TLCase in Tag to edit it). The wizards are clones: a rule they share is
''' tested in one of them only.
''' </summary>
Public Class StateWizardTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folder, named by a new GUID, for its database and
    ''' case folders, so no two tests share data or files. xUnit builds a fresh instance, and so
    ''' runs this constructor and Dispose, for every test.
    ''' </summary>
    Private ReadOnly m_folder As String = Path.Combine(Path.GetTempPath(), "wiz-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The CasesPath in force before the constructor changes it is kept here so that Dispose can
    ''' put it back for the tests that run later.
    ''' </summary>
    Private ReadOnly m_casesPath As String = BrimeVel.My.Settings.CasesPath
    ''' <summary>
    ''' Every timer that WhenShown creates is kept here. A timer whose dialog never appeared still
    ''' ticks after its test, so Dispose disposes all of them.
    ''' </summary>
    Private ReadOnly m_timers As New List(Of System.Windows.Forms.Timer)

    ''' <summary>
    ''' Setup in order: make the folder, point CasesPath at a Cases folder inside it, create the
    ''' database file, open it, then save one attorney that every test can use.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(m_folder)
        BrimeVel.My.Settings.CasesPath = Path.Combine(m_folder, "Cases")
        ' An empty file is written at the database path before OpenDatabase is given that path.
        File.WriteAllBytes(Path.Combine(m_folder, "branobex.mdb"), {})
        TL2Database.OpenDatabase(Path.Combine(m_folder, "branobex.mdb"))
        ' This firm attorney's bboNum "555" is how later tests find it. They select it as the case
        ' attorney, and expect it as the client party's custom5 and in the attorney box of a
        ' reloaded case.
        Call New BranoBexDB.Attorney With {.fullName = "Ann Lee", .bboNum = "555"}.Save()
    End Sub

    ''' <summary>
    ''' Teardown runs in reverse of setup. Closing the database comes before deleting the folder
    ''' because the folder holds the database file.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Several tests set a Yes answerer just before their Using block closes the wizard.
        ' Clearing it here keeps that answer from leaking into the next test.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Nothing
        m_timers.ForEach(Sub(t) t.Dispose())
        BrimeVel.My.Settings.CasesPath = m_casesPath
        TL2Database.ForceCloseDatabase()
        Directory.Delete(m_folder, True)
    End Sub

    ''' <summary>Runs act on the next shown form of type T (a modal dialog opened by the code under test).</summary>
    Private Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        ' A WinForms timer ticks on the UI thread, including inside the message loop of a modal
        ' ShowDialog. That is what lets the action reach a dialog while the code under test is
        ' blocked waiting on it. The form is polled every 100 ms.
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 100}
        m_timers.Add(tmr)
        AddHandler tmr.Tick, Sub()
                                 ' The first visible form of type T is taken. A hidden instance of
                                 ' the same type is skipped, so a dialog that exists but isn't
                                 ' shown yet is not acted on.
                                 Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                 If f Is Nothing Then Return
                                 ' The timer is stopped before the action runs, so the action runs
                                 ' exactly once. If the action opens its own modal dialog, as the
                                 ' parent-info handler does through EnterName, later ticks can't
                                 ' run it a second time.
                                 tmr.Stop()
                                 act(f)
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>The wizard's name editor (method) run through dlgName.</summary>
    Private Sub EnterName(ByVal w As Form, ByVal method As String, ByVal first As String, ByVal last As String)
        ' The handler has to be registered before Run. The name editor shows dlgName modally, and
        ' Run does not return until that dialog closes.
        WhenShown(Of dlgName)(Sub(d)
                                  d.txtFirstName.Text = first
                                  d.txtLastName.Text = last
                                  d.btnSave.PerformClick()
                              End Sub)
        ' Run calls the named editor method on the form. The dialog appears inside that call, and
        ' the timer registered above fills it in and saves it.
        Run(w, method)
    End Sub

    ''' <summary>The wizard's address editor (method) run through dlgAddress.</summary>
    Private Sub EnterAddress(ByVal w As Form, ByVal method As String, ByVal street As String, ByVal city As String, ByVal state As String)
        WhenShown(Of dlgAddress)(Sub(d)
                                     d.txtAddress1.Text = street
                                     d.txtCity.Text = city
                                     ' The state is chosen by matching an item in the combo. The
                                     ' string must equal one of its entries, such as "RI", for the
                                     ' address to carry a state.
                                     d.cmbState.SelectedItem = state
                                     d.btnSave.PerformClick()
                                 End Sub)
        Run(w, method)
    End Sub

    ''' <summary>Clicks the wizard's button with this caption (Finish is on the last page).</summary>
    Private Shared Sub Click(ByVal wizard As DevExpress.XtraWizard.WizardControl, ByVal caption As String)
        ' The wizard shows Finish only on its last page, so the page index is set to Pages.Count -
        ' 1 first. With five pages that is index 4. Any other caption, such as Cancel, is clicked
        ' on the current page.
        If caption = wizard.FinishText Then wizard.SelectedPageIndex = wizard.Pages.Count - 1
        ClickWizardButton(wizard, caption)
    End Sub

    ''' <summary>
    ''' The folder a saved case is expected to have is CasesPath\state\aop\index. For example, a
    ''' Rhode Island family case with index 3 maps to ...\Cases\RI\Family Law\3.
    ''' </summary>
    Private Function CaseFolder(ByVal theCase As TLCase) As String
        Return Path.Combine(BrimeVel.My.Settings.CasesPath, theCase.state, theCase.aop, CStr(theCase.index))
    End Function

    <Fact>
    Public Sub RIFamilyLaw_PartiesAttorneysAndChildren_AreSavedAndShownAgain()
        ' The index is read while the wizard is still open. It is used after the Using block to
        ' reload the case from the database.
        Dim index As Integer
        Using w As New frmRIDivorce
            w.Show()
            w.CaseWizard.SetNextPage()   ' no case name yet: the wizard stays on the case page
            ' A wizard that refuses to leave the case page leaves SelectedPage on WizardPageCase,
            ' which is what this assertion checks.
            Assert.Same(w.WizardPageCase, w.CaseWizard.SelectedPage)
            w.txtCaseName.Text = "Smith v. Jones"
            ' The client is on the plaintiff side. The saved clientPosition of "Plaintiff" and the
            ' plaintiff's attorney number "555" follow from this choice.
            w.optCasePlaintiff.Checked = True
            w.CaseWizard.SetNextPage()

            EnterName(w, "EditPlaintiffName", "Mary", "Smith")
            EnterAddress(w, "EditPlaintiffAddress", "1 Main St", "Providence", "RI")
            w.txtPlaintiffSSN.Text = "111-22-3333"
            w.optPlaintiffFemale.Checked = True
            EnterName(w, "EditDefendantName", "John", "Jones")
            ' With this box checked, the defendant gets the plaintiff's address. The assertion
            ' after the save reads the plaintiff's address back from the defendant's record.
            w.chkDefendantSameAddress.Checked = True
            w.optDefendantMale.Checked = True
            ' The defendant gets an outside attorney, not a firm one. The record saved for that
            ' attorney is later found through the defendant's custom5.
            WhenShown(Of dlgPartyAttorney)(Sub(d)
                                               d.optOtherAttorney.Checked = True
                                               d.txtOtherName.Text = "Bob Law"
                                               d.txtOtherFirm.Text = "Law LLP"
                                               d.btnSave.PerformClick()
                                           End Sub)
            Run(w, "EditDefendantAttorney")
            w.CaseWizard.SetNextPage()

            w.txtCaseMarriageCity.Text = "Newport"
            w.cmbCaseMarriageState.SelectedItem = "RI"
            w.CaseWizard.SetNextPage()

            EnterName(w, "EditChildName", "Amy", "Smith")
            w.optChildFemale.Checked = True
            ' This handler and the parent-info handler both poll at the same time. Each acts only
            ' when its own dialog type becomes visible, so the order in which the dialogs appear
            ' doesn't matter.
            WhenShown(Of dlgConflicts)(Sub(d) d.btnOK.PerformClick())   ' none expected: the parent is of this case
            ' Inside the parent dialog, EnterName registers another timer and runs the dialog's
            ' own name editor. The nested dlgName is handled before the parent dialog is saved.
            WhenShown(Of dlgRIDivorce_ParentInfo)(Sub(d)
                                                     EnterName(d, "EditParentName", "Eve", "Stone")
                                                     d.btnSave.PerformClick()
                                                 End Sub)
            Run(w, "EditChildMother")
            ' Saving the child adds it to the case's child list. Each child is entered as name,
            ' gender, optional parent, then save.
            w.btnSaveChild.PerformClick()
            EnterName(w, "EditChildName", "Ben", "Jones")
            w.optChildMale.Checked = True
            w.btnSaveChild.PerformClick()
            ' Finish saves the case. The Using block still holds the form, so its private case
            ' object can be read on the next line.
            Click(w.CaseWizard, w.CaseWizard.FinishText)
            ' m_case is the form's private TLCase. Its index is the key the database gave the new
            ' case.
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using

        Dim saved As TLCase = TLCase.GetCase(index)
        ' The case name, client position and place of marriage come from the wizard's inputs. The
        ' state and "Family Law" come from the wizard itself.
        Assert.Equal({"Smith v. Jones", "RI", "Family Law", "Plaintiff", "Newport", "RI"}, {saved.caseName, saved.state, saved.aop, saved.clientPosition, saved.cityOfMarriage, saved.stateOfMarriage})
        Dim defendant As Party = Party.GetParty(saved.dReference)
        Assert.Equal("1 Main St, Providence, RI", defendant.AddressString)
        ' The defendant's custom5 holds the key of the opposing counsel record, not a bar number.
        ' The outside attorney's name is found through it.
        Assert.Equal("Bob Law", Divorce.Common.OpposingCounsel.GetOpposingCounsel(defendant.custom5).fullName)
        ' The client's party carries the firm attorney's bboNum in custom5, the "555" saved in the
        ' constructor.
        Assert.Equal("555", Party.GetParty(saved.pReference).custom5)
        ' Gender is stored as a code. Here the girl is saved as "0" and the boy as "1", in the
        ' order the children were entered.
        Assert.Equal({"Amy Smith 0", "Ben Jones 1"}, Child.GetChildren(index).Cast(Of Child).Select(Function(c) c.fullName & " " & c.gender))
        Dim mother As Party = Party.GetParties(index, "Mother").Cast(Of Party).Single   ' a parent belongs to the case
        ' Only the first child was given a mother. Its mRef must equal the id of the single party
        ' saved with role "Mother" for this case.
        Assert.Equal({"Eve Stone", CStr(mother.id)}, {mother.fullName, CStr(Child.GetChildren(index).Cast(Of Child).First.mRef)})
        Assert.True(Directory.Exists(CaseFolder(saved)))

        ' A TLCase in Tag puts the wizard in edit mode, so every field is loaded from the saved
        ' records instead of starting empty.
        Using w As New frmRIDivorce With {.Tag = saved}
            w.Show()
            Assert.Equal("Smith v. Jones", w.txtCaseName.Text)
            Assert.True(w.optCasePlaintiff.Checked)
            Assert.Equal({"Mary Smith", "111-22-3333", "Ann Lee"}, {w.txtPlaintiffName.Text, w.txtPlaintiffSSN.Text, w.txtPlaintiffAttorney.Text})
            Assert.True(w.optPlaintiffFemale.Checked And w.optDefendantMale.Checked)
            Assert.Equal({"John Jones", "Bob Law"}, {w.txtDefendantName.Text, w.txtDefendantAttorney.Text})
            Assert.Equal("RI", w.cmbCaseMarriageState.Text)
            w.CaseWizard.SelectedPage = w.WizardPageChildren
            ' Selecting the second entry in the list loads that child into the editor fields. This
            ' is how the name and gender of a saved child are checked.
            w.lstChildren.Items(1).Selected = True
            Assert.Equal("Ben Jones", w.txtChildName.Text)
            Assert.True(w.optChildMale.Checked)
            ' Any message box raised while the Using block closes the wizard is answered Yes.
            DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.Yes
        End Using
    End Sub

    <Fact>
    Public Sub ClosingANewCase_AsksOnceThroughDlgConfirmExit_SaveKeepsTheCase_NoDeletesIt()
        ' The value is cleared after each prompt. A second prompt for the same wizard would get
        ' btnCancel and leave the form open, and the asserts would then fail.
        Dim answer As String = Nothing   ' the button for the next prompt; any further prompt is cancelled
        Dim asked As Integer
        ' A dedicated timer is used instead of WhenShown because it has to answer every prompt
        ' across both loops and count them. WhenShown stops after its first hit.
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim d As dlgConfirmExit = Application.OpenForms.OfType(Of dlgConfirmExit).FirstOrDefault(Function(x) x.Visible)
                                 If d Is Nothing Then Return
                                 asked += 1
                                 ' A null answer falls back to btnCancel. The button is found by
                                 ' its control name on the dialog and clicked.
                                 CType(Ctl(d, If(answer, "btnCancel")), Button).PerformClick()
                                 answer = Nothing
                             End Sub
        tmr.Start()
        ' The first pass keeps its case through Save and Exit, and the second drops its case
        ' through Exit without saving. Only the first case should remain.
        For Each button As String In {"btnSaveAndExit", "btnExitNoSave"}
            Using w As New frmCTDivorce
                w.Show()
                ' Each case is named after the button that will answer for it. The final list of
                ' case names then shows which pass kept its case.
                w.txtCaseName.Text = button
                w.CaseWizard.SetNextPage()
                ' The answer is set just before Cancel, so the prompt raised by this click gets
                ' this button.
                answer = button
                Click(w.CaseWizard, w.CaseWizard.CancelText)
                ' Both answers close the wizard, so the form must already be disposed when Cancel
                ' returns.
                Assert.True(w.IsDisposed)
            End Using
        Next
        tmr.Dispose()
        ' Two prompts means one per wizard. The wizard asked through dlgConfirmExit exactly once
        ' each time, and the fallback Cancel was never needed.
        Assert.Equal(2, asked)
        ' Exit without saving removes the case. Of the two, only the one named btnSaveAndExit is
        ' still in the database.
        Assert.Equal({"btnSaveAndExit"}, TLCase.GetCases(True, "").Cast(Of TLCase).Select(Function(c) c.caseName))
    End Sub

    <Fact>
    Public Sub ChoosingAPartyOfAnotherCase_CopiesIt_AndShowsTheConflictThroughDlgConflicts()
        Dim other As New TLCase With {.caseName = "Old Case", .state = "ME", .aop = "Family Matters"}
        other.Save()
        ' This party belongs to another case and has the same name and SSN the new case will use.
        ' It is the match the conflict check should report.
        Call New Party With {.firstName = "Mary", .lastName = "Smith", .ssn = "111-22-3333", .caseReference = other.index}.Save()
        Dim shown As String = Nothing
        Dim index As Integer
        Using w As New frmMEDivorce
            w.Show()
            w.txtCaseName.Text = "New Case"
            w.CaseWizard.SetNextPage()
            w.optPlaintiff.Checked = True
            WhenShown(Of dlgChooseParty)(Sub(d)
                                             d.lstParties.Items(0).Selected = True
                                             d.btnOK.PerformClick()
                                         End Sub)
            ' The name box's second button, Buttons(1), is pressed through its handler. That
            ' handler opens dlgChooseParty, where the timer picks the first listed party.
            w.GetType().GetMethod("txtName_ButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, {w.txtName, New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(w.txtName.Properties.Buttons(1))})
            ' This handler is registered after the choice because the conflict dialog is shown
            ' when the party is saved, on the next step, not when it is chosen.
            WhenShown(Of dlgConflicts)(Sub(d)
                                           shown = d.lblHeading.Text & ": " & String.Join(", ", d.lstConflicts.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                           d.btnOK.PerformClick()
                                       End Sub)
            w.btnSaveParty.PerformClick()
            Click(w.CaseWizard, w.CaseWizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using
        ' The heading names the party being saved. Each conflict is listed as a party name with
        ' its case name in brackets.
        Assert.Equal("These parties share the same name/SSN/taxID as Mary Smith: Mary Smith (Old Case)", shown)
        ' The chosen party is saved as a new record of the new case, with its name and SSN and the
        ' Plaintiff side picked on this page. It is the only party of the case.
        Assert.Equal("Mary Smith 111-22-3333 Plaintiff", Party.GetParties(index).Cast(Of Party).Select(Function(p) p.fullName & " " & p.ssn & " " & p.positionInCase).Single)
    End Sub

    <Fact>
    Public Sub NHDomesticRelations_PartiesAndChildren_AreSavedShownAgain_AndEachSwapButtonSwapsThem()
        Dim index As Integer
        Using w As New frmNHDivorce
            w.Show()
            w.txtCaseName.Text = "In re Roe"
            ' The client is the defendant. NH saves this side as "Respondent", as the assertion
            ' after the save shows.
            w.optCaseDefendant.Checked = True
            w.CaseWizard.SetNextPage()
            EnterName(w, "EditPlaintiffName", "Pat", "Roe")
            w.optPlaintiffFemale.Checked = True
            EnterName(w, "EditDefendantName", "Sam", "Roe")
            EnterAddress(w, "EditDefendantAddress", "3 Elm St", "Concord", "NH")
            w.optDefendantMale.Checked = True
            w.CaseWizard.SetNextPage()
            ' The second SetNextPage moves past the page after the parties without filling it, to
            ' reach the children page.
            w.CaseWizard.SetNextPage()
            EnterName(w, "EditChildName", "Kim", "Roe")
            w.btnSaveChild.PerformClick()
            EnterName(w, "EditChildName", "Lou", "Roe")
            w.btnSaveChild.PerformClick()
            Click(w.CaseWizard, w.CaseWizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using

        Dim saved As TLCase = TLCase.GetCase(index)
        ' NH saves the case with its own labels: "Domestic Relations" as the area of practice,
        ' "Respondent" for the client's side, and "In the Matter of" in custom3.
        Assert.Equal({"NH", "Domestic Relations", "Respondent", "In the Matter of"}, {saved.state, saved.aop, saved.clientPosition, saved.custom3})
        Assert.Equal("Pat Roe", Party.GetParty(saved.pReference).fullName)
        Assert.Equal(2, Child.GetChildren(index).Count)
        Assert.True(Directory.Exists(CaseFolder(saved)))

        Using w As New frmNHDivorce With {.Tag = saved}
            w.Show()
            Assert.True(w.optCaseDefendant.Checked)
            Assert.Equal({"Pat Roe", "Sam Roe", "3 Elm St, Concord, NH", "Ann Lee"}, {w.txtPlaintiffName.Text, w.txtDefendantName.Text, w.txtDefendantAddress.Text, w.txtDefendantAttorney.Text})
            Assert.True(w.optPlaintiffFemale.Checked And w.optDefendantMale.Checked)
            ' Each of the three buttons swaps the two sides. Before each click the current
            ' petitioner name is kept. Afterwards it must be the defendant's name both on screen
            ' and in the reloaded case, so every button is checked from the state the previous one
            ' left.
            For Each swap As DevExpress.XtraEditors.SimpleButton In {w.btnSwapPetitioner, w.btnSwapRespondent, w.SimpleButton1}
                Dim petitioner As String = w.txtPlaintiffName.Text
                ' OnClick is protected, so it is invoked by reflection. This raises the button's
                ' Click handlers as a user click would.
                swap.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(swap, {EventArgs.Empty})
                Assert.Equal(petitioner, w.txtDefendantName.Text)
                Assert.Equal(petitioner, Party.GetParty(TLCase.GetCase(index).dReference).fullName)
            Next
            DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.Yes
        End Using
    End Sub

    ''' <summary>VT, FL, ME, SC and CT family cases: parties in a list with their side, children with their parents.</summary>
    <Theory>
    <InlineData(GetType(frmVTDivorce), "Plaintiff", "Defendant")>
    <InlineData(GetType(frmFLDivorce), "Petitioner", "Respondent")>
    <InlineData(GetType(frmMEDivorce), "Plaintiff", "Defendant")>
    <InlineData(GetType(frmSCDivorce), "Plaintiff", "Defendant")>
    <InlineData(GetType(frmCTDivorce), "Plaintiff", "Defendant")>
    Public Sub FamilyCase_PartiesAndChildrenWithParents_AreSavedAndShownAgain(ByVal wizardType As Type, ByVal side1 As String, ByVal side2 As String)
        Dim index As Integer
        Using w As Form = CType(Activator.CreateInstance(wizardType), Form)
            Dim wizard As DevExpress.XtraWizard.WizardControl = Ctl(w, "CaseWizard")
            w.Show()
            Ctl(w, "txtCaseName").Text = "Doe v. Doe"
            ' The client is on the second side. The saved clientPosition must then equal side2,
            ' such as "Defendant" or "Respondent".
            Ctl(w, "optCase" & side2).Checked = True
            wizard.SetNextPage()
            ' These wizards keep all parties in one list. The side option is set before each party
            ' is entered and saved with its own side.
            Ctl(w, "opt" & side1).Checked = True
            EnterName(w, "EditName", "Jane", "Doe")
            EnterAddress(w, "EditAddress", "2 Oak St", "Portland", "ME")
            Ctl(w, "txtSSN").Text = "123-45-6789"
            Ctl(w, "optFemale").Checked = True
            Ctl(w, "btnSaveParty").PerformClick()
            Ctl(w, "opt" & side2).Checked = True
            EnterName(w, "EditName", "Joe", "Doe")
            Ctl(w, "optMale").Checked = True
            ' The second party is saved with no SSN and no address. In the joined string after the
            ' save, that yields side2 followed by two empty fields, for example "Joe Doe Defendant
            ' ".
            Ctl(w, "btnSaveParty").PerformClick()
            wizard.SetNextPage()
            Ctl(w, "txtCaseMarriageCity").Text = "Bangor"
            ' The page is set directly to the children page, past any pages between it and the
            ' marriage page.
            wizard.SelectedPage = Ctl(w, "WizardPageChildren")
            EnterName(w, "EditChildName", "Ann", "Doe")
            ' A child marked as a common child gets both saved parties as its parents. The first
            ' child's mRef and bfRef are the two parties' ids. The second child, not marked, keeps
            ' 0 and 0.
            Ctl(w, "chkCommonChild").Checked = True
            Ctl(w, "btnSaveChild").PerformClick()
            EnterName(w, "EditChildName", "Bo", "Doe")
            Ctl(w, "btnSaveChild").PerformClick()
            Click(wizard, wizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using

        Dim saved As TLCase = TLCase.GetCase(index)
        Assert.Equal({side2, "Bangor"}, {saved.clientPosition, saved.cityOfMarriage})
        Dim parties As List(Of Party) = Party.GetParties(index).Cast(Of Party).ToList
        Assert.Equal({"Jane Doe " & side1 & " 123-45-6789 2 Oak St, Portland, ME", "Joe Doe " & side2 & "  "}, parties.Select(Function(p) p.fullName & " " & p.positionInCase & " " & p.ssn & " " & p.AddressString))
        ' The expected ids come from the reloaded parties in saved order: the first party as
        ' mother and the second as father.
        Assert.Equal({"Ann Doe " & parties(0).id & " " & parties(1).id, "Bo Doe 0 0"}, Child.GetChildren(index).Cast(Of Child).Select(Function(c) c.fullName & " " & c.mRef & " " & c.bfRef))
        Assert.True(Directory.Exists(CaseFolder(saved)))

        Using w As Form = CType(Activator.CreateInstance(wizardType), Form)
            Dim wizard As DevExpress.XtraWizard.WizardControl = Ctl(w, "CaseWizard")
            w.Tag = saved
            w.Show()
            Assert.Equal("Doe v. Doe", Ctl(w, "txtCaseName").Text)
            Assert.True(Ctl(w, "optCase" & side2).Checked)
            Assert.Equal("Bangor", Ctl(w, "txtCaseMarriageCity").Text)
            wizard.SelectedPage = Ctl(w, "WizardPageParties")
            ' Selecting the first party in edit mode loads its name, address, SSN, side and gender
            ' back into the page's fields.
            Ctl(w, "lstParties").Items(0).Selected = True
            Assert.Equal({"Jane Doe", "2 Oak St, Portland, ME", "123-45-6789"}, {Ctl(w, "txtName").Text, Ctl(w, "txtAddress").Text, Ctl(w, "txtSSN").Text})
            Assert.True(Ctl(w, "opt" & side1).Checked And Ctl(w, "optFemale").Checked)
            wizard.SelectedPage = Ctl(w, "WizardPageChildren")
            Ctl(w, "lstChildren").Items(0).Selected = True
            ' The parent combos show the names of the parties the child's mRef and bfRef point to.
            Assert.Equal({"Ann Doe", "Jane Doe", "Joe Doe"}, {Ctl(w, "txtChildName").Text, Ctl(w, "cmbBirthMother").Text, Ctl(w, "cmbBirthFather").Text})
            DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.Yes
        End Using
    End Sub

    ''' <summary>CT, ME, SC, VT and FL: a firm attorney chosen for a party on the client's side stays when the attorney
    ''' dialog is reopened and cancelled, and moving a new party to the other side drops the case attorney.</summary>
    <Theory>
    <InlineData(GetType(frmCTDivorce), "Plaintiff", "Defendant")>
    <InlineData(GetType(frmMEDivorce), "Plaintiff", "Defendant")>
    <InlineData(GetType(frmSCDivorce), "Plaintiff", "Defendant")>
    <InlineData(GetType(frmVTDivorce), "Plaintiff", "Defendant")>
    <InlineData(GetType(frmFLDivorce), "Petitioner", "Respondent")>
    Public Sub FamilyCase_PartyAttorney_StaysOnCancel_AndIsDroppedOnTheOtherSide(ByVal wizardType As Type, ByVal side1 As String, ByVal side2 As String)
        ' A second firm attorney gives the party a choice different from the case attorney. Its
        ' number "777" is what the party must keep.
        Call New BranoBexDB.Attorney With {.fullName = "Cy Park", .bboNum = "777"}.Save()
        Dim index As Integer
        Using w As Form = CType(Activator.CreateInstance(wizardType), Form)
            Dim wizard As DevExpress.XtraWizard.WizardControl = Ctl(w, "CaseWizard")
            w.Show()
            Ctl(w, "txtCaseName").Text = "Doe v. Doe"
            Ctl(w, "optCase" & side2).Checked = True
            Dim cmb As DevExpress.XtraEditors.ComboBoxEdit = Ctl(w, "cmbCaseAttorney")
            ' The case attorney is set to the firm attorney saved in the constructor. Single fails
            ' the test if the combo holds no entry, or more than one, with that number.
            cmb.SelectedItem = cmb.Properties.Items.Cast(Of Object).Single(Function(a) CType(a, BranoBexDB.Attorney).bboNum = "555")
            wizard.SetNextPage()
            ' The party is first put on the client's side, where the firm attorney dialog applies.
            Ctl(w, "opt" & side2).Checked = True
            WhenShown(Of dlgPartyAttorney)(Sub(d)
                                               d.optMyAttorney.Checked = True
                                               d.cmbMyAttorneys.SelectedItem = d.cmbMyAttorneys.Properties.Items.Cast(Of Object).Single(Function(a) CType(a, BranoBexDB.Attorney).bboNum = "777")
                                               d.btnSave.PerformClick()
                                           End Sub)
            Run(w, "EditAttorney")
            ' Reopening the attorney dialog and cancelling must leave the earlier choice as it
            ' was.
            WhenShown(Of dlgPartyAttorney)(Sub(d) d.btnCancel.PerformClick())
            Run(w, "EditAttorney")
            ' After the cancel, the current party still holds "777" and the attorney box still
            ' shows that attorney's name.
            Assert.Equal({"777", "Cy Park"}, {CType(Priv(w, "m_currentParty"), Party).custom5, CStr(Ctl(w, "txtAttorney").Text)})
            ' Moving the party to the other side before saving must clear the attorney taken from
            ' the client's side.
            Ctl(w, "opt" & side1).Checked = True
            EnterName(w, "EditName", "Joe", "Doe")
            Ctl(w, "btnSaveParty").PerformClick()
            Click(wizard, wizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using
        ' One party is saved. Its custom5 is empty, so the joined string ends in a single space
        ' after the side.
        Assert.Equal("Joe Doe " & side1 & " ", Party.GetParties(index).Cast(Of Party).Select(Function(p) p.fullName & " " & p.positionInCase & " " & p.custom5).Single)
    End Sub

    ''' <summary>SC, CT, VT, ME and FL: a child entered after a girl, with no gender chosen, is not saved as a girl.</summary>
    <Theory>
    <InlineData(GetType(frmSCDivorce))>
    <InlineData(GetType(frmCTDivorce))>
    <InlineData(GetType(frmVTDivorce))>
    <InlineData(GetType(frmMEDivorce))>
    <InlineData(GetType(frmFLDivorce))>
    Public Sub FamilyCase_AChildAfterAGirl_KeepsNoGender(ByVal wizardType As Type)
        Dim index As Integer
        Using w As Form = CType(Activator.CreateInstance(wizardType), Form)
            Dim wizard As DevExpress.XtraWizard.WizardControl = Ctl(w, "CaseWizard")
            w.Show()
            Ctl(w, "txtCaseName").Text = "Doe v. Doe"
            wizard.SetNextPage()
            wizard.SelectedPage = Ctl(w, "WizardPageChildren")
            EnterName(w, "EditChildName", "Ann", "Doe")
            ' Only the first child gets a gender. Its code "0" is what the second child must not
            ' inherit.
            Ctl(w, "optChildFemale").Checked = True
            Ctl(w, "btnSaveChild").PerformClick()
            ' The second child is entered with no gender option chosen after the first child is
            ' saved.
            EnterName(w, "EditChildName", "Bo", "Doe")
            Ctl(w, "btnSaveChild").PerformClick()
            Click(wizard, wizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using
        Dim children As List(Of Child) = Child.GetChildren(index).Cast(Of Child).ToList
        Assert.Equal({"Ann Doe", "Bo Doe"}, children.Select(Function(c) c.fullName))
        Assert.Equal("0", children(0).gender)
        Assert.NotEqual("0", children(1).gender)
    End Sub

    ''' <summary>Family cases: a case save that fails on Finish or on Save and Exit keeps the wizard open, so Finish can be clicked again.</summary>
    <Theory>
    <InlineData(GetType(frmCTDivorce))>
    <InlineData(GetType(frmFLDivorce))>
    <InlineData(GetType(frmMEDivorce))>
    <InlineData(GetType(frmNHDivorce))>
    <InlineData(GetType(frmRIDivorce))>
    <InlineData(GetType(frmSCDivorce))>
    <InlineData(GetType(frmVTDivorce))>
    Public Sub FamilyCase_AFailedSaveOnFinishOrExit_KeepsTheWizardOpen(ByVal wizardType As Type)
        ' The single static non-public field named Connection across the types of TLCase's
        ' assembly is read as the open connection. Single fails the test if no such field exists,
        ' or more than one.
        Dim db As IDbConnection = CType(GetType(TLCase).Assembly.GetTypes().Select(Function(t) t.GetField("Connection", BindingFlags.NonPublic Or BindingFlags.Static)).Single(Function(f) f IsNot Nothing).GetValue(Nothing), IDbConnection)
        Dim readOnlyDb = Sub(value As Integer)
                             Using cmd As IDbCommand = db.CreateCommand()
                                 cmd.CommandText = "PRAGMA query_only=" & value
                                 cmd.ExecuteNonQuery()
                             End Using
                         End Sub
        Dim errors As Integer
        ' The answerer counts only message boxes with the caption "Error Saving Case" and answers
        ' OK to every box, so the count is the number of failed saves.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i)
                                                             If c = "Error Saving Case" Then errors += 1
                                                             Return DialogResult.OK
                                                         End Function
        Using w As Form = CType(Activator.CreateInstance(wizardType), Form)
            Dim wizard As DevExpress.XtraWizard.WizardControl = Ctl(w, "CaseWizard")
            w.Show()
            Ctl(w, "txtCaseName").Text = "Doe v. Doe"
            ' The wizard is moved straight to its last page. Finish is then clicked without
            ' entering anything beyond the case name.
            wizard.SelectedPageIndex = wizard.Pages.Count - 1
            readOnlyDb(1)
            ' The first failed save must report one error and leave the form open, not disposed.
            Click(wizard, wizard.FinishText)
            Assert.Equal(1, errors)
            Assert.False(w.IsDisposed)
            ' Save and Exit is chosen on the exit prompt. With writes still refused it fails as
            ' well, which brings the error count to 2.
            WhenShown(Of dlgConfirmExit)(Sub(d) d.btnSaveAndExit.PerformClick())
            Click(wizard, wizard.CancelText)   ' Save and Exit fails too: the wizard stays open
            ' Writes are allowed again before the last Finish. This Finish saves the case and
            ' closes the wizard.
            readOnlyDb(0)
            Assert.Equal(2, errors)
            Assert.False(w.IsDisposed)
            Click(wizard, wizard.FinishText)
            Assert.True(w.IsDisposed)
        End Using
        ' Disposing the closed wizard raises no further save error.
        Assert.Equal(2, errors)
    End Sub

    ''' <summary>RI, NH and VT real estate: the property, deed and mortgage, then the parties by role.</summary>
    <Theory>
    <InlineData(GetType(frmRIRealEstate))>
    <InlineData(GetType(frmNHRealEstate))>
    <InlineData(GetType(frmVTRealEstate))>
    Public Sub RealEstate_PropertyDeedMortgageAndParties_AreSavedAndShownAgain(ByVal wizardType As Type)
        Dim index As Integer
        Using w As Form = CType(Activator.CreateInstance(wizardType), Form)
            Dim wizard As DevExpress.XtraWizard.WizardControl = Ctl(w, "CaseWizard")
            w.Show()
            Ctl(w, "txtCaseName").Text = "12 Bay Rd"
            Ctl(w, "txtCaseDocket").Text = "RE-7"
            wizard.SetNextPage()
            EnterAddress(w, "EditPropertyAddress", "12 Bay Rd", "Bristol", "RI")
            ' The deed and mortgage fields sit on another tab page, which is selected before they
            ' are filled.
            Ctl(w, "TabProperty").SelectedTabPage = Ctl(w, "PageDeed")
            Ctl(w, "txtPropertyRegBook").Text = "101"
            Ctl(w, "txtDeedPurchasePrice").Text = "250000"
            Ctl(w, "txtMortgageLoanAmount").Text = "200000"
            wizard.SetNextPage()
            For Each role As String In {"Seller", "Purchaser"}
                ' Roles are chosen by checking the item with that value in the checked combo. Each
                ' pass checks one more role before saving the next party.
                CType(Ctl(w, "cmbPartyTypes"), DevExpress.XtraEditors.CheckedComboBoxEdit).Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).Single(Function(i) i.Value = role).CheckState = CheckState.Checked
                ' Each party's first name is its role. The reloaded people then read as, for
                ' example, "Seller Smith Seller" for name and role.
                EnterName(w, "EditName", role, "Smith")
                Ctl(w, "btnSaveParty").PerformClick()
            Next
            Click(wizard, wizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using

        Dim saved As TLCase = TLCase.GetCase(index)
        Assert.Equal("RE-7", saved.docketNo)
        ' The case's pReference points to the property record. The address entered on the property
        ' page must be stored there.
        Assert.Equal("12 Bay Rd, Bristol, RI", RealEstate.Common.PropertyInfo.GetProperty(saved.pReference).AddressString)
        Assert.Equal("250000", RealEstate.Common.Deed.GetDeeds(index).Cast(Of RealEstate.Common.Deed).Single.purchase_price)
        Assert.Equal({"Seller Smith Seller", "Purchaser Smith Purchaser"}, RealEstate.Common.Person.GetPeople(index).Cast(Of RealEstate.Common.Person).Select(Function(p) p.fml & " " & p.reType))
        Assert.True(Directory.Exists(CaseFolder(saved)))

        Using w As Form = CType(Activator.CreateInstance(wizardType), Form)
            w.Tag = saved
            w.Show()
            ' In edit mode each named field is reloaded: case name, docket, property address,
            ' registry book, purchase price and loan amount.
            Assert.Equal({"12 Bay Rd", "RE-7", "12 Bay Rd, Bristol, RI", "101", "250000", "200000"}, {"txtCaseName", "txtCaseDocket", "txtPropertyAddress", "txtPropertyRegBook", "txtDeedPurchasePrice", "txtMortgageLoanAmount"}.Select(Function(n) CStr(Ctl(w, n).Text)))
            Assert.Equal(2, Ctl(w, "lstParties").Items.Count)
            DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.Yes
        End Using
    End Sub

    ''' <summary>RI and NH real estate: a party with an outside attorney moved to another role keeps the attorney on its new record.</summary>
    <Theory>
    <InlineData(GetType(frmRIRealEstate))>
    <InlineData(GetType(frmNHRealEstate))>
    Public Sub RealEstate_APartyMovedToAnotherRole_KeepsItsAttorney(ByVal wizardType As Type)
        Dim index As Integer
        Using w As Form = CType(Activator.CreateInstance(wizardType), Form)
            Dim wizard As DevExpress.XtraWizard.WizardControl = Ctl(w, "CaseWizard")
            w.Show()
            Ctl(w, "txtCaseName").Text = "12 Bay Rd"
            wizard.SetNextPage()
            ' The second SetNextPage skips the property page to reach the parties page.
            wizard.SetNextPage()
            Dim role As Func(Of String, DevExpress.XtraEditors.Controls.CheckedListBoxItem) = Function(r) CType(Ctl(w, "cmbPartyTypes"), DevExpress.XtraEditors.CheckedComboBoxEdit).Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).Single(Function(i) i.Value = r)
            role("Seller").CheckState = CheckState.Checked
            EnterName(w, "EditName", "Sal", "Smith")
            WhenShown(Of dlgPartyAttorney)(Sub(d)
                                               d.optOtherAttorney.Checked = True
                                               d.txtOtherName.Text = "Bob Law"
                                               d.btnSave.PerformClick()
                                           End Sub)
            ' An outside attorney is entered for the party before it is first saved.
            Run(w, "EditAttorney")
            Ctl(w, "btnSaveParty").PerformClick()
            ' The saved party is selected again, its role is changed from Seller to Purchaser, and
            ' it is saved a second time.
            Ctl(w, "lstParties").Items(0).Selected = True
            role("Seller").CheckState = CheckState.Unchecked
            role("Purchaser").CheckState = CheckState.Checked
            Ctl(w, "btnSaveParty").PerformClick()
            Click(wizard, wizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using
        Dim moved As RealEstate.Common.Person = RealEstate.Common.Person.GetPeople(index).Cast(Of RealEstate.Common.Person).Single
        Dim atty As RealEstate.Common.Attorney = RealEstate.Common.Attorney.GetAttorney(moved.aReference)
        ' One person remains, now a Purchaser. Its attorney record still names the outside
        ' attorney, and that record's client_id equals the moved person's id.
        Assert.Equal({"Sal Smith Purchaser", "Bob Law", CStr(moved.id)}, {moved.fml & " " & moved.reType, atty.fullName, CStr(atty.client_id)})
    End Sub

    <Fact>
    Public Sub RIProbate_ResavingAFather_KeepsOneRecord()
        Dim index As Integer
        Using w As New frmRIProbate
            w.Show()
            w.txtCaseName.Text = "Estate of Ada Poe"
            w.CaseWizard.SetNextPage()
            w.CaseWizard.SetNextPage()
            w.cmbPartyTypes.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).Single(Function(i) i.Value = "Father").CheckState = CheckState.Checked
            EnterName(w, "EditName", "Abe", "Poe")
            w.btnSaveParty.PerformClick()
            ' The saved party is selected and saved again unchanged. The test requires this second
            ' save to leave one record.
            w.lstParties.Items(0).Selected = True
            w.btnSaveParty.PerformClick()
            Click(w.CaseWizard, w.CaseWizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using
        ' Only one person, with role Father, is stored for the case after the two saves.
        Assert.Equal("Abe Poe Father", Probate.Common.Person.GetPeople(index).Cast(Of Probate.Common.Person).Select(Function(p) p.fml & " " & p.pType).Single)
    End Sub

    <Fact>
    Public Sub RIProbate_PartiesByRoleAndCaseFileNumbers_AreSavedAndShownAgain()
        Dim index As Integer
        Using w As New frmRIProbate
            w.Show()
            w.txtCaseName.Text = "Estate of Ada Poe"
            w.CaseWizard.SetNextPage()
            w.txtCaseEstateEstValue.Text = "90000"
            w.txtCaseFileNumber.Text = "PR-2024-9"
            ' The file number typed in the box is added to the case's list of file numbers by this
            ' button. It is saved with the case on Finish.
            w.btnAddCaseFileNumber.PerformClick()
            w.CaseWizard.SetNextPage()
            For Each role As String In {"Decedent", "Executor"}
                w.cmbPartyTypes.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).Single(Function(i) i.Value = role).CheckState = CheckState.Checked
                EnterName(w, "EditName", role, "Poe")
                EnterAddress(w, "EditAddress", "4 Hope St", "Providence", "RI")
                w.btnSaveParty.PerformClick()
            Next
            Click(w.CaseWizard, w.CaseWizard.FinishText)
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using

        Dim saved As TLCase = TLCase.GetCase(index)
        ' The probate case saves "Probate Law" as its area of practice and keeps the estimated
        ' estate value in custom4.
        Assert.Equal({"RI", "Probate Law", "90000"}, {saved.state, saved.aop, saved.custom4})
        Assert.Equal({"Decedent Poe Decedent 4 Hope St, Providence, RI", "Executor Poe Executor 4 Hope St, Providence, RI"}, Probate.Common.Person.GetPeople(index).Cast(Of Probate.Common.Person).Select(Function(p) p.fml & " " & p.pType & " " & p.AddressString))
        ' The single stored case file number is the one added on the case page.
        Assert.Equal("PR-2024-9", Probate.RI.CaseFileNumber.GetCaseFileNumbers(index).Cast(Of Probate.RI.CaseFileNumber).Single.fileNum)
        Assert.True(Directory.Exists(CaseFolder(saved)))

        Using w As New frmRIProbate With {.Tag = saved}
            w.Show()
            Assert.Equal({"Estate of Ada Poe", "90000"}, {w.txtCaseName.Text, w.txtCaseEstateEstValue.Text})
            Assert.Equal(2, w.lstParties.Items.Count)
            ' In edit mode the file number list is reloaded, along with the estate value and both
            ' parties.
            Assert.Equal("PR-2024-9", w.lstCaseFileNumbers.Items(0).Text)
            DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.Yes
        End Using
    End Sub

End Class
