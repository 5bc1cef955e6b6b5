Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports BrimeVel
Imports DocumentFormat.OpenXml.Packaging
Imports Xunit
Imports S = DocumentFormat.OpenXml.Spreadsheet
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>Word templates made in code: legacy form fields, merge fields and ranges as the merge modules read them; and the form helpers the test classes share.</summary>
Friend Module Docx
    ''' <summary>
    ''' Builds one complex field as five runs: begin (carrying any ffData inside its fldChar), the
    ''' instruction with a space on each side, separate, the shown result, and end. For example,
    ''' Fld("MERGEFIELD Court", "Superior") yields a field whose text before merging is "Superior".
    ''' </summary>
    Friend Function Fld(ByVal instr As String, ByVal result As String, Optional ByVal ffData As String = "") As String
        Return "<w:r><w:fldChar w:fldCharType=""begin"">" & ffData & "</w:fldChar></w:r><w:r><w:instrText xml:space=""preserve""> " & instr & " </w:instrText></w:r>" &
               "<w:r><w:fldChar w:fldCharType=""separate""/></w:r><w:r><w:t>" & result & "</w:t></w:r><w:r><w:fldChar w:fldCharType=""end""/></w:r>"
    End Function

    ''' <summary>A text form field; textInput holds its type, format or length.</summary>
    Friend Function FT(ByVal name As String, Optional ByVal textInput As String = "") As String
        ' The field's shown result is "-" until merged. Its textInput element may carry w:type and
        ' w:format children, as the date and UPPERCASE fields of the ranges-and-formats case do.
        Return Fld("FORMTEXT", "-", "<w:ffData><w:name w:val=""" & name & """/><w:enabled/><w:textInput>" & textInput & "</w:textInput></w:ffData>")
    End Function

    Friend Function MF(ByVal name As String) As String
        ' The result is the name in guillemets, as Word shows an unmerged merge field. So a field
        ' left unmerged still has text that a DocText comparison would expose.
        Return Fld("MERGEFIELD " & name & " \* MERGEFORMAT", "«" & name & "»")
    End Function

    Friend Function R(ByVal text As String) As String
        ' xml:space="preserve" keeps leading and trailing spaces, which R(" ") and R("Name: ")
        ' depend on.
        Return "<w:r><w:t xml:space=""preserve"">" & text & "</w:t></w:r>"
    End Function

    ''' <summary>A paragraph of these runs, a space between each two.</summary>
    Friend Function P(ByVal ParamArray parts As String()) As String
        ' String.Join puts the space run only between parts, so a single part gets no space. Two
        ' date fields give "January 2, 2020 January 2, 2020".
        Return "<w:p>" & String.Join(R(" "), parts) & "</w:p>"
    End Function

    ''' <summary>A range in one paragraph: "«RangeStart:X»Name: «field»;«RangeEnd:X»".</summary>
    Friend Function Block(ByVal name As String, ByVal field As String) As String
        ' RangeStart, the text, the field and RangeEnd share one paragraph, so every repeated
        ' party lands in that same paragraph, as in "Name: Ann Alpha;Name: Bob Beta;".
        Return "<w:p>" & MF("RangeStart:" & name) & R("Name: ") & MF(field) & R(";") & MF("RangeEnd:" & name) & "</w:p>"
    End Function

    Friend Function Make(ByVal file As String, ByVal body As String) As String
        ' Creates the folder first, since callers such as Install pass nested paths below
        ' DocumentsPath that may not exist yet.
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using doc As WordprocessingDocument = WordprocessingDocument.Create(file, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            ' The root element declares the w namespace, so the helper fragments, which use the w:
            ' prefix without declaring it, parse inside it.
            doc.AddMainDocumentPart().Document = New W.Document("<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" & body & "</w:body></w:document>")
        End Using
        ' The path is returned so a call can be nested directly as Merge's template argument.
        Return file
    End Function

    ''' <summary>The document's paragraphs' text, joined with "|".</summary>
    Friend Function DocText(ByVal file As String) As String
        Using doc As WordprocessingDocument = WordprocessingDocument.Open(file, False)
            ' Only w:t text counts; field instructions are instrText and drop out. Paragraphs
            ' inside table cells are included, so each cell's paragraph becomes its own "|"
            ' segment.
            Return String.Join("|", doc.MainDocumentPart.Document.Body.Descendants(Of W.Paragraph).Select(Function(p) String.Concat(p.Descendants(Of W.Text).Select(Function(t) t.Text))))
        End Using
    End Function

    Friend Function Xml(ByVal file As String) As String
        Using doc As WordprocessingDocument = WordprocessingDocument.Open(file, False)
            ' The raw XML lets callers check that no field instructions survive the merge.
            Return doc.MainDocumentPart.Document.OuterXml
        End Using
    End Function

    ''' <summary>
    ''' Runs act on the next shown form of type T (a modal dialog opened by the code under test), or
    ''' whose type name ends with typeName. Disposing the timer returned stops the wait.
    ''' </summary>
    Friend Function WhenShown(Of T As Form)(ByVal act As Action(Of T), Optional ByVal typeName As String = Nothing) As IDisposable
        ' A Windows Forms timer ticks through the UI message loop, so it also fires while a modal
        ' ShowDialog loop runs. That is how it can reach a dialog the code under test is blocking
        ' on.
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' Only a visible form counts. With typeName given, the type name
                                 ' must end with it, e.g. "_PC" for the party chooser when T is
                                 ' just Form.
                                 Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (typeName Is Nothing OrElse x.GetType().Name.EndsWith(typeName)))
                                 If f Is Nothing Then Return
                                 ' Stopping before act means the handler acts once, even if act
                                 ' pumps messages or opens another modal loop.
                                 tmr.Stop()
                                 act(f)
                             End Sub
        tmr.Start()
        ' The timer is returned as IDisposable; disposing it stops and releases it when the form
        ' never appears.
        Return tmr
    End Function

    Friend Function Run(ByVal o As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        ' Only non-public instance methods are looked up. A missing name gives Nothing and so a
        ' NullReferenceException, which surfaces as an error rather than a silent pass.
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Function

    ''' <summary>The value of the object's field (a form's m_ members).</summary>
    Friend Function Priv(ByVal o As Object, ByVal name As String) As Object
        ' Public is included too, so the field is found whatever its access.
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(o)
    End Function

    ''' <summary>The form's control of that name (a Friend WithEvents property).</summary>
    Friend Function Ctl(ByVal o As Object, ByVal name As String) As Object
        ' Only non-public instance properties are searched. A missing name fails with
        ' NullReferenceException.
        Return o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o, Nothing)
    End Function

    ''' <summary>Clicks the wizard's navigation button with that caption.</summary>
    Friend Sub ClickWizardButton(ByVal wizard As Control, ByVal caption As String)
        ' Searches just one level down: buttons that are direct children of the wizard's direct
        ' child controls.
        For Each c As Control In wizard.Controls
            For Each b As Button In c.Controls.OfType(Of Button)()
                If b.Text = caption Then b.PerformClick() : Return
            Next
        Next
        ' Reached only when no button has the caption; the caption becomes the exception message.
        Throw New InvalidOperationException(caption)
    End Sub
End Module

''' <summary>
''' A database, template and case folders of the test's own, the program's settings pointed at them,
''' message boxes answered (and recorded), and the licence check of an unlicensed first run (trial).
''' </summary>
Public MustInherit Class DocTestBase
    Implements IDisposable

    ''' <summary>
    ''' A unique temp folder per instance keeps parallel or repeated runs from sharing a database or
    ''' files.
    ''' </summary>
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "docs-" & Guid.NewGuid.ToString("N"))
    Protected ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Field initializers run before the constructor body, so these are the settings as they stood
    ''' before the constructor redirects them; Dispose writes them back.
    ''' </summary>
    Private ReadOnly m_settings As Object() = {BrimeVel.My.Settings.DocumentsPath, BrimeVel.My.Settings.CasesPath, BrimeVel.My.Settings.showMessages}

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        ' A zero-byte file is put at the database path before OpenDatabase is given that path.
        File.WriteAllBytes(Path.Combine(Folder, "branobex.mdb"), {})
        TL2Database.OpenDatabase(Path.Combine(Folder, "branobex.mdb"))
        ' Templates and case folders are redirected into Folder. Install and CaseFolder then build
        ' their paths from these settings.
        BrimeVel.My.Settings.DocumentsPath = Path.Combine(Folder, "Docs")
        BrimeVel.My.Settings.CasesPath = Path.Combine(Folder, "Cases")
        ' Every message box is recorded as "caption: text" and answered without showing. Yes/No
        ' boxes get Yes and all others OK. The lock guards the shared list when boxes are raised
        ' from more than one thread.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i)
                                                             SyncLock Messages
                                                                 Messages.Add(c & ": " & t)
                                                             End SyncLock
                                                             Return If(b = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK)
                                                         End Function
        ' The watcher starts before CheckLicenseStatus runs, so the timer is already ticking when
        ' that call opens the modal dlgActivate. Closing it takes the unlicensed path. Both the
        ' watcher and the main form are disposed when the block ends.
        Using activate As IDisposable = WhenShown(Of dlgActivate)(Sub(d) d.Close()), main As New frmMain   ' Continue Trial
            Run(main, "CheckLicenseStatus")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Teardown runs in order: message boxes shown again, saved settings restored and
        ' persisted, and the database closed before its folder is deleted.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Nothing
        BrimeVel.My.Settings.DocumentsPath = CStr(m_settings(0))
        BrimeVel.My.Settings.CasesPath = CStr(m_settings(1))
        BrimeVel.My.Settings.showMessages = CBool(m_settings(2))
        BrimeVel.My.Settings.Save()
        TL2Database.ForceCloseDatabase()
        ' Directory.Delete fails on read-only files, so every file's attributes are reset first.
        For Each f As String In Directory.GetFiles(Folder, "*", SearchOption.AllDirectories)
            File.SetAttributes(f, FileAttributes.Normal)
        Next
        Directory.Delete(Folder, True)
    End Sub

    Protected Function NewCase(ByVal state As String, ByVal aop As String) As TLCase
        ' These values feed the expected texts: docketNo "d-17" appears as "d-17", or "D-17" under
        ' UPPERCASE. dateOfMarriage 2020-01-02 appears as "January 2, 2020".
        Dim c As New TLCase With {.caseName = "Doe v. Roe", .state = state, .aop = aop, .docketNo = "d-17", .county = "Suffolk", .dateOfMarriage = "2020-01-02"}
        c.Save()
        Return c
    End Function

    Protected Shared Function CaseFolder(ByVal theCase As TLCase) As String
        ' The case folder is CasesPath\state\aop\index, where merged case documents are written.
        Return Path.Combine(BrimeVel.My.Settings.CasesPath, theCase.state, theCase.aop, CStr(theCase.index))
    End Function

    ''' <summary>An installed document: its DocumentInfo row and its template file.</summary>
    Protected Shared Function Install(ByVal doc As Document, ByVal body As String) As Document
        doc.SaveAsNew()
        ' The template goes to DocumentsPath\state\aop\formType\name.type, e.g. Docs\MA\Real
        ' Estate\Forms\Doc.docx for the document row just saved.
        Make(Path.Combine(BrimeVel.My.Settings.DocumentsPath, doc.state, doc.aop, doc.formType, doc.documentFileName & "." & doc.fileType), body)
        Return doc
    End Function

    ''' <summary>The case documents window's Create for the named document of a category.</summary>
    Protected Shared Sub Create(ByVal docs As frmCaseDocs, ByVal category As String, ByVal name As String)
        docs.cmbDocCategory.SelectedItem = category   ' the window opens on "* Favorites"
        ' Single throws if no document, or more than one, has that name, so a wrong category fails
        ' loudly.
        docs.lstDocuments.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = name).Selected = True
        docs.btnCreateNewDoc.PerformClick()
    End Sub

    ''' <summary>dlgMergeDocument's job for a case: the template merged into target.</summary>
    Protected Sub Merge(ByVal theCase As TLCase, ByVal template As String, ByVal target As String)
        ' The 60-second limit closes a stuck dialog. A modal form closed without a result returns
        ' Cancel, so the assertion fails and lists the recorded messages.
        Using dlg As New dlgMergeDocument, limit As New System.Windows.Forms.Timer With {.Interval = 60000}
            AddHandler limit.Tick, Sub() dlg.Close()   ' a merge error leaves the dialog open under Mono
            limit.Start()
            ' The file type comes from the template's extension: ".docx" minus its dot gives
            ' "docx", ".xls" gives "xls".
            dlg.SetInfo(New Document With {.state = theCase.state, .aop = theCase.aop, .documentFileName = "Doc", .fileType = Path.GetExtension(template).Substring(1), .formType = "Forms"}, theCase, template, target)
            Assert.True(dlg.ShowDialog() = DialogResult.OK, String.Join(" / ", Messages))
        End Using
    End Sub
End Class

''' <summary>The merge: each state's and area's module from the case documents window, and the rules of the merge.</summary>
Public Class MergeTests
    Inherits DocTestBase

    ''' <summary>Two people of the kind the module repeats in its range, not yet chosen (for workers' compensation, the case's employee).</summary>
    Private Shared Sub AddPeople(ByVal c As TLCase)
        ' Each name is split into first and last name, e.g. "Bob Beta" into "Bob" and "Beta".
        For Each n As String() In {"Ann Alpha", "Bob Beta"}.Select(Function(x) x.Split(" "c))
            Select Case c.aop
                Case "Corporate Filings" : Call New Corporate.MA.Party With {.cRef = c.index, .coType = "President", .fullName = n(0) & " " & n(1)}.Save()
                Case "Criminal Law" : Call New Criminal.MA.Person With {.cRef = CStr(c.index), .pType = "Defendant", .firstName = n(0), .lastName = n(1)}.Save()
                Case "General Litigation" : Call New GenLit.MA.Person With {.cReference = CStr(c.index), .glType = "Plaintiff", .firstName = n(0), .lastName = n(1)}.Save()
                Case "Personal Injury" : Call New PersonalInjury.MA.Person With {.cReference = c.index, .pType = "Plaintiff", .firstName = n(0), .lastName = n(1)}.Save()
                Case "Probate Law" : Call New Probate.Common.Person With {.cReference = c.index, .pType = "Executor", .pPosition = "P", .firstName = n(0), .lastName = n(1)}.Save()
                Case "Real Estate" : Call New RealEstate.Common.Person With {.cReference = CStr(c.index), .reType = "Purchaser", .firstName = n(0), .lastName = n(1)}.Save()
                Case "Workers Compensation"
                    ' Workers' compensation ends the method with Return after the first name. So
                    ' only Ann Alpha becomes the case's employee, which the EmployeeNameFML
                    ' expectation relies on.
                    Dim employee As New WorkersComp.MA.Employee With {.firstName = n(0), .lastName = n(1), .awwActual = "False"}
                    Dim employer As New WorkersComp.MA.Employer With {.name = "Acme", .selfInsured = "0"}   ' as the case wizard saves them
                    employee.Save()
                    employer.Save()
                    ' The ids are read after Save and linked on the case, which is saved again to
                    ' keep the links.
                    c.eReference = CStr(employee.id)
                    c.rReference = CStr(employer.id)
                    c.Save()
                    Return
                ' Every other area in the theory table is a family area (Family Law, Family
                ' Matters, Family Court, Domestic Relations, Divorce and Family Law), whose
                ' repeated people are children.
                Case Else : Call New Divorce.Common.Child With {.caseReference = c.index, .firstName = n(0), .lastName = n(1)}.Save()
            End Select
        Next
    End Sub

    <Theory>
    <InlineData("CT", "Family Law", "CASE1_DOCK_1", "Children", "fullName")>
    <InlineData("FL", "Family Law", "CASE1_DOCK_1", "Children", "fullName")>
    <InlineData("ME", "Family Matters", "CASE1_DOCK_1", "Children", "fullName")>
    <InlineData("SC", "Family Court", "CASE1_DOCK_1", "Children", "fullName")>
    <InlineData("VT", "Family Law", "CASE1_DOCK_1", "Children", "fullName")>
    <InlineData("MA", "Corporate Filings", "CaseName", "Presidents", "fullName")>
    <InlineData("MA", "Criminal Law", "DocketNo", "Defendants", "nameFML")>
    <InlineData("MA", "Divorce and Family Law", "CaseDocket", "Children", "fullName")>
    <InlineData("MA", "General Litigation", "CaseDocket", "Plaintiffs", "fml")>
    <InlineData("MA", "Personal Injury", "Docket", "Plaintiffs", "fml")>
    <InlineData("MA", "Probate Law", "CaseDocket", "Executors", "fml")>
    <InlineData("MA", "Real Estate", "CaseDocket", "Purchasers", "fml")>
    <InlineData("MA", "Workers Compensation", "EmployeeNameFML", Nothing, Nothing)>
    <InlineData("NH", "Domestic Relations", "CaseDocket", "Children", "fullName")>
    <InlineData("RI", "Family Law", "CaseDocket", "Children", "fullName")>
    <InlineData("RI", "Probate Law", "CaseDocket", "Petitioners", "fml")>
    <InlineData("RI", "Real Estate", "CASE1_DOCK_1", "Purchasers", "fml")>
    Public Sub CaseDocument_EachModule_ChooserThenMerge_CaseFieldAndOneBlockPerParty(state As String, aop As String, caseField As String, range As String, nameField As String)
        ' Runs the whole path from the case documents window: install a template, Create, pass the
        ' party chooser, merge into the case folder.
        Dim theCase As TLCase = NewCase(state, aop)
        AddPeople(theCase)
        Directory.CreateDirectory(CaseFolder(theCase))
        ' pc is set only when the template has a range, so the party chooser is expected only
        ' then.
        Install(New Document With {.state = state, .aop = aop, .formType = "Forms", .documentFileName = "Doc", .fileType = "docx", .pc = range IsNot Nothing},
                P(FT(caseField)) & If(range Is Nothing, "", Block(range, nameField)))
        ' the case documents window: Create, the party chooser's Continue (every party listed is in), the merge
        Using chooser As IDisposable = WhenShown(Of Form)(Sub(pc) DirectCast(pc.Controls.Find("btnContinue", True)(0), IButtonControl).PerformClick(), "_PC"),
              docs As New frmCaseDocs With {.Tag = theCase}
            ' Show plus DoEvents lets the window's pending messages run before Create is clicked.
            docs.Show()
            Application.DoEvents()
            Create(docs, "Forms", "Doc")
        End Using
        ' The merged file is "Doc (month-day-year).docx" with unpadded month and day, in the case
        ' folder.
        Dim target As String = Path.Combine(CaseFolder(theCase), String.Format("Doc ({0}-{1}-{2}).docx", Date.Today.Month, Date.Today.Day, Date.Today.Year))

        ' A CaseName field gives "Doe v. Roe". With no range (workers' compensation) the field is
        ' the employee, "Ann Alpha". Otherwise it is the docket "d-17", followed by a second
        ' paragraph with one "Name: …;" per person.
        Dim expected As String = If(caseField = "CaseName", "Doe v. Roe", If(range Is Nothing, "Ann Alpha", "d-17")) & If(range Is Nothing, "", "|Name: Ann Alpha;Name: Bob Beta;")
        Assert.Equal(expected, DocText(target))
    End Sub

    ''' <summary>Each group's numbered fields start at 1, every executor stands in for the missing personal representatives, a title is spaced from the name, a name list holds its own group, and the physician's city line is the physician's.</summary>
    <Theory>
    <InlineData("MA", "Personal Injury", "D1FullName PI1FullName", "Dan Delta|Ian Insurer")>
    <InlineData("MA", "Probate Law", "PR1FullName PR2FullName", "Ann Alpha|Bob Beta")>
    <InlineData("MA", "General Litigation", "P1NameFMLSalut", "Ms. Ann Alpha")>
    <InlineData("RI", "Probate Law", "PRNames", "Rob Roe")>
    <InlineData("MA", "Workers Compensation", "MTPCityStateZ", "Salem, MA 01970")>
    Public Sub Merge_NumberedListedAndTitledFieldsTakeTheRightParty(state As String, aop As String, fields As String, expected As String)
        ' Each area gets people that check one naming rule, then merges a template holding one
        ' text field per name in fields.
        Dim theCase As TLCase = NewCase(state, aop)
        Dim i As Integer = theCase.index
        Select Case aop
            Case "Personal Injury"
                For Each p As String() In {({"Plaintiff", "Ann"}), ({"Defendant", "Dan"}), ({"Plaintiff Insurer", "Ian"})}
                    ' Two kinds follow the plaintiff, so D1 is Dan Delta and PI1 is Ian Insurer:
                    ' each group counts from 1, not from the person's place in the list.
                    Call New PersonalInjury.MA.Person With {.cReference = i, .pType = p(0), .pSelected = True, .firstName = p(1), .lastName = If(p(1) = "Ian", "Insurer", "Delta")}.Save()
                Next
            ' gender "0" produces the "Ms." before the name in P1NameFMLSalut.
            Case "General Litigation" : Call New GenLit.MA.Person With {.cReference = CStr(i), .glType = "Plaintiff", .glSelected = True, .gender = "0", .firstName = "Ann", .lastName = "Alpha"}.Save()
            Case "Workers Compensation"
                AddPeople(theCase)
                ' The clinic's own city is Boston, the P-prefixed one Salem. MTPCityStateZ must
                ' take Salem, giving "Salem, MA 01970".
                Dim mt As New WorkersComp.MA.MedicalTreatment With {.name = "Clinic", .city = "Boston", .state = "MA", .zip = "02108", .Pcity = "Salem", .Pstate = "MA", .Pzip = "01970"}
                mt.Save()
                theCase.mReference = CStr(mt.id)
                theCase.Save()
            Case Else
                ' MA gets two executors, read as PR1 and PR2. RI gets heirs in positions P and R,
                ' and PRNames lists only Rob Roe, the R one.
                For Each p As String() In If(state = "MA", {({"Executor", "P", "Ann Alpha"}), ({"Executor", "P", "Bob Beta"})}, {({"Heir", "P", "Pat Poe"}), ({"Heir", "R", "Rob Roe"})})
                    Call New Probate.Common.Person With {.cReference = i, .pType = p(0), .pPosition = p(1), .firstName = p(2).Split(" "c)(0), .lastName = p(2).Split(" "c)(1)}.Save()
                Next
        End Select
        Dim target As String = Path.Combine(Folder, "out.docx")
        ' Each field sits in its own paragraph, so two fields give two "|"-joined segments.
        Merge(theCase, Make(Path.Combine(Folder, "t.docx"), String.Concat(fields.Split(" "c).Select(Function(f) P(FT(f))))), target)
        Assert.Equal(expected, DocText(target))
    End Sub

    <Fact>
    Public Sub Merge_RangesFormatsDocVariablesAndCleanup()
        Dim theCase As TLCase = NewCase("CT", "Family Law")
        AddPeople(theCase)
        ' Children are marked with flagSpecial before the merge so the Children range repeats for
        ' both.
        For Each child As Divorce.Common.Child In Divorce.Common.Child.GetChildren(theCase.index)
            child.flagSpecial = True   ' chosen for the document
            child.Save()
        Next
        Dim target As String = Path.Combine(Folder, "out.docx")
        ' the Plaintiffs range is merged with the case's plaintiffs: none, so it leaves nothing
        Dim row As String = "<w:tr><w:tc>" & P(MF("RangeStart:Children") & MF("firstName")) & "</w:tc><w:tc>" & P(MF("lastName") & MF("RangeEnd:Children")) & "</w:tc></w:tr>"
        Merge(theCase, Make(Path.Combine(Folder, "t.docx"),
            P(FT("CASE1_DOCK_1", "<w:format w:val=""UPPERCASE""/>")) &
            P(FT("CASE1_DOM_1", "<w:type w:val=""date""/><w:format w:val=""MMMM d, yyyy""/>"), Fld("DOCVARIABLE CASE1_DOM_1", "x")) &
            P(Fld("MERGEFIELD Court", "Superior"), MF("Unknown")) &
            P(MF("RangeStart:Plaintiffs") & MF("fullName") & MF("RangeEnd:Plaintiffs")) &
            "<w:tbl>" & row & "</w:tbl><w:p/>"), target)

        ' The expected text is five U+2002 characters.
        Dim blank As String = StrDup(5, ChrW(&H2002))
        ' Segments in order: the uppercased docket, the date field and its DOCVARIABLE copy, the
        ' Court field's "Superior", the Unknown field's five characters, the empty Plaintiffs
        ' paragraph, four cell paragraphs, and the closing empty paragraph after the table.
        Assert.Equal("D-17|January 2, 2020 January 2, 2020|Superior " & blank & "||Ann|Alpha|Bob|Beta|", DocText(target))
        Dim docXml As String = Xml(target)
        Assert.DoesNotContain("MERGEFIELD", docXml)
        Assert.DoesNotContain("DOCVARIABLE", docXml)
        ' Each "FORMTEXT" removed shortens the XML by 8 characters, so the length difference
        ' divided by 8 counts occurrences; 40 characters would mean 5.
        Assert.Equal(5, (docXml.Length - docXml.Replace("FORMTEXT", "").Length) \ 8)
    End Sub

    <Fact>
    Public Sub Spreadsheet_NamedRangesAndTheirNumberedCopiesFilled_SavedAsXlsm()
        ' Docket "4567" has no leading zero, while division "0123" does. This contrasts the number
        ' and text cases.
        Dim theCase As TLCase = NewCase("MA", "Divorce and Family Law")
        theCase.docketNo = "4567"
        theCase.division = "0123"
        theCase.Save()
        ' The target is named out.xls, yet the result is read from out.xlsm: the merge writes the
        ' macro-enabled extension.
        Merge(theCase, Workbook("CaseDocket", "CaseDocket1", "CaseDocket20", "CaseDivision"), Path.Combine(Folder, "out.xls"))

        Using book As SpreadsheetDocument = SpreadsheetDocument.Open(Path.Combine(Folder, "out.xlsm"), False)
            Assert.Equal(DocumentFormat.OpenXml.SpreadsheetDocumentType.MacroEnabledWorkbook, book.DocumentType)
        End Using
        ' text (t="inlineStr") or a number: the copies are always text, a leading zero keeps a number text
        Assert.Equal({"A1=4567", "A2=t:4567", "A3=t:4567", "A4=t:0123"}, Cells())
    End Sub

    ''' <summary>A spreadsheet drop-down keeps its choice, 1 for the first, in its linked cell: a single party's or child's gender "0" is the second.</summary>
    <Theory>
    <InlineData("MA", "General Litigation", "PG")>
    <InlineData("RI", "Family Law", "CHGEN")>
    Public Sub Spreadsheet_DropDownCellsAndTheirCopiesTakeTheChoice(state As String, aop As String, cell As String)
        ' One selected party or child with gender "0" is enough for the drop-down cell and its
        ' numbered copy.
        Dim theCase As TLCase = NewCase(state, aop)
        If state = "MA" Then
            Call New GenLit.MA.Person With {.cReference = CStr(theCase.index), .glType = "Plaintiff", .glSelected = True, .gender = "0"}.Save()
        Else
            Call New Divorce.Common.Child With {.caseReference = theCase.index, .flagSpecial = True, .gender = "0"}.Save()
        End If
        ' The names are the cell and the cell with "1" appended, standing for A1 and A2.
        Merge(theCase, Workbook(cell, cell & "1"), Path.Combine(Folder, "out.xls"))
        Assert.Equal({"A1=2", "A2=t:2"}, Cells())
    End Sub

    ''' <summary>A family case's child cells: the name forms and the birth year are written into the workbook.</summary>
    <Theory>
    <InlineData("CT")>
    <InlineData("FL")>
    Public Sub Spreadsheet_FamilyChildCells_NameFormsAndBirthYear(state As String)
        Dim theCase As TLCase = NewCase(state, "Family Law")
        ' Middle name "Bea" shows as the initial "B." in FMIL and in full in NLFM. dob 2010-03-04
        ' gives the number 2010.
        Call New Divorce.Common.Child With {.caseReference = theCase.index, .flagSpecial = True, .firstName = "Ann", .middleName = "Bea", .lastName = "Alpha", .dob = "2010-03-04"}.Save()
        Merge(theCase, Workbook("CH1_FMIL_1", "CH1_NLFM_1", "CH1_DOBY_1"), Path.Combine(Folder, "out.xls"))
        Assert.Equal({"A1=t:Ann B. Alpha", "A2=t:Alpha, Ann Bea", "A3=2010"}, Cells())
    End Sub

    ''' <summary>A plaintiff (petitioner) who is the parent of two children is numbered once among the parents.</summary>
    <Theory>
    <InlineData("CT", "Plaintiff")>
    <InlineData("FL", "Petitioner")>
    Public Sub Spreadsheet_FamilyParentOfTwoChildren_NumberedOnce(state As String, position As String)
        Dim theCase As TLCase = NewCase(state, "Family Law")
        ' Both parents hold the same position, and each child links to both. PPE1 and PPE2 must
        ' still be Ann and Bob, not Ann twice.
        Dim mother As New Divorce.Common.Party With {.caseReference = theCase.index, .positionInCase = position, .firstName = "Ann", .lastName = "Alpha"}
        Dim father As New Divorce.Common.Party With {.caseReference = theCase.index, .positionInCase = position, .firstName = "Bob", .lastName = "Beta"}
        mother.Save()
        father.Save()
        For Each name As String In {"Cy", "Di"}
            Call New Divorce.Common.Child With {.caseReference = theCase.index, .flagSpecial = True, .firstName = name, .mRef = mother.id, .bfRef = father.id}.Save()
        Next
        Merge(theCase, Workbook("PPE1_NAME_1", "PPE2_NAME_1"), Path.Combine(Folder, "out.xls"))
        Assert.Equal({"A1=t:Ann Alpha", "A2=t:Bob Beta"}, Cells())
    End Sub

    ''' <summary>A family merge's ranges: the plaintiffs, a parent of two children once, and the common children of any age.</summary>
    <Theory>
    <InlineData("ME", "Family Matters")>
    <InlineData("SC", "Family Court")>
    <InlineData("VT", "Family Law")>
    Public Sub FamilyMerge_PlaintiffParentAndCommonChildRanges(state As String, aop As String)
        Dim theCase As TLCase = NewCase(state, aop)
        Dim parent As New Divorce.Common.Party With {.caseReference = theCase.index, .positionInCase = "Plaintiff", .firstName = "Ann", .lastName = "Alpha"}
        parent.Save()
        For Each dob As String In {"2015-03-04", "1995-03-04"}   ' a minor and an adult
            ' The last name is the birth year, so "Kid 2015" and "Kid 1995" show both the minor
            ' and the adult are in CommonChildren.
            Call New Divorce.Common.Child With {.caseReference = theCase.index, .flagSpecial = True, .CommonBirth = True, .mRef = parent.id, .firstName = "Kid", .lastName = dob.Substring(0, 4), .dob = dob}.Save()
        Next
        Dim target As String = Path.Combine(Folder, "out.docx")
        Merge(theCase, Make(Path.Combine(Folder, "t.docx"), Block("Plaintiffs", "fullName") & Block("ParentPlaintiffs", "fullName") & Block("CommonChildren", "fullName")), target)
        ' Expected paragraphs: Ann once as plaintiff, Ann once as parent although two children
        ' link to her, then both common children.
        Assert.Equal("Name: Ann Alpha;|Name: Ann Alpha;|Name: Kid 2015;Name: Kid 1995;", DocText(target))
    End Sub

    ''' <summary>A family spreadsheet: the second parent cell (PPE2) holds the second parent, a child's cells its last-first-middle name and birth year.</summary>
    <Theory>
    <InlineData("ME", "Family Matters")>
    <InlineData("SC", "Family Court")>
    <InlineData("VT", "Family Law")>
    Public Sub FamilySpreadsheet_ParentAndChildCells(state As String, aop As String)
        Dim theCase As TLCase = NewCase(state, aop)
        ' Two plaintiffs, Ann and Bea. PPE2 is expected to be Bea, the second.
        Dim parents = {"Ann", "Bea"}.Select(Function(n) New Divorce.Common.Party With {.caseReference = theCase.index, .positionInCase = "Plaintiff", .firstName = n, .lastName = "Alpha"}).ToList()
        parents.ForEach(Sub(p) p.Save())
        Call New Divorce.Common.Child With {.caseReference = theCase.index, .flagSpecial = True, .mRef = parents(0).id, .firstName = "Kid", .middleName = "Max", .lastName = "Cole", .dob = "2015-03-04"}.Save()
        ' Lu is born earlier, yet CH1 is expected to be Kid, the child saved first.
        Call New Divorce.Common.Child With {.caseReference = theCase.index, .flagSpecial = True, .mRef = parents(0).id, .bfRef = parents(1).id, .firstName = "Lu", .lastName = "Cole", .dob = "2012-03-04"}.Save()
        Merge(theCase, Workbook("PPE2_NAME_1", "CH1_NLFM_1", "CH1_DOBY_1"), Path.Combine(Folder, "out.xls"))
        Assert.Equal({"A1=t:Bea Alpha", "A2=t:Cole, Kid Max", "A3=2015"}, Cells())
    End Sub

    <Theory>
    <InlineData("NH", "Domestic Relations")>
    <InlineData("RI", "Family Law")>
    Public Sub NHDomestic_MarriageLengthInWholeYears(state As String, aop As String)
        ' The marriage began 30 months ago, i.e. 2.5 years, which the field shows in whole years
        ' as "2".
        Dim theCase As TLCase = NewCase(state, aop)
        theCase.dateOfMarriage = Date.Today.AddMonths(-30).ToString("yyyy-MM-dd")
        theCase.Save()
        Dim target As String = Path.Combine(Folder, "out.docx")
        Merge(theCase, Make(Path.Combine(Folder, "t.docx"), P(FT("MRLengthYears"))), target)
        Assert.Equal("2", DocText(target))
    End Sub

    ''' <summary>MA probate's DateCurrentDay is the day of the month, in a document and in a spreadsheet.</summary>
    <Fact>
    Public Sub MAProbate_DateCurrentDayIsTheDayOfTheMonth()
        Dim theCase As TLCase = NewCase("MA", "Probate Law")
        Dim target As String = Path.Combine(Folder, "out.docx")
        Merge(theCase, Make(Path.Combine(Folder, "t.docx"), P(FT("DateCurrentDay"))), target)
        Assert.Equal(CStr(Date.Today.Day), DocText(target))
        ' The same day must also reach a cell, written as a number without the "t:" mark.
        Merge(theCase, Workbook("DateCurrentDay"), Path.Combine(Folder, "out.xls"))
        Assert.Equal({"A1=" & Date.Today.Day}, Cells())
    End Sub

    ''' <summary>A macro workbook t.xls whose names stand for A1, A2, ... in turn.</summary>
    Private Function Workbook(ByVal ParamArray names As String()) As String
        ' Each call creates t.xls in Folder. It is given the .xls extension but the macro-enabled
        ' workbook type.
        Dim template As String = Path.Combine(Folder, "t.xls")
        Using book As SpreadsheetDocument = SpreadsheetDocument.Create(template, DocumentFormat.OpenXml.SpreadsheetDocumentType.MacroEnabledWorkbook)
            Dim part As WorkbookPart = book.AddWorkbookPart()
            Dim sheet As WorksheetPart = part.AddNewPart(Of WorksheetPart)()
            sheet.Worksheet = New S.Worksheet(New S.SheetData())
            ' Name i (from 0) points at Sheet1!$A$(i+1), so the first name is A1 and the fourth
            ' A4. The sheet data starts empty, so every cell read back was written by the merge.
            part.Workbook = New S.Workbook(New S.Sheets(New S.Sheet With {.Name = "Sheet1", .SheetId = 1, .Id = part.GetIdOfPart(sheet)}),
                                           New S.DefinedNames(names.Select(Function(n, i) New S.DefinedName("Sheet1!$A$" & (i + 1)) With {.Name = n})))
        End Using
        Return template
    End Function

    ''' <summary>The cells of the merged out.xlsm as "A1=value", "t:" before a text value.</summary>
    Private Function Cells() As String()
        Using book As SpreadsheetDocument = SpreadsheetDocument.Open(Path.Combine(Folder, "out.xlsm"), False)
            ' A cell with no DataType is read as a number. Any DataType, such as inline string,
            ' adds "t:". Single throws unless the workbook has exactly one worksheet.
            Return book.WorkbookPart.WorksheetParts.Single().Worksheet.Descendants(Of S.Cell).Select(Function(c) c.CellReference.Value & "=" & If(c.DataType Is Nothing, "", "t:") & c.InnerText).ToArray()
        End Using
    End Function

End Class
