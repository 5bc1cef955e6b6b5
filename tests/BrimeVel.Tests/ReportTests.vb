Imports System.IO
Imports BranoBexDB
Imports BrimeVel
Imports Xunit

''' <summary>
''' The print jobs: each through the program's own dialog or window up to its print preview, on a
''' database of the test's own; the assertions read the text of the pages the preview shows.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folder, named with a fresh GUID, so runs never
    ''' share a database file.
    ''' </summary>
    Private ReadOnly m_folder As String = Path.Combine(Path.GetTempPath(), "rpt-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(m_folder)
        ' An empty file is written at the database path before it is opened, so every test starts
        ' from a file of its own and sees only the records it saves itself.
        File.WriteAllBytes(Path.Combine(m_folder, "branobex.mdb"), {})
        TL2Database.OpenDatabase(Path.Combine(m_folder, "branobex.mdb"))
    End Sub

    ''' <summary>
    ''' The database is closed before the folder is deleted, because the recursive delete has to
    ''' remove the database file as well.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        TL2Database.ForceCloseDatabase()
        Directory.Delete(m_folder, True)
    End Sub

    ''' <summary>Runs open, which opens the print preview, and returns the text of the pages it shows.</summary>
    Private Shared Function PreviewText(ByVal open As Action) As String
        ' Stays Nothing if open never brings up a print preview, so a missing preview shows up as
        ' failed assertions on the returned text.
        Dim text As String = Nothing
        ' The handler is registered before open runs because open blocks in a modal ShowDialog,
        ' and the preview appears while that call is still waiting.
        WhenShown(Of frmPrintPreview)(Sub(p)
                                          ' Each page's text is joined with vbLf, so the
                                          ' assertions can match page and line breaks with "\n" or
                                          ' vbLf.
                                          text = String.Join(vbLf, p.MyPrintControl.PrintingSystem.Pages.Select(Function(pg) pg.GetText()))
                                          ' Closing the preview lets the modal calls inside open
                                          ' return, so control comes back here with the text
                                          ' filled in.
                                          p.Close()
                                      End Sub)
        open()
        Return text
    End Function

    ''' <summary>Shows dlg, runs act on it once it is shown, then closes it.</summary>
    Private Shared Sub ShowAnd(Of T As Form)(ByVal dlg As T, ByVal act As Action(Of T))
        ' Holds any exception from act, so the dialog is still closed and ShowDialog still returns
        ' even when act fails.
        Dim failure As Exception = Nothing
        WhenShown(Of T)(Sub(d)
                            Try
                                act(d)
                            Catch ex As Exception
                                failure = ex
                            End Try
                            ' Runs whether or not act threw; an open dialog would keep ShowDialog
                            ' waiting.
                            d.Close()
                        End Sub)
        dlg.ShowDialog()
        ' The failure is rethrown only after the modal loop has ended, so the test fails instead
        ' of hanging.
        If failure IsNot Nothing Then Throw failure
    End Sub

    <Fact>
    Public Sub CaseList_Preview_GroupedByStateAndSortedAsChosen()
        ' Its bboNum "555" is the aReference given to the first three cases, which is how "Ann
        ' Lee" reaches the printed list.
        Call New Attorney With {.fullName = "Ann Lee", .bboNum = "555"}.Save()
        For Each n As String In {"MA Adams", "NH Baker", "MA Cole"}
            ' "MA Adams" splits into state "MA" and case name "Adams".
            Call New TLCase With {.state = n.Split(" "c)(0), .caseName = n.Split(" "c)(1), .aop = "Real Estate", .aReference = "555"}.Save()
        Next
        ' An inactive, closed case, which is listed only because Include is set to All; its close
        ' date is asserted below.
        Call New TLCase With {.state = "NH", .caseName = "Dunn", .active = False, .close_date = "5/1/2024"}.Save()
        Dim text As String
        ' Descending order puts Cole before Adams under MA, and Dunn before Baker under NH.
        Using dlg As New dlgPrintCases With {.m_caseSortOrder = SortOrder.Descending}
            dlg.RadioGroupInclude.SelectedIndex = 2 ' All
            dlg.RadioGroupGroupBy.SelectedIndex = 0 ' State
            text = PreviewText(Sub() ShowAnd(dlg, Sub(d) d.btnPrintPreview.PerformClick()))
        End Using
        ' by state, then by case name descending
        Assert.Matches("(?s)^Cases\nMA\nCole.*Adams.*\nNH\nDunn.*Baker", text)
        Assert.Contains("Ann Lee", text)
        Assert.Contains("5/1/2024", text)
    End Sub

    ''' <summary>The records of a case of the area, as its wizard saves them; returns the texts the details must show.</summary>
    Private Shared Function AddRecords(ByVal c As TLCase) As String()
        ' For example, state "MA" with aop "Probate Law" gives "MA-Probate", so cases that share
        ' an area but differ in state get distinct names.
        Dim name As String = c.state & "-" & c.aop.Split(" "c)(0)
        ' Probate, General Litigation and Personal Injury fall through to the final Return; any
        ' area not listed, such as "Domestic Relations" or "Family Law", takes Case Else.
        Select Case c.aop
            Case "Probate Law"
                Call New Probate.Common.Person With {.cReference = c.index, .pType = "Executor", .firstName = "Ed", .lastName = name}.Save()
            Case "Corporate Filings"
                Dim corp As New Corporate.MA.Corporation With {.corporateName = "Acme Widgets"}
                corp.Save()
                ' The reference is only set on c in memory; the caller saves c a second time so
                ' that it is stored.
                c.cReference = CStr(corp.id)
                Call New Corporate.MA.Party With {.cRef = c.index, .coType = "President", .fullName = "Ed " & name}.Save()
                Return {"Acme Widgets", "Ed " & name}
            Case "General Litigation"
                Call New GenLit.MA.Person With {.cReference = CStr(c.index), .glType = "Plaintiff", .firstName = "Ed", .lastName = name}.Save()
            Case "Personal Injury"
                Call New PersonalInjury.MA.Person With {.cReference = c.index, .pType = "Plaintiff", .firstName = "Ed", .lastName = name}.Save()
            Case "Real Estate"
                Call New RealEstate.Common.Deed With {.case_id = c.index, .purchase_price = "$250,000"}.Save()
                Dim lot As New RealEstate.Common.PropertyInfo With {.name = "Lot 7"}
                lot.Save()
                c.pReference = CStr(lot.id)
                Call New RealEstate.Common.Money With {.case_id = c.index, .reType = "Mortgage", .holder_name = "First Bank"}.Save()
                Call New RealEstate.Common.Person With {.cReference = CStr(c.index), .reType = "Seller", .firstName = "Ed", .lastName = name}.Save()
                Return {"$250,000", "Lot 7", "First Bank", "Ed " & name}
            Case "Criminal Law"
                For Each role As String In {"Plaintiff", "Witness", "Defendant", "Child"}
                    Call New Criminal.MA.Person With {.cRef = CStr(c.index), .pType = role, .firstName = role, .lastName = name}.Save()
                Next
                ' Plaintiffs and children are expected under a heading followed by a "Name:"
                ' label, while witnesses and defendants are checked by name alone.
                Return {"Plaintiffs" & vbLf & "Name:" & vbLf & "Plaintiff " & name, "Witness " & name, "Defendant " & name, "Children" & vbLf & "Name:" & vbLf & "Child " & name}
            Case "Workers Compensation"
                ' the wizard saves every record and sets each reference: d, e, r, j, c, m, t, i, v
                Dim records As Object() = {New WorkersComp.MA.DIA With {.num = "DIA-77"}, New WorkersComp.MA.Employee With {.firstName = "Ed", .lastName = name},
                    New WorkersComp.MA.Employer With {.name = "Acme Mills"}, New WorkersComp.MA.Injury, New WorkersComp.MA.Insurer With {.name = "Bay Mutual"},
                    New WorkersComp.MA.MedicalTreatment With {.name = "Mercy Clinic"}, New WorkersComp.MA.ThirdParty, New WorkersComp.MA.ThirdPartyInsurer, New WorkersComp.MA.VocationalRehabilitation}
                For i As Integer = 0 To records.Length - 1
                    records(i).Save()
                    ' The character at i names the reference property. For example, i = 0 sets
                    ' dReference to the DIA's id, and i = 2 sets rReference to the employer's id.
                    ' The records are held as Object, so Save, id and the property are all
                    ' resolved at run time.
                    CallByName(c, "dercjmtiv"(i) & "Reference", CallType.Let, CStr(records(i).id))
                Next
                ' Only the five records that were given a name or number are expected in the text.
                Return {"DIA-77", "Ed " & name, "Acme Mills", "Bay Mutual", "Mercy Clinic"}
            Case Else
                Call New Divorce.Common.Party With {.caseReference = c.index, .positionInCase = "Plaintiff", .firstName = "Ed", .lastName = name}.Save()
                Call New Divorce.Common.Child With {.caseReference = c.index, .firstName = "Kid", .lastName = name}.Save()
                Return {"Ed " & name, "Kid " & name}
        End Select
        ' Reached by the three areas whose records are a single person named Ed.
        Return {"Ed " & name}
    End Function

    <Theory>
    <InlineData("MA|Divorce and Family Law;NH|Domestic Relations;RI|Family Law;FL|Family Law")>
    <InlineData("MA|Probate Law;RI|Probate Law;MA|Corporate Filings;MA|General Litigation")>
    <InlineData("MA|Personal Injury;MA|Real Estate;MA|Criminal Law;MA|Workers Compensation")>
    Public Sub CaseDetails_Preview_EachSelectedCaseWithItsRecords(ByVal cases As String)
        Dim expected As New List(Of String)
        ' "MA|Probate Law" becomes {"MA", "Probate Law"}.
        For Each stateAop As String() In cases.Split(";"c).Select(Function(x) x.Split("|"c))
            Dim c As New TLCase With {.state = stateAop(0), .aop = stateAop(1), .caseName = stateAop(0) & " " & stateAop(1) & " case", .docketNo = "D-" & stateAop(0)}
            ' The first save gives c the index that AddRecords writes into each record; the second
            ' stores the references that AddRecords set on c.
            c.Save()
            expected.AddRange(AddRecords(c))
            c.Save()
            ' The report prints the "Case Name:" label on its own line, directly above the name.
            expected.Add("Case Name:" & vbLf & c.caseName)
        Next
        Dim text As String
        Using nav As New frmNav
            text = PreviewText(Sub() ShowAnd(nav, Sub(d)
                                                     ' Every listed case is selected, so the print covers
                                                     ' all four cases of the InlineData row.
                                                     For Each item As ListViewItem In d.lstCases.Items
                                                         item.Selected = True
                                                     Next
                                                     d.mnuPrintSelectedCase.PerformClick()
                                                 End Sub))
        End Using
        For Each e As String In expected
            Assert.Contains(e, text)
        Next
        ' each case's pages are numbered on their own
        Assert.Equal(cases.Split(";"c).Length, text.Split(vbLf).Count(Function(l) l.StartsWith("Page 1 of ")))
    End Sub

    <Fact>
    Public Sub CaseNotes_Preview_ShowsTheNotes()
        ' The notes keep vbCrLf inside the page text, unlike the vbLf used to join pages, so the
        ' assertion looks for the CrLf pair.
        Dim c As New TLCase With {.caseName = "Notes", .notes = "Called the client." & vbCrLf & "Filed the motion."}
        c.Save()
        Dim text As String
        ' The dialog receives its case through Tag; dlgDocMessage below receives its Document the
        ' same way.
        Using dlg As New dlgCaseNotes With {.Tag = c}
            text = PreviewText(Sub() ShowAnd(dlg, Sub(d) d.BarButtonPrintPreview.PerformClick()))
        End Using
        Assert.Contains("Called the client." & vbCrLf & "Filed the motion.", text)
    End Sub

    <Fact>
    Public Sub DocMessage_Preview_ShowsTheMessage()
        Dim text As String
        Using dlg As New dlgDocMessage With {.Tag = New Document With {.message = "Sign page 3 before filing."}}
            text = PreviewText(Sub() ShowAnd(dlg, Sub(d) d.btnPrintPreview.PerformClick()))
        End Using
        Assert.Contains("Sign page 3 before filing.", text)
    End Sub

    <Fact>
    Public Sub SearchDocuments_PrintList_ShowsTheListedDocuments()
        For Each n As String In {"Motion to Dismiss", "Complaint"}
            ' Both documents share state, area and form type, so only the search text can separate
            ' them in the printed list.
            Call New Document With {.state = "MA", .aop = "General Litigation", .formType = "Pleadings", .documentFileName = n, .fileType = "docx"}.SaveAsNew()
        Next
        Dim text As String
        Using f As New frmSearchDocs
            text = PreviewText(Sub() ShowAnd(f, Sub(d)
                                                   ' "Motion" matches only the first file name, so the
                                                   ' printed list holds one document and "Complaint"
                                                   ' must be absent.
                                                   d.txtSearch.Text = "Motion"
                                                   d.btnPrintDocList.PerformClick()
                                               End Sub))
        End Using
        ' the list as shown, filtered by the search text
        Assert.Contains("Motion to Dismiss" & vbLf & "Pleadings" & vbLf & "MA" & vbLf & "General Litigation", text)
        Assert.DoesNotContain("Complaint", text)
    End Sub

End Class
