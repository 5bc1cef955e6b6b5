Imports System.ComponentModel
Imports System.IO
Imports BranoBexDB
Imports BrimeVel
Imports DocumentFormat.OpenXml.Packaging
Imports Xunit

''' <summary>
''' The document windows as the user works them: case documents (party chooser, merge, the case
''' folder's files and favourites), blank and searched documents, letterhead, user templates.
''' </summary>
Public Class DocumentJobTests
    Inherits DocTestBase

    Private ReadOnly m_today As String = String.Format(" ({0}-{1}-{2})", Date.Today.Month, Date.Today.Day, Date.Today.Year)

    ''' <summary>An installed document: its DocumentInfo row and its template (Office Open XML, whatever the recorded type).</summary>
    Private Function Install(ByVal formType As String, ByVal name As String, ByVal body As String, Optional ByVal pc As Boolean = False) As Document
        Dim doc As New Document With {.state = "MA", .aop = "General Litigation", .formType = formType, .documentFileName = name, .fileType = "doc", .pc = pc}
        doc.SaveAsNew()
        Make(Path.Combine(BrimeVel.My.Settings.DocumentsPath, "MA", "General Litigation", formType, name & ".doc"), body)
        Return doc
    End Function

    Private Function CaseWithFolder() As TLCase
        Dim theCase As TLCase = NewCase("MA", "General Litigation")
        For Each n As String In {"Ann", "Bob"}
            Call New GenLit.MA.Person With {.cReference = CStr(theCase.index), .glType = "Plaintiff", .firstName = n, .lastName = "Alpha"}.Save()
        Next
        Directory.CreateDirectory(CaseFolder(theCase))
        Return theCase
    End Function

    Private Shared Function CaseFolder(ByVal theCase As TLCase) As String
        Return Path.Combine(BrimeVel.My.Settings.CasesPath, "MA", "General Litigation", CStr(theCase.index))
    End Function

    ''' <summary>The case documents window's Create for the named document.</summary>
    Private Shared Sub Create(ByVal docs As frmCaseDocs, ByVal name As String)
        docs.lstDocuments.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = name).Selected = True
        docs.btnCreateNewDoc.PerformClick()
    End Sub

    <Fact>
    Public Sub CaseDocument_FromTheCaseWindow_ChooserThenMerge_SavedDatedInTheCaseFolder()
        Dim theCase As TLCase = CaseWithFolder()
        Install("Pleadings", "Complaint", P(FT("CaseDocket")) & Block("Plaintiffs", "fml"), pc:=True)
        Using docs As New frmCaseDocs With {.Tag = theCase}
            docs.Show()
            Application.DoEvents()   ' Shown
            ' the chooser: Bob is taken out of the document
            WhenShown(Of dlgMAGenLit_PC)(Sub(dlg)
                                             dlg.lstDocumentParties.Items.Cast(Of ListViewItem).Single(Function(i) i.Text.Contains("Bob")).Selected = True
                                             dlg.btnExcludeSelected.PerformClick()
                                             dlg.btnContinue.PerformClick()
                                         End Sub)
            Create(docs, "Complaint")
            Dim saved As String = Path.Combine(CaseFolder(theCase), "Complaint" & m_today & ".docx")
            Assert.Equal("d-17|Name: Ann Alpha;", DocText(saved))
            Assert.Contains(Path.GetFileName(saved), docs.lstFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Contains(Messages, Function(m) m.StartsWith("Error Opening File"))   ' no word processor here
        End Using
    End Sub

    <Fact>
    Public Sub CaseFolder_OpenDropDeleteAndFavourites()
        Dim theCase As TLCase = CaseWithFolder()
        Install("Pleadings", "Complaint", P(FT("CaseDocket")))
        Dim saved As String = Path.Combine(CaseFolder(theCase), "a.docx")
        Make(saved, P(R("x")))
        Dim outside As String = Path.Combine(Folder, "dropped.txt")
        File.WriteAllText(outside, "x")
        Using docs As New frmCaseDocs With {.Tag = theCase}
            docs.Show()
            Application.DoEvents()   ' Shown
            docs.lstFiles.Items(0).Selected = True
            docs.btnOpenSaved.PerformClick()
            Assert.Contains(Messages, Function(m) m.StartsWith("Error Opening File"))
            Assert.True(File.Exists(saved))

            Call_(docs, "lstFiles_DragDrop", docs.lstFiles, New DragEventArgs(New DataObject(DataFormats.FileDrop, {outside}), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
            Assert.Equal({"a.docx", "dropped.txt"}, docs.lstFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
            docs.lstFiles.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "a.docx").Selected = True
            docs.btnDeleteFile.PerformClick()
            Assert.Equal({"dropped.txt"}, Directory.GetFiles(CaseFolder(theCase)).Select(Function(f) Path.GetFileName(f)))

            docs.lstDocuments.Items(0).Selected = True
            docs.btnFavorite.PerformClick()
            Assert.Equal("Complaint", CType(FavoriteDocs.GetFavorites("MA", "General Litigation")(0), Document).documentFileName)
            docs.btnRemoveFavorite.PerformClick()
            Assert.Empty(FavoriteDocs.GetFavorites("MA", "General Litigation"))
        End Using
    End Sub

    <Fact>
    Public Sub BlankDocument_FromBlankFormsAndSearch_MergeFieldsBecomeEmptyFormFields_LetterheadForCorrespondence()
        Install("Pleadings", "Motion", P(MF("CaseName"), FT("Court")))
        Install("Correspondence", "Letter", P(R("Dear Sir")))
        Dim letterhead As String = Make(Path.Combine(Folder, "letterhead.docx"), P(R("Lee and Lee, Boston")) & "<w:sectPr/>")
        Call New FirmInfo With {.name = "Lee and Lee", .webpage = letterhead}.Save()
        Dim made As New List(Of String)
        Dim open As Action(Of Form, ListView, Action, String) =
            Sub(window, list, create, name)
                WhenShown(Of dlgOpenBlankDoc)(Sub(d) d.linkOpenTemp.PerformClick())   ' view only: a read-only copy in Temp
                window.Show()
                Application.DoEvents()
                list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
                create()
                made.Add(Directory.GetFiles(Path.GetTempPath(), name & m_today & "*.docx").OrderBy(Function(f) File.GetLastWriteTime(f)).Last())
            End Sub
        Try
            Using blank As New frmBlankDocs With {.Tag = New AOPInfo("MA", "General Litigation")}
                open(blank, blank.lstDocuments, Sub() blank.btnOpenBlankDoc.PerformClick(), "Motion")
                blank.cmbDocCategory.SelectedItem = "Correspondence"
                open(blank, blank.lstDocuments, Sub() blank.btnOpenBlankDoc.PerformClick(), "Letter")
            End Using
            Using search As New frmSearchDocs
                open(search, search.lstDocuments, Sub() search.btnOpenBlankDocument.PerformClick(), "Motion")
            End Using

            Dim blankText As String = StrDup(5, ChrW(&H2002)) & " -"
            Assert.Equal({blankText, "Lee and Lee, Boston|Dear Sir", blankText}, made.Select(Function(f) DocText(f)))
            Assert.DoesNotContain("MERGEFIELD", Xml(made(2)))
            Assert.True(New FileInfo(made(0)).IsReadOnly)
        Finally
            For Each f As String In made
                File.SetAttributes(f, FileAttributes.Normal)
                File.Delete(f)
            Next
        End Try
    End Sub

End Class
