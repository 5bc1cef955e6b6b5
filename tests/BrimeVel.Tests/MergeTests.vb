Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports BrimeVel
Imports DocumentFormat.OpenXml.Packaging
Imports Xunit
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>Word templates made in code: legacy form fields, merge fields and ranges as the merge modules read them.</summary>
Friend Module Docx
    Friend Function Fld(ByVal instr As String, ByVal result As String, Optional ByVal ffData As String = "") As String
        Return "<w:r><w:fldChar w:fldCharType=""begin"">" & ffData & "</w:fldChar></w:r><w:r><w:instrText xml:space=""preserve""> " & instr & " </w:instrText></w:r>" &
               "<w:r><w:fldChar w:fldCharType=""separate""/></w:r><w:r><w:t>" & result & "</w:t></w:r><w:r><w:fldChar w:fldCharType=""end""/></w:r>"
    End Function

    ''' <summary>A text form field; textInput holds its type, format or length.</summary>
    Friend Function FT(ByVal name As String, Optional ByVal textInput As String = "") As String
        Return Fld("FORMTEXT", "-", "<w:ffData><w:name w:val=""" & name & """/><w:enabled/><w:textInput>" & textInput & "</w:textInput></w:ffData>")
    End Function

    Friend Function MF(ByVal name As String) As String
        Return Fld("MERGEFIELD " & name & " \* MERGEFORMAT", "«" & name & "»")
    End Function

    Friend Function P(ByVal ParamArray parts As String()) As String
        Return "<w:p>" & String.Join("<w:r><w:t xml:space=""preserve""> </w:t></w:r>", parts) & "</w:p>"
    End Function

    ''' <summary>A range in one paragraph: "«RangeStart:X»Name: «field»;«RangeEnd:X»".</summary>
    Friend Function Block(ByVal name As String, ByVal field As String) As String
        Return "<w:p>" & MF("RangeStart:" & name) & "<w:r><w:t xml:space=""preserve"">Name: </w:t></w:r>" & MF(field) & "<w:r><w:t>;</w:t></w:r>" & MF("RangeEnd:" & name) & "</w:p>"
    End Function

    Friend Function Make(ByVal file As String, ByVal body As String) As String
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using doc As WordprocessingDocument = WordprocessingDocument.Create(file, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            doc.AddMainDocumentPart().Document = New W.Document("<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" & body & "</w:body></w:document>")
        End Using
        Return file
    End Function

    ''' <summary>The document's paragraphs' text, joined with "|".</summary>
    Friend Function DocText(ByVal file As String) As String
        Using doc As WordprocessingDocument = WordprocessingDocument.Open(file, False)
            Return String.Join("|", doc.MainDocumentPart.Document.Body.Descendants(Of W.Paragraph).Select(Function(p) String.Concat(p.Descendants(Of W.Text).Select(Function(t) t.Text))))
        End Using
    End Function

    Friend Function Xml(ByVal file As String) As String
        Using doc As WordprocessingDocument = WordprocessingDocument.Open(file, False)
            Return doc.MainDocumentPart.Document.OuterXml
        End Using
    End Function

    ''' <summary>Runs act on the next shown form of type T (a modal dialog opened by the code under test).</summary>
    Friend Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                 If f Is Nothing Then Return
                                 tmr.Stop()
                                 act(f)
                             End Sub
        tmr.Start()
    End Sub

    Friend Function Call_(ByVal o As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Function
End Module

''' <summary>
''' A database, template and case folders of the test's own, the program's settings pointed at them,
''' message boxes answered (and recorded), and the licence check of an unlicensed first run (trial).
''' </summary>
Public MustInherit Class DocTestBase
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "docs-" & Guid.NewGuid.ToString("N"))
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly m_settings As Object() = {BrimeVel.My.Settings.DocumentsPath, BrimeVel.My.Settings.CasesPath, BrimeVel.My.Settings.showMessages}

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        TL2Database.OpenDatabase(Path.Combine(Folder, "branobex.mdb"))
        BrimeVel.My.Settings.DocumentsPath = Path.Combine(Folder, "Docs")
        BrimeVel.My.Settings.CasesPath = Path.Combine(Folder, "Cases")
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i)
                                                             SyncLock Messages
                                                                 Messages.Add(c & ": " & t)
                                                             End SyncLock
                                                             Return If(b = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK)
                                                         End Function
        WhenShown(Of dlgActivate)(Sub(d) d.Close())   ' Continue Trial
        Using main As New frmMain
            Call_(main, "CheckLicenseStatus")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Nothing
        BrimeVel.My.Settings.DocumentsPath = CStr(m_settings(0))
        BrimeVel.My.Settings.CasesPath = CStr(m_settings(1))
        BrimeVel.My.Settings.showMessages = CBool(m_settings(2))
        TL2Database.ForceCloseDatabase()
        For Each f As String In Directory.GetFiles(Folder, "*", SearchOption.AllDirectories)
            File.SetAttributes(f, FileAttributes.Normal)
        Next
        Directory.Delete(Folder, True)
    End Sub

    Protected Function NewCase(ByVal state As String, ByVal aop As String) As TLCase
        Dim c As New TLCase With {.caseName = "Doe v. Roe", .state = state, .aop = aop, .docketNo = "d-17", .county = "Suffolk", .dateOfMarriage = "2020-01-02"}
        c.Save()
        Return c
    End Function

    ''' <summary>dlgMergeDocument's job for a case: the template merged into target.</summary>
    Protected Sub Merge(ByVal theCase As TLCase, ByVal template As String, ByVal target As String, Optional ByVal formType As String = "Forms")
        Using dlg As New dlgMergeDocument, limit As New System.Windows.Forms.Timer With {.Interval = 60000}
            AddHandler limit.Tick, Sub() dlg.Close()   ' a merge error leaves the dialog open under Mono
            limit.Start()
            dlg.SetInfo(New Document With {.state = theCase.state, .aop = theCase.aop, .documentFileName = "Doc", .fileType = Path.GetExtension(template).Substring(1), .formType = formType}, theCase, template, target)
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
        End Using
    End Sub
End Class

''' <summary>The merge: each state's and area's module through dlgMergeDocument, and the rules of the merge.</summary>
Public Class MergeTests
    Inherits DocTestBase

    ''' <summary>Two people of the kind the module repeats in its range (for workers' compensation, the case's employee).</summary>
    Friend Shared Sub AddPeople(ByVal c As TLCase)
        For Each n As String() In {"Ann Alpha", "Bob Beta"}.Select(Function(x) x.Split(" "c))
            Select Case c.aop
                Case "Corporate Filings" : Call New Corporate.MA.Party With {.cRef = c.index, .coType = "President", .fullName = n(0) & " " & n(1)}.Save()
                Case "Criminal Law" : Call New Criminal.MA.Person With {.cRef = CStr(c.index), .pType = "Defendant", .firstName = n(0), .lastName = n(1), .pSelected = True}.Save()
                Case "General Litigation" : Call New GenLit.MA.Person With {.cReference = CStr(c.index), .glType = "Plaintiff", .firstName = n(0), .lastName = n(1), .glSelected = True}.Save()
                Case "Personal Injury" : Call New PersonalInjury.MA.Person With {.cReference = c.index, .pType = "Plaintiff", .firstName = n(0), .lastName = n(1), .pSelected = True}.Save()
                Case "Probate Law" : Call New Probate.Common.Person With {.cReference = c.index, .pType = "Executor", .pPosition = "P", .firstName = n(0), .lastName = n(1)}.Save()
                Case "Real Estate" : Call New RealEstate.Common.Person With {.cReference = CStr(c.index), .reType = "Purchaser", .firstName = n(0), .lastName = n(1), .reSelected = True}.Save()
                Case "Workers Compensation"
                    Dim employee As New WorkersComp.MA.Employee With {.firstName = n(0), .lastName = n(1), .awwActual = "False"}
                    Dim employer As New WorkersComp.MA.Employer With {.name = "Acme", .selfInsured = "0"}   ' as the case wizard saves them
                    employee.Save()
                    employer.Save()
                    c.eReference = CStr(employee.id)
                    c.rReference = CStr(employer.id)
                    c.Save()
                    Return
                Case Else : Call New Divorce.Common.Child With {.caseReference = c.index, .firstName = n(0), .lastName = n(1), .flagSpecial = True}.Save()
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
    Public Sub CaseDocument_EachModuleFillsTheCaseFieldAndOneBlockPerParty(state As String, aop As String, caseField As String, range As String, nameField As String)
        Dim theCase As TLCase = NewCase(state, aop)
        AddPeople(theCase)
        Dim target As String = Path.Combine(Folder, "out.docx")
        Merge(theCase, Make(Path.Combine(Folder, "t.docx"), P(FT(caseField)) & If(range Is Nothing, "", Block(range, nameField))), target)

        Dim expected As String = If(caseField = "CaseName", "Doe v. Roe", If(range Is Nothing, "Ann Alpha", "d-17")) & If(range Is Nothing, "", "|Name: Ann Alpha;Name: Bob Beta;")
        Assert.Equal(expected, DocText(target))
    End Sub

End Class
