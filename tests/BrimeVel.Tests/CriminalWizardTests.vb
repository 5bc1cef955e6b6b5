Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports BranoBexDB.Criminal.MA
Imports BrimeVel
Imports DocumentFormat.OpenXml.Packaging
Imports Xunit

' The program's database connection and settings are shared: the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The MA criminal case wizard, a criminal document, and the Pre-Trial Memorandum wizard, through
''' the program's own forms on a database of their own.
''' </summary>
Public Class CriminalWizardTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID folder per test instance keeps each test's database apart from the others.
    ''' </summary>
    Private ReadOnly m_folder As String = Path.Combine(Path.GetTempPath(), "crim-" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' Each test gets its own database. The one attorney saved here is the one the case-edit check
    ''' expects to see in the attorney box.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(m_folder)
        File.WriteAllBytes(Path.Combine(m_folder, "branobex.mdb"), {})
        TL2Database.OpenDatabase(Path.Combine(m_folder, "branobex.mdb"))
        Call New BranoBexDB.Attorney With {.fullName = "Ann Lee", .bboNum = "555"}.Save()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Answerer is shared and several tests set it. Resetting it keeps one test's answers from
        ' reaching the next test's message boxes.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Nothing
        TL2Database.ForceCloseDatabase()
        Directory.Delete(m_folder, True)
    End Sub

    ''' <summary>
    ''' Gives the form's Person object a name and puts the same nameFML into the matching text box,
    ''' so the object and the control agree.
    ''' </summary>
    Private Shared Sub Named(ByVal p As Person, ByVal first As String, ByVal last As String, ByVal box As Control)
        p.firstName = first
        p.lastName = last
        box.Text = p.nameFML
    End Sub

    ''' <summary>
    ''' Builds a .docx with only a main document part whose body is the given WordprocessingML.
    ''' </summary>
    Private Function MakeTemplate(ByVal name As String, ByVal body As String) As String
        Dim file As String = Path.Combine(m_folder, name & ".docx")
        Using doc As WordprocessingDocument = WordprocessingDocument.Create(file, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            ' The body is inserted as raw text inside the UTF-8 bytes, so callers must pass
            ' well-formed markup in the w namespace.
            Using s As New MemoryStream(Text.Encoding.UTF8.GetBytes("<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" & body & "</w:body></w:document>"))
                doc.AddMainDocumentPart().FeedData(s)
            End Using
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Builds a paragraph holding a legacy text form field with the given name: begin with ffData,
    ''' the FORMTEXT instruction, separate, "-" as the shown result, then end.
    ''' </summary>
    Private Shared Function FormText(ByVal name As String) As String
        Return "<w:p><w:r><w:fldChar w:fldCharType=""begin""><w:ffData><w:name w:val=""" & name & """/><w:textInput/></w:ffData></w:fldChar></w:r>" &
               "<w:r><w:instrText> FORMTEXT </w:instrText></w:r><w:r><w:fldChar w:fldCharType=""separate""/></w:r><w:r><w:t>-</w:t></w:r><w:r><w:fldChar w:fldCharType=""end""/></w:r></w:p>"
    End Function

    ''' <summary>dlgMergeDocument's job: the template merged with the case into target; returns the target's text.</summary>
    Private Function Merge(ByVal theCase As TLCase, ByVal docName As String, ByVal template As String) As String
        ' The merged file goes into the test folder, named after the document.
        Dim target As String = Path.Combine(m_folder, docName & " (merged).docx")
        ' The lambda takes the message box's four arguments and answers OK to every box raised
        ' during the merge.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.OK   ' no program opens the merged file here
        Using dlg As New dlgMergeDocument
            ' The Document passed in takes its state and AOP from the case. Its formType is always
            ' "Forms".
            dlg.SetInfo(New Document With {.state = theCase.state, .aop = theCase.aop, .documentFileName = docName, .fileType = "docx", .formType = "Forms"}, theCase, template, target)
            dlg.ShowDialog()
        End Using
        ' The file is opened read-only. InnerText joins all the text runs without separators, so
        ' the tests check with Contains.
        Using doc As WordprocessingDocument = WordprocessingDocument.Open(target, False)
            Return doc.MainDocumentPart.Document.InnerText
        End Using
    End Function

    <Fact>
    Public Sub CriminalCase_WithDefendantFamilyPlaintiffAndWitness_IsSavedAndShownAgain()
        ' Declared outside the Using so the saved case can be reloaded after the wizard is
        ' disposed.
        Dim index As Integer
        Using w As New frmMACriminal
            ' The wizard is shown modeless so its load code runs and the test can keep setting
            ' controls.
            w.Show()
            w.txtCaseName.Text = "Commonwealth v. Doe"
            w.optCaseDistrict.Checked = True
            w.txtCaseDivision.Text = "Lowell"
            w.CaseWizard.SetNextPage()   ' leaving the case page saves the case

            ' Names the wizard's current defendant object and fills the defendant name box to
            ' match.
            Named(CType(Priv(w, "m_currentDefendant"), Person), "John", "Doe", w.txtDefName)
            w.txtDefSSN.Text = "123-45-6789"
            ' The handler is set up before the click that opens the dialog, so it is waiting when
            ' the dialog appears.
            WhenShown(Of dlgMACriminal_DefendantInfo)(
                Sub(dlg)
                    Named(CType(Priv(dlg, "m_mother"), Person), "Mary", "Doe", dlg.txtMotherName)
                    Named(CType(Priv(dlg, "m_father"), Person), "Tom", "Doe", dlg.txtFatherName)
                    Named(CType(Priv(dlg, "m_currentChild"), Person), "Tim", "Doe", dlg.txtChildName)
                    ' The children tab is selected before btnSaveParty, so that click saves the
                    ' child. The second click, on btnSave, saves the dialog.
                    dlg.TabControlDefendantInfo.SelectedTabPage = dlg.TabChildren
                    dlg.btnSaveParty.PerformClick()
                    dlg.txtPlaceOfBirth.Text = "Boston"
                    dlg.btnSave.PerformClick()
                End Sub)
            w.btnDefendantInfo.PerformClick()
            ' The defendant is saved before the wizard moves on to the parties page.
            w.btnSaveDefendant.PerformClick()
            w.CaseWizard.SetNextPage()

            ' The plaintiff has only a first name. The witness has both names.
            w.optPlaintiff.Checked = True
            Named(CType(Priv(w, "m_currentParty"), Person), "Commonwealth", "", w.txtName)
            w.btnSaveParty.PerformClick()
            w.optWitness.Checked = True
            Named(CType(Priv(w, "m_currentParty"), Person), "Wendy", "Witt", w.txtName)
            w.btnSaveParty.PerformClick()
            ' Finish is found by the wizard's own FinishText caption.
            ClickWizardButton(w.CaseWizard, w.CaseWizard.FinishText)
            ' The index is read before End Using disposes the form.
            index = CType(Priv(w, "m_case"), TLCase).index
        End Using

        Dim people As ArrayList = Person.GetPeople(index)
        ' Exactly one Defendant row is expected for the case.
        Dim john As Person = people.Cast(Of Person).Single(Function(p) p.pType = "Defendant")
        Assert.Equal("Boston", john.pob)
        ' Mother and father are separate Person rows, linked from the defendant by mRef and fRef.
        Assert.Equal("Mary Doe", Person.GetPerson(john.mRef).nameFML)
        Assert.Equal("Tom Doe", Person.GetPerson(john.fRef).nameFML)
        ' The child row is found by pType "Child" and by pRef holding the defendant's id as a
        ' string.
        Assert.Equal("Tim Doe", people.Cast(Of Person).Single(Function(p) p.pType = "Child" And p.pRef = CStr(john.id)).nameFML)
        ' Saving the case creates its folder under CasesPath, in MA, then the area of law, then
        ' the case index.
        Assert.True(Directory.Exists(Path.Combine(BrimeVel.My.Settings.CasesPath, "MA", "Criminal Law", CStr(index))))

        ' Edit Case: the navigator opens the wizard with the saved case in Tag
        Using w As New frmMACriminal With {.Tag = TLCase.GetCase(index)}
            w.Show()
            Assert.Equal("Commonwealth v. Doe", w.txtCaseName.Text)
            Assert.True(w.optCaseDistrict.Checked)
            Assert.Equal("Lowell", w.txtCaseDivision.Text)
            ' The attorney saved in the constructor is expected in the attorney box.
            Assert.Equal("Ann Lee", w.cmbCaseAttorney.Text)
            w.CaseWizard.SetNextPage()
            ' Selecting the first defendant loads its fields into the boxes.
            w.lstDefendants.Items(0).Selected = True
            Assert.Equal("John Doe", w.txtDefName.Text)
            Assert.Equal("123-45-6789", w.txtDefSSN.Text)
            ' A party with both names is listed last name first, with its role in the second
            ' column. The items are sorted, so list order does not matter.
            Assert.Equal({"Commonwealth|Plaintiff", "Witt, Wendy|Witness"}, w.lstParties.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text).OrderBy(Function(s) s))
            ' Set before End Using disposes the form, so any box raised while closing is answered
            ' Yes.
            DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.Yes
        End Using
    End Sub

    <Fact>
    Public Sub CoDefendant_OtherInfoPage_IsShownSavedAndShownAgain()
        ' Collects one line per dialog opening: whether the licence box is visible, its text and
        ' the enrolled check.
        Dim shown As New List(Of String)
        Using w As New frmMACriminal
            w.Show()
            w.txtCaseName.Text = "Commonwealth v. Poe"
            w.CaseWizard.SetNextPage()
            Named(CType(Priv(w, "m_currentDefendant"), Person), "Al", "Poe", w.txtDefName)
            ' The licence box is expected to be visible for a co-defendant.
            w.optCoDefendant.Checked = True
            ' In the first pass, values are typed and saved. In the second pass (Nothing), the
            ' saved values are only read back.
            For Each entry As String In {"S1234", Nothing}   ' the licence entered, then the saved co-defendant's info reopened
                WhenShown(Of dlgMACriminal_DefendantInfo)(
                    Sub(dlg)
                        ' The & operator turns each Boolean into "True" or "False".
                        shown.Add(dlg.txtLicenseNumber.Visible & " " & dlg.txtLicenseNumber.Text & " " & dlg.chkCurrentlyEnrolled.Checked)
                        ' In a single-line If, both statements after Then, joined by the colon,
                        ' run only when entry has a value.
                        If entry IsNot Nothing Then dlg.txtLicenseNumber.Text = entry : dlg.chkCurrentlyEnrolled.Checked = True
                        dlg.btnSave.PerformClick()
                    End Sub)
                w.btnDefendantInfo.PerformClick()
                ' The defendant is reselected after each pass so the wizard's current defendant is
                ' the saved one.
                w.lstDefendants.Items(0).Selected = True
            Next
        End Using
        ' The first pass shows a visible, empty, unchecked box, which gives two spaces around the
        ' empty text. The second pass shows the saved licence and the check.
        Assert.Equal({"True  False", "True S1234 True"}, shown)
    End Sub

    <Fact>
    Public Sub DefendantInfo_ClosedWithYes_SavesTheEdits()
        Using w As New frmMACriminal
            w.Show()
            w.txtCaseName.Text = "Commonwealth v. Roe"
            w.CaseWizard.SetNextPage()
            Named(CType(Priv(w, "m_currentDefendant"), Person), "Rita", "Roe", w.txtDefName)
            ' The dialog is closed without pressing Save. Its edits can only be kept through the
            ' save prompt that Answerer answers Yes.
            WhenShown(Of dlgMACriminal_DefendantInfo)(
                Sub(dlg)
                    dlg.txtPlaceOfBirth.Text = "Salem"
                    Named(CType(Priv(dlg, "m_mother"), Person), "Mary", "Roe", dlg.txtMotherName)
                    DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.Yes   ' "Save changes before closing?"
                    dlg.Close()
                End Sub)
            w.btnDefendantInfo.PerformClick()

            ' The defendant is read from the database, not from the form, so the check proves the
            ' edits were stored.
            Dim rita As Person = Person.GetPeople(CType(Priv(w, "m_case"), TLCase).index).Cast(Of Person).Single(Function(p) p.pType = "Defendant")
            Assert.Equal("Salem", rita.pob)
            Assert.Equal("Mary Roe", Person.GetPerson(rita.mRef).nameFML)
        End Using
    End Sub

    <Fact>
    Public Sub CriminalDocument_MergesTheCaseAndTheChosenDefendant()
        ' custom4 "District" and division "Ayer" are the values the merge is expected to turn into
        ' "Ayer Division".
        Dim theCase As New TLCase With {.caseName = "Commonwealth v. Roe", .state = "MA", .aop = "Criminal Law", .docketNo = "24-77", .custom4 = "District", .division = "Ayer"}
        theCase.Save()
        ' The attorney's side is Plaintiff, and the plaintiff Person links to it through aRef,
        ' which holds the attorney id as a string.
        Dim da As New BranoBexDB.Criminal.MA.Attorney With {.firstName = "Dan", .lastName = "Ames", .firmName = "DA Office", .side = "Plaintiff"}
        da.Save()
        Call New Person With {.cRef = CStr(theCase.index), .pType = "Plaintiff", .firstName = "Commonwealth", .aRef = CStr(da.id)}.Save()
        Call New Person With {.cRef = CStr(theCase.index), .pType = "Defendant", .firstName = "Rita", .lastName = "Roe"}.Save()

        ' the party chooser of the case documents window: Continue takes every listed party
        WhenShown(Of dlgMACriminal_PC)(Sub(dlg) dlg.btnContinue.PerformClick())
        Using pc As New dlgMACriminal_PC With {.Tag = theCase}
            Assert.Equal(DialogResult.OK, pc.ShowDialog())
        End Using
        ' The template holds one form field for each value checked below.
        Dim text As String = Merge(theCase, "Criminal Complaint", MakeTemplate("crim", FormText("CaseName") & FormText("DocketNo") & FormText("Division") & FormText("D1FullName") & FormText("NMCAAddressBlock")))

        Assert.Contains("Commonwealth v. Roe", text)
        Assert.Contains("24-77", text)
        Assert.Contains("Ayer Division", text)
        Assert.Contains("Rita Roe", text)
        ' The address-block field is expected to produce the "For the Commonwealth:" heading from
        ' the plaintiff and its attorney.
        Assert.Contains("For the Commonwealth:", text)
    End Sub

    <Fact>
    Public Sub PreTrialMemo_AnswersReachTheDocument_CancelStopsIt()
        Dim theCase As New TLCase With {.caseName = "Smith v. Smith", .state = "MA", .aop = "Divorce and Family Law"}
        theCase.Save()
        ' Removes any answer file left over, so neither half of the test can pass on an older
        ' file.
        File.Delete(frmPreTrialMemoWizard.AnswerFilePath)

        ' Cancel must return DialogResult.Cancel and write no answer file.
        WhenShown(Of frmPreTrialMemoWizard)(Sub(wiz) ClickWizardButton(wiz.PreTrialWizard, wiz.PreTrialWizard.CancelText))
        Using wiz As New frmPreTrialMemoWizard With {.m_case = theCase}
            Assert.Equal(DialogResult.Cancel, wiz.ShowDialog())
        End Using
        Assert.False(File.Exists(frmPreTrialMemoWizard.AnswerFilePath))

        ' The two answers are typed, the wizard jumps to page index 2, and Finish must return OK.
        WhenShown(Of frmPreTrialMemoWizard)(
            Sub(wiz)
                wiz.txtContestedIssues.Text = "Custody of the children"
                wiz.txtOtherMatters.Text = "None"
                wiz.PreTrialWizard.SelectedPageIndex = 2
                ClickWizardButton(wiz.PreTrialWizard, wiz.PreTrialWizard.FinishText)
            End Sub)
        Using wiz As New frmPreTrialMemoWizard With {.m_case = theCase}
            Assert.Equal(DialogResult.OK, wiz.ShowDialog())
        End Using

        ' The template marks each answer's place with a bookmark wrapping "-". The merge has to
        ' place the wizard's answers there.
        Dim text As String = Merge(theCase, "Pre-Trial Memorandum", MakeTemplate("memo",
            "<w:p><w:bookmarkStart w:id=""1"" w:name=""WizardContestedIssues""/><w:r><w:t>-</w:t></w:r><w:bookmarkEnd w:id=""1""/></w:p>" &
            "<w:p><w:bookmarkStart w:id=""2"" w:name=""WizardOtherMatters""/><w:r><w:t>-</w:t></w:r><w:bookmarkEnd w:id=""2""/></w:p>"))
        Assert.Contains("Custody of the children", text)
        Assert.Contains("None", text)
    End Sub

End Class
