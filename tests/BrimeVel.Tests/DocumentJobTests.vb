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

    ''' <summary>
    ''' The date suffix that saved documents carry: a leading space, then month-day-year in
    ''' parentheses. Month and day are not zero-padded, and the year has four digits.
    ''' </summary>
    Private ReadOnly m_today As String = String.Format(" ({0}-{1}-{2})", Date.Today.Month, Date.Today.Day, Date.Today.Year)

    ''' <summary>
    ''' Installs a document for MA General Litigation as a .doc. The pc flag decides whether it
    ''' takes the party chooser.
    ''' </summary>
    Private Shared Function Install(ByVal formType As String, ByVal name As String, ByVal body As String, Optional ByVal pc As Boolean = False) As Document
        Return DocTestBase.Install(New Document With {.state = "MA", .aop = "General Litigation", .formType = formType, .documentFileName = name, .fileType = "doc", .pc = pc}, body)
    End Function

    ''' <summary>
    ''' Two plaintiffs with the same last name let the chooser test exclude one of them. The case
    ''' folder is created so saved documents have somewhere to go.
    ''' </summary>
    Private Function CaseWithFolder() As TLCase
        Dim theCase As TLCase = NewCase("MA", "General Litigation")
        For Each n As String In {"Ann", "Bob"}
            Call New GenLit.MA.Person With {.cReference = CStr(theCase.index), .glType = "Plaintiff", .firstName = n, .lastName = "Alpha"}.Save()
        Next
        Directory.CreateDirectory(CaseFolder(theCase))
        Return theCase
    End Function

    <Fact>
    Public Sub CaseDocument_FromTheCaseWindow_ChooserThenMerge_SavedDatedInTheCaseFolder()
        Dim theCase As TLCase = CaseWithFolder()
        ' pc:=True makes creating the Complaint open the party chooser first.
        Install("Pleadings", "Complaint", P(FT("CaseDocket")) & Block("Plaintiffs", "fml"), pc:=True)
        Using docs As New frmCaseDocs With {.Tag = theCase}
            docs.Show()
            ' Show only queues the Shown event. DoEvents runs it before the test clicks anything.
            Application.DoEvents()   ' Shown
            ' the chooser: Bob is taken out of the document
            WhenShown(Of dlgMAGenLit_PC)(Sub(dlg)
                                             ' Exactly one listed party contains "Bob". That party
                                             ' is excluded before Continue.
                                             dlg.lstDocumentParties.Items.Cast(Of ListViewItem).Single(Function(i) i.Text.Contains("Bob")).Selected = True
                                             dlg.btnExcludeSelected.PerformClick()
                                             dlg.btnContinue.PerformClick()
                                         End Sub)
            Create(docs, "Pleadings", "Complaint")
            Dim saved As String = Path.Combine(CaseFolder(theCase), "Complaint" & m_today & ".docx")
            ' Only the remaining plaintiff is expected in the merged text of the dated .docx.
            Assert.Equal("d-17|Name: Ann Alpha;", DocText(saved))
            ' The new file is also expected in the window's file list.
            Assert.Contains(Path.GetFileName(saved), docs.lstFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Contains(Messages, Function(m) m.StartsWith("Error Opening File"))   ' no word processor here
        End Using
    End Sub

    <Fact>
    Public Sub CaseFolder_OpenDropDeleteAndFavourites()
        Dim theCase As TLCase = CaseWithFolder()
        Install("Pleadings", "Complaint", P(FT("CaseDocket")))
        ' A file already in the case folder, for the open and delete steps.
        Dim saved As String = Path.Combine(CaseFolder(theCase), "a.docx")
        Make(saved, P(R("x")))
        ' This file lies outside the case folder, so dropping it must bring it in.
        Dim outside As String = Path.Combine(Folder, "dropped.txt")
        File.WriteAllText(outside, "x")
        Using docs As New frmCaseDocs With {.Tag = theCase}
            docs.Show()
            Application.DoEvents()   ' Shown
            ' Opening the saved file fails without a word processor, and the file must still exist
            ' afterwards.
            docs.lstFiles.Items(0).Selected = True
            docs.btnOpenSaved.PerformClick()
            Assert.Contains(Messages, Function(m) m.StartsWith("Error Opening File"))
            Assert.True(File.Exists(saved))

            ' The drop handler is called directly with a FileDrop data object holding the outside
            ' file. Key state and position are zero, and the effect is Copy.
            Run(docs, "lstFiles_DragDrop", docs.lstFiles, New DragEventArgs(New DataObject(DataFormats.FileDrop, {outside}), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
            ' The list is sorted before comparing, so the order the window shows does not matter.
            Assert.Equal({"a.docx", "dropped.txt"}, docs.lstFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
            docs.lstFiles.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "a.docx").Selected = True
            ' Deleting the selected file removes it from disk, not only from the list.
            docs.btnDeleteFile.PerformClick()
            Assert.Equal({"dropped.txt"}, Directory.GetFiles(CaseFolder(theCase)).Select(Function(f) Path.GetFileName(f)))

            ' The category is chosen first so the document list holds the Complaint.
            docs.cmbDocCategory.SelectedItem = "Pleadings"
            docs.lstDocuments.Items(0).Selected = True
            docs.btnFavorite.PerformClick()
            Assert.Equal("Complaint", CType(FavoriteDocs.GetFavorites("MA", "General Litigation")(0), Document).documentFileName)
            docs.btnRemoveFavorite.PerformClick()
            Assert.Empty(FavoriteDocs.GetFavorites("MA", "General Litigation"))
        End Using
    End Sub

    ''' <summary>Offline, a custom-folder case's window works in the local copy: up one folder, then the home button, lands back there (the network folder is away).</summary>
    <Fact>
    Public Sub CaseFolder_CustomFolderOffline_UpThenHomeGoesToTheLocalCopy()
        Dim theCase As TLCase = NewCase("MA", "General Litigation")
        ' custom1 points at a folder that is never created.
        theCase.custom1 = Path.Combine(Folder, "network")
        theCase.Save()
        ' The local copy for custom-folder cases is under the user's application data, in local,
        ' Custom, then the case index.
        Dim local As String = Path.Combine(FileIO.SpecialDirectories.CurrentUserApplicationData, "local", "Custom", CStr(theCase.index))
        Directory.CreateDirectory(local)
        ' WorkOffline is a shared setting, so the Finally block puts it back for later tests.
        BrimeVel.My.Settings.WorkOffline = True
        Try
            Using docs As New frmCaseDocs With {.Tag = theCase}
                docs.Show()
                Application.DoEvents()
                For Each b As DevExpress.XtraEditors.Controls.EditorButton In docs.txtAddress.Properties.Buttons   ' Up, then the home glyph
                    ' Each button's handler is called in the order the buttons are defined, with
                    ' that button in the event args.
                    Run(docs, "txtAddress_ButtonClick", docs.txtAddress, New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(b))
                Next
                ' The address is expected to end at the local copy, with no message box along the
                ' way.
                Assert.Equal(local, docs.txtAddress.Text)
                Assert.Empty(Messages)
            End Using
        Finally
            BrimeVel.My.Settings.WorkOffline = False
            ' The local copy lies outside the test folder, so it is removed here.
            Directory.Delete(local, True)
        End Try
    End Sub

    <Fact>
    Public Sub BlankDocument_FromBlankFormsAndSearch_MergeFieldsBecomeEmptyFormFields_LetterheadForCorrespondence()
        Install("Pleadings", "Motion", P(MF("CaseName"), FT("Court")))
        Install("Correspondence", "Letter", P(R("Dear Sir")))
        ' The letterhead .docx ends with a sectPr. The firm record's webpage field holds its path.
        Dim letterhead As String = Make(Path.Combine(Folder, "letterhead.docx"), P(R("Lee and Lee, Boston")) & "<w:sectPr/>")
        Call New FirmInfo With {.name = "Lee and Lee", .webpage = letterhead}.Save()
        Dim made As New List(Of String)
        ' For a named document: selects it, chooses the read-only Temp copy in the dialog, runs
        ' the create action, then records the file that was made.
        Dim open As Action(Of ListView, String, Action) =
            Sub(list, name, create)
                list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
                WhenShown(Of dlgOpenBlankDoc)(Sub(d) d.linkOpenTemp.PerformClick())   ' view only: a read-only copy in Temp
                create()
                ' Of the Temp files that match the name and date, the one written last is taken,
                ' so files left by earlier runs are skipped.
                made.Add(Directory.GetFiles(Path.GetTempPath(), name & m_today & "*.docx").OrderBy(Function(f) File.GetLastWriteTime(f)).Last())
            End Sub
        Try
            Using blank As New frmBlankDocs With {.Tag = New AOPInfo("MA", "General Litigation")}
                blank.Show()
                Application.DoEvents()
                ' Zip pairs each category with its document: Pleadings with Motion, Correspondence
                ' with Letter.
                For Each doc As String() In {"Pleadings", "Correspondence"}.Zip({"Motion", "Letter"}, Function(c, n) {c, n})
                    blank.cmbDocCategory.SelectedItem = doc(0)
                    open(blank.lstDocuments, doc(1), Sub() blank.btnOpenBlankDoc.PerformClick())
                Next
            End Using
            Using search As New frmSearchDocs
                search.Show()
                Application.DoEvents()
                ' The same Motion is opened again from the search window, which makes a third
                ' file.
                open(search.lstDocuments, "Motion", Sub() search.btnOpenBlankDocument.PerformClick())
            End Using

            ' The expected text of a Motion copy: five U+2002 characters, then a space and "-".
            Dim blankText As String = StrDup(5, ChrW(&H2002)) & " -"
            ' The files are checked in the order made: Motion, Letter, Motion. Only the
            ' Correspondence letter starts with the letterhead text.
            Assert.Equal({blankText, "Lee and Lee, Boston|Dear Sir", blankText}, made.Select(Function(f) DocText(f)))
            ' The copy made from the search window must contain no MERGEFIELD in its XML.
            Assert.DoesNotContain("MERGEFIELD", Xml(made(2)))
            ' The view-only copy is expected to be read-only.
            Assert.True(New FileInfo(made(0)).IsReadOnly)
        Finally
            ' The read-only attribute is cleared before each Delete.
            For Each f As String In made
                File.SetAttributes(f, FileAttributes.Normal)
                File.Delete(f)
            Next
        End Try
    End Sub

    ''' <summary>A file or folder dialog's (Mono's own form): the file name typed, then the button.</summary>
    Private Shared Sub InFileDialog(ByVal button As String, Optional ByVal fileName As String = Nothing)
        ' Handles a form shown with the "DialogForm" argument. It fills the first editable
        ' ComboBox, skipping DropDownList ones, then clicks the button with the given caption.
        WhenShown(Of Form)(Sub(d)
                               If fileName IsNot Nothing Then d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = fileName
                               d.Controls.OfType(Of Button).Single(Function(b) b.Text = button).PerformClick()
                           End Sub, "DialogForm")
    End Sub

    <Fact>
    Public Sub UserTemplates_NewFromASystemTemplate_CaseDocumentFromIt_ExportImportDelete()
        Dim theCase As TLCase = CaseWithFolder()
        Install("Pleadings", "Complaint", P(FT("CaseDocket")))
        ' The user template folder and the export go under My Documents, outside the test folder,
        ' so the Finally block removes them.
        Dim mine As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "BranoBex Document Software")
        Dim exported As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "Complaint (Customized).doc")
        Try
            Using ut As New frmUserTemplates
                ut.Show()
                Application.DoEvents()
                ' the only installed state, area and category come chosen; picking the document proposes the name
                WhenShown(Of dlgNewUserTemplate)(Sub(d)
                                                     d.lstDocuments.Items(0).Selected = True
                                                     Try
                                                         d.btnCreateTemplate.PerformClick()
                                                     Catch ex As Win32Exception   ' opening it in a word processor: the host's part, fails here
                                                     End Try
                                                     d.Close()
                                                 End Sub)
                ut.btnNewTemplate.PerformClick()
                ' A new template is stored under My Templates, then state, area of law and
                ' category, with "(Customized)" added to the name.
                Assert.True(File.Exists(Path.Combine(mine, "My Templates", "MA", "General Litigation", "Pleadings", "Complaint (Customized).doc")))

                Using docs As New frmCaseDocs With {.Tag = theCase}
                    docs.Show()
                    Application.DoEvents()
                    ' A case document is created from the user template, as from any installed
                    ' document.
                    Create(docs, "Pleadings", "Complaint (Customized)")
                End Using
                ' The saved file is a .docm that carries the date suffix.
                Using saved As WordprocessingDocument = WordprocessingDocument.Open(Path.Combine(CaseFolder(theCase), "Complaint (Customized)" & m_today & ".docm"), False)
                    ' The checks expect a macro-enabled document type. With the FORMTEXT
                    ' instruction text removed, its body text must equal "d-17".
                    Assert.Equal(DocumentFormat.OpenXml.WordprocessingDocumentType.MacroEnabledDocument, saved.DocumentType)
                    Assert.Equal("d-17", saved.MainDocumentPart.Document.Body.InnerText.Replace(" FORMTEXT ", ""))
                End Using

                ut.lstUserTemplates.Items(0).Selected = True
                ' The file dialog is answered with OK and no file name.
                InFileDialog("OK")   ' the folder offered: My Documents
                ut.btnExportTemplate.PerformClick()
                ' Export writes the template into My Documents under its customized name.
                Assert.True(File.Exists(exported))

                Dim lease As String = Make(Path.Combine(Folder, "Lease.doc"), P(R("x")))
                ' The Open dialog gets the lease's path. The import dialog then confirms the
                ' import.
                InFileDialog("Open", lease)
                WhenShown(Of dlgImportUserTemplate)(Sub(d) d.btnImportTemplate.PerformClick())
                ut.btnImportTemplate.PerformClick()
                Assert.True(File.Exists(Path.Combine(mine, "My Templates", "MA", "General Litigation", "Pleadings", "Lease.doc")))
                ' importing it again and declining the replace adds no record
                InFileDialog("Open", lease)
                WhenShown(Of dlgImportUserTemplate)(Sub(d)
                                                        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, c, b, i) DialogResult.No
                                                        d.btnImportTemplate.PerformClick()
                                                        d.Close()
                                                    End Sub)
                ut.btnImportTemplate.PerformClick()
                ' The two records are the customized Complaint and Lease. Declining the replace
                ' added no third record.
                Assert.Equal(2, UserTemplate.GetDocuments("", "", "").Count)

                ut.lstUserTemplates.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Lease").Selected = True
                WhenShown(Of dlgConfirmDelete)(Sub(d) d.btnDelete.PerformClick())
                ' The delete is confirmed in dlgConfirmDelete. It must remove the list item, the
                ' record and the file.
                ut.btnDeleteTemplate.PerformClick()
                Assert.Equal({"Complaint (Customized)"}, ut.lstUserTemplates.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                Assert.Equal({"Complaint (Customized)"}, UserTemplate.GetDocuments("", "", "").Cast(Of UserTemplate).Select(Function(t) t.documentFileName))
                Assert.False(File.Exists(Path.Combine(mine, "My Templates", "MA", "General Litigation", "Pleadings", "Lease.doc")))
            End Using
        Finally
            ' Removes every user template record, so no test that follows inherits them.
            For Each t As UserTemplate In UserTemplate.GetDocuments("", "", "")
                t.Delete()
            Next
            If Directory.Exists(mine) Then Directory.Delete(mine, True)
            File.Delete(exported)
        End Try
    End Sub

End Class
