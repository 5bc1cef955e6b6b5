' A modal progress dialog that builds one output file from a template on background workers and
' then closes itself. SetInfo stores the template, target path, document record and optional case,
' and the Shown handler then starts one of three BackgroundWorker runs: a full case merge when a
' case is given, or else a letterhead copy or a blank copy depending on the letterhead flag. Each
' run loads the template into the shared MergeUtils.docObject or MergeUtils.excelObject, fills or
' strips its fields, and saves to the destination path. Workers send status text to the title
' label through their ProgressChanged handlers. Each completion handler either rethrows the
' worker's error or sets DialogResult.OK and closes.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraEditors
Imports GemBox.Document
Imports GemBox.Spreadsheet
Imports BranoBexDB

Public Class dlgMergeDocument
    ''' <summary>
    ''' Document record for the template. Its fileType picks the Word or spreadsheet branch,
    ''' formType decides whether letterhead is added, and documentFileName selects the pre-trial
    ''' memo routine and appears in the unknown-type message.
    ''' </summary>
    Dim m_documentInfo As Document
    ''' <summary>
    ''' Case to merge. When Nothing, the dialog runs the letterhead or blank worker instead of the
    ''' merge worker. Its state and aop strings together choose the per-case merge routine.
    ''' </summary>
    Dim m_case As TLCase
    ''' <summary>
    ''' Output path. The spreadsheet branches rewrite it in place, appending m to a name ending in
    ''' .xls, so any later use in the same run sees the saved name.
    ''' </summary>
    Dim m_destinationFile As String
    Dim m_sourceFile As String
    ''' <summary>
    ''' Consulted only when there is no case, to choose between the letterhead and blank workers.
    ''' </summary>
    Dim m_useLetterhead As Boolean

    ''' <summary>
    ''' Must run before the dialog is shown, because the Shown handler and every worker read these
    ''' fields without checking them. The letterhead flag defaults to False, which yields a blank
    ''' copy when no case is supplied.
    ''' </summary>
    Public Sub SetInfo(theDocument As Document,
                       theCase As TLCase,
                       theSourceFile As String,
                       theDestinationFile As String,
                       Optional useLetterhead As Boolean = False)
        m_documentInfo = theDocument
        m_case = theCase
        m_destinationFile = theDestinationFile
        m_sourceFile = theSourceFile
        m_useLetterhead = useLetterhead
    End Sub

    Private Sub MergeDocument()
        ' Starts the merge only when the worker is idle and no cancellation is pending. A second
        ' call while a run is active therefore does nothing, instead of RunWorkerAsync raising
        ' InvalidOperationException. The two helpers below guard their workers the same way.
        If Not MergeWorker.IsBusy And Not MergeWorker.CancellationPending Then
            MergeWorker.RunWorkerAsync()
        End If
    End Sub

    Private Sub MergeLetterhead()
        If Not LetterheadWorker.IsBusy And Not LetterheadWorker.CancellationPending Then
            LetterheadWorker.RunWorkerAsync()
        End If
    End Sub

    Private Sub MergeBlank()
        If Not BlankWorker.IsBusy And Not BlankWorker.CancellationPending Then
            BlankWorker.RunWorkerAsync()
        End If
    End Sub

    Private Sub dlgMergeDocument_Shown(sender As Object, e As EventArgs) _
        Handles Me.Shown
        ' If we have a valid case to merge, do it
        If m_case Is Nothing Then
            ' With no case there is nothing to merge, so the letterhead flag alone picks between a
            ' letterhead copy and a plain blank copy of the template.
            If m_useLetterhead = True Then
                MergeLetterhead()
                Return
            Else
                MergeBlank()
                Return
            End If
        Else
            MergeDocument()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread for a full merge. A Word template goes through five stages: load
    ''' it, catalogue its fields into MergeUtils, run the per-case merge inside a database
    ''' connection, optionally add letterhead, then replace leftover merge and DOCVARIABLE fields
    ''' with named form fields before re-protecting, saving and opening the file. Spreadsheets skip
    ''' the catalogue of form fields, the letterhead and the cleanup. The extension check lowercases
    ''' fileType, so DOCX and docx both take the Word branch.
    ''' </summary>
    Private Sub MergeWorker_DoWork(sender As Object, e As DoWorkEventArgs) _
        Handles MergeWorker.DoWork
        ' Handle Word Documents
        If m_documentInfo.fileType.ToLower = "doc" Or m_documentInfo.fileType.ToLower = "docx" Or m_documentInfo.fileType.ToLower = "docm" Then
            '-------------------------------------------------
            MergeWorker.ReportProgress(0, "Opening document...")
            Dim newDocument As New DocLoadOptions
            ' Keeps content that GemBox cannot model, so it is written back out on save instead of
            ' being dropped.
            newDocument.PreserveUnsupportedFeatures = True
            MergeUtils.docObject = DocumentModel.Load(m_sourceFile, newDocument)
            '-------------------------------------------------
            Dim index As Integer = 1
            ' Set when any form text field is a calculation field. The document is then locked for
            ' form filling again just before saving.
            Dim haveProtection As Boolean = False
            ' These shared collections outlive a single run, so they are emptied before this
            ' document's fields are gathered.
            MergeUtils.documentFields.Clear()
            MergeUtils.documentMergeFields.Clear()
            MergeUtils.documentMergeRanges.Clear()
            '-------------------------------------------------
            ' Get all form fields in the document
            Try
                ' Walks every field at any depth. Form fields are indexed by name in
                ' documentFields. Merge fields are kept in document order in documentMergeFields.
                ' The distinct text of any merge field showing RangeStart: goes into
                ' documentMergeRanges.
                For Each fld As Field In MergeUtils.docObject.GetChildElements(True, ElementType.Field)

                    If fld.FieldType = FieldType.FormCheckBox Or fld.FieldType = FieldType.FormDropDown Or fld.FieldType = FieldType.FormText Then
                        ' Store document protection info
                        If TypeOf (fld.FormData) Is FormTextData Then
                            If (CType(fld.FormData, FormTextData)).TextType = FormTextType.Calculation Then
                                haveProtection = True
                            End If
                        End If

                        ' An unnamed or empty-named form field gets the lowest free TLField name
                        ' at or above index. For example, with TLField1 and TLField2 already
                        ' stored and index at 1, the loop stops at 3 and the field becomes
                        ' TLField3.
                        If fld.FormData.Name Is Nothing Then ' Give name to an unnamed field
                            Do While MergeUtils.documentFields.ContainsKey("TLField" & index)
                                index += 1
                            Loop
                            fld.FormData.Name = "TLField" & index
                        ElseIf fld.FormData.Name.Length = 0 Then ' Give name to a field with an empty string for its name
                            Do While MergeUtils.documentFields.ContainsKey("TLField" & index)
                                index += 1
                            Loop
                            fld.FormData.Name = "TLField" & index
                        End If

                        ' Save the information about the field for later 
                        If Not MergeUtils.documentFields.ContainsKey(fld.FormData.Name) Then
                            ' A later field with the same name is not stored, so a lookup by name
                            ' returns the first field found with that name.
                            MergeUtils.documentFields.Add(fld.FormData.Name, fld)
                        End If
                    ElseIf fld.FieldType = FieldType.MergeField Then
                        MergeUtils.documentMergeFields.Add(fld)
                        ' Save the range information
                        If fld.Content.ToString.Contains("RangeStart:") Then
                            ' Each distinct range start marker is recorded once, in document
                            ' order.
                            If Not MergeUtils.documentMergeRanges.Contains(fld.Content.ToString) Then
                                MergeUtils.documentMergeRanges.Add(fld.Content.ToString)
                            End If
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Wrap and rethrow exception
                Throw New DocumentMergeException("There was a problem collecting form fields and merge fields in the document: " & ex.Message, ex)
            End Try
            '-------------------------------------------------------------------
            MergeWorker.ReportProgress(0, "Merging case information into document...")
            '-------------------------------------------------------------------
            TL2Database.dbConnect()
            ' Routes on the exact, case-sensitive pair of state and area of practice, passing the
            ' routine the case, the worker and these DoWork arguments. MA divorce cases split on
            ' the template name: the Pre-Trial Memorandum template goes to its own routine. RI, VT
            ' and NH real estate cases share one routine. Any other pair is only logged, and the
            ' document is still cleaned up and saved without case data.
            If m_case.state = "FL" And m_case.aop = "Family Law" Then
                FLFamilyMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "ME" And m_case.aop = "Family Matters" Then
                MEFamilyMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "SC" And m_case.aop = "Family Court" Then
                SCFamilyMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "CT" And m_case.aop = "Family Law" Then
                CTFamilyMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "VT" And m_case.aop = "Family Law" Then
                VTFamilyMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Corporate Filings" Then
                MACorporateMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Criminal Law" Then
                MACriminalMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Divorce and Family Law" And m_documentInfo.documentFileName <> "Pre-Trial Memorandum" Then
                MADivorceMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Divorce and Family Law" And m_documentInfo.documentFileName = "Pre-Trial Memorandum" Then
                MADivorceMerge.MergePreTrialMemo(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "General Litigation" Then
                MAGenLitMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Personal Injury" Then
                MAPIMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Probate Law" Then
                MAProbateMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Real Estate" Then
                MARealEstateMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Workers Compensation" Then
                MAWorkersCompMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "NH" And m_case.aop = "Domestic Relations" Then
                NHDomesticMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "RI" And m_case.aop = "Family Law" Then
                RIFamilyMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf m_case.state = "RI" And m_case.aop = "Probate Law" Then
                RIProbateMerge.MergeDocument(m_case, MergeWorker, e)
            ElseIf (m_case.state = "RI" Or m_case.state = "VT" Or m_case.state = "NH") And m_case.aop = "Real Estate" Then
                CommonRealEstateMerge.MergeDocument(m_case, MergeWorker, e)
            Else
                My.Application.Log.WriteEntry("Unknown AOP - unable to merge data")
            End If
            ' The connection is opened just before routing and closed just after it. If the
            ' routine throws, this line is skipped and the exception ends the worker, reaching
            ' RunWorkerCompleted as e.Error.
            TL2Database.dbDisconnect()

            ' Is this is a correpondence document?
            Try
                ' Only templates whose formType contains Correspondence get letterhead.
                ' InsertLetterhead is called with False, so it edits the document already in
                ' memory without reloading or saving it. A failure is logged and the merge goes on
                ' to cleanup and save.
                If m_documentInfo.formType.Contains("Correspondence") Then
                    ' Create a letterhead, if requested
                    InsertLetterhead(False)
                End If
            Catch ex As Exception
                My.Application.Log.WriteEntry("Error inserting letterhead in " & m_destinationFile)
                My.Application.Log.WriteException(ex)
            End Try

            '-------------------------------------------------------------------
            MergeWorker.ReportProgress(0, "Cleaning up...")
            Try
                ' Cleanup runs only while e.Cancel is still False. Nothing in this method sets it,
                ' but the same arguments object was handed to the merge routine. When it is True,
                ' merge fields and document variables stay as they are and the document is still
                ' saved.
                If e.Cancel = False Then
                    ' DOCVARIABLE fields are collected into a list up front, before the loops
                    ' below start inserting and removing fields.
                    Dim mergeFields As New List(Of Field)
                    For Each fld As Field In MergeUtils.docObject.GetChildElements(True, ElementType.Field)
                        If fld.FieldType = FieldType.DocVariable Then
                            mergeFields.Add(fld)
                        End If
                    Next

                    ' Five en-space characters (U+2002) give each replacement form field a visible
                    ' blank width when it has no text of its own.
                    Dim hardSpace As String = StrDup(5, ChrW(&H2002))
                    ' Turns each merge field into a fillable form field. Range marker fields get
                    ' no replacement, but they are removed at the bottom of the loop like every
                    ' other merge field that has a parent collection.
                    For Each mf As Field In MergeUtils.documentMergeFields
                        ' Don't touch range marking fields
                        If Not mf.Content.ToString.Contains("RangeStart:") And Not mf.Content.ToString.Contains("RangeEnd:") Then
                            ' New text form field whose default content is the hard-space string.
                            Dim tempElement As Field = New Field(MergeUtils.docObject, FieldType.FormText, Nothing, hardSpace)

                            ' Assign it a unique name
                            Dim data As FormTextData = DirectCast(tempElement.FormData, FormTextData)
                            data.TextType = FormTextType.Regular ' No useful information in field, so no reason to lock it.  found this the hard way
                            Do While MergeUtils.documentFields.ContainsKey("TLField" & index)
                                index += 1
                            Loop
                            data.Name = "TLField" & index

                            ' Save text before deleting field
                            If Not mf.Content.ToString.StartsWith("«") And Not mf.Content.ToString.EndsWith("»") Then
                                ' The merge field's text is copied only when it neither starts
                                ' with « nor ends with ». An untouched placeholder such as «City»
                                ' therefore keeps the blank spaces, while merged text such as
                                ' Boston is carried over.
                                tempElement.Content.LoadText(mf.Content.ToString)
                            End If

                            If mf.ParentCollection Is Nothing Then ' This field is nested within another
                                ' A nested field has no parent collection to insert into, so the
                                ' replacement goes at the start of its content instead. The
                                ' removal below then skips it, because ParentCollection is
                                ' Nothing.
                                mf.Content.Start.InsertRange(tempElement.Content)
                            Else
                                ' Inserting at the merge field's own index puts the replacement
                                ' exactly where the merge field sits, just before that field is
                                ' removed.
                                mf.ParentCollection.Insert(mf.ParentCollection.IndexOf(mf), tempElement)
                            End If

                            ' Registering the generated name stops later name probes from reusing
                            ' it.
                            MergeUtils.documentFields.Add(data.Name, tempElement) ' add this replacement merge field to the list of replaced fields
                        End If


                        mf.ParentCollection?.Remove(mf) ' remove this unused merge field from the document
                    Next

                    '---------------------------------------------------------------
                    ' Replace document variables with a form field.
                    ' This is to resolve error in document variables, 
                    ' which occured when we closed the doc.
                    For Each docVar As Field In mergeFields
                        ' Each instruction run is read as a space-separated list whose first word
                        ' must name a form field already in documentFields. A variable whose first
                        ' word matches nothing is left in the document untouched.
                        For Each iln As Inline In docVar.InstructionInlines
                            Dim tempElement As Field = New Field(MergeUtils.docObject, FieldType.FormText, Nothing, hardSpace)

                            ' Assign it a unique name
                            Dim data As FormTextData = DirectCast(tempElement.FormData, FormTextData)
                            data.TextType = FormTextType.Regular ' No useful information in field, so no reason to lock it.  found this the hard way
                            Do While MergeUtils.documentFields.ContainsKey("TLField" & index)
                                index += 1
                            Loop
                            data.Name = "TLField" & index


                            ' CType requires each instruction inline to be a Run. Any other inline
                            ' type raises InvalidCastException, which the surrounding Try logs as
                            ' a cleanup error.
                            Dim fldName As String() = CType(iln, Run).Text.Split(" "c)

                            If fldName.Length > 0 Then
                                If MergeUtils.documentFields.ContainsKey(fldName(0)) Then
                                    ' With more than two words, the replacement copies the source
                                    ' field's character format and, for a text field, its value
                                    ' format. With one or two words, a date text field with a
                                    ' value format makes the replacement a date field in that
                                    ' format. Any other text field, or any non-text form field,
                                    ' gives the replacement the variable's own character format.
                                    If fldName.Length > 2 Then
                                        ' If any value followed, this is seen as special formatting.
                                        tempElement.CharacterFormat = MergeUtils.documentFields(fldName(0)).CharacterFormat.Clone
                                        If TypeOf (MergeUtils.documentFields(fldName(0)).FormData) Is FormTextData Then
                                            CType(tempElement.FormData, FormTextData).ValueFormat = CType(MergeUtils.documentFields(fldName(0)).FormData, FormTextData).ValueFormat
                                        End If
                                    ElseIf TypeOf (MergeUtils.documentFields(fldName(0)).FormData) Is FormTextData Then
                                        If CType(MergeUtils.documentFields(fldName(0)).FormData, FormTextData).TextType = FormTextType.Date And CType(MergeUtils.documentFields(fldName(0)).FormData, FormTextData).ValueFormat IsNot Nothing Then
                                            ' If this is a date formated field, just leave it.
                                            CType(tempElement.FormData, FormTextData).TextType = FormTextType.Date
                                            CType(tempElement.FormData, FormTextData).ValueFormat = CType(MergeUtils.documentFields(fldName(0)).FormData, FormTextData).ValueFormat
                                        Else
                                            ' For non date format field, apply earlier formating
                                            tempElement.CharacterFormat = docVar.CharacterFormat.Clone
                                        End If
                                    Else
                                        ' if field is non text field, apply earlier formating.
                                        tempElement.CharacterFormat = docVar.CharacterFormat.Clone
                                    End If

                                    ' The text comes from the source field's value. A date text
                                    ' field with a format, whose value IsDate accepts, is rendered
                                    ' through that format string; any other value goes through
                                    ' CStr. A dropdown with no Value falls back to ValueOrDefault.
                                    ' Any other field with no value leaves the replacement showing
                                    ' the hard spaces.
                                    If MergeUtils.documentFields(fldName(0)).FormData.Value IsNot Nothing Then
                                        If TypeOf (MergeUtils.documentFields(fldName(0)).FormData) Is FormTextData Then
                                            ' Ensure that a date format is applied
                                            If CType(MergeUtils.documentFields(fldName(0)).FormData, FormTextData).TextType = FormTextType.Date And CType(MergeUtils.documentFields(fldName(0)).FormData, FormTextData).ValueFormat IsNot Nothing _
                                                And IsDate(CType(MergeUtils.documentFields(fldName(0)).FormData, FormTextData).Value) Then
                                                tempElement.Content.LoadText(Convert.ToDateTime(MergeUtils.documentFields(fldName(0)).FormData.Value).ToString(CType(MergeUtils.documentFields(fldName(0)).FormData, FormTextData).ValueFormat))
                                            Else
                                                tempElement.Content.LoadText(CStr(MergeUtils.documentFields(fldName(0)).FormData.Value))
                                            End If
                                        Else
                                            tempElement.Content.LoadText(CStr(MergeUtils.documentFields(fldName(0)).FormData.Value))
                                        End If
                                    ElseIf TypeOf (MergeUtils.documentFields(fldName(0)).FormData) Is FormDropDownData Then
                                        tempElement.Content.LoadText(CStr(MergeUtils.documentFields(fldName(0)).FormData.ValueOrDefault))
                                    End If

                                    ' The replacement is inserted at the variable's index and
                                    ' registered under its generated name, and then the variable
                                    ' is removed from its parent.
                                    docVar.ParentCollection.Insert(docVar.ParentCollection.IndexOf(docVar), tempElement)
                                    MergeUtils.documentFields.Add(data.Name, tempElement) ' add this replacement merge field to the list of replaced fields
                                    docVar.ParentCollection.Remove(docVar) ' remove this unused merge field from the document
                                End If
                            End If
                        Next
                    Next


                End If
                '---------------------------------------------------------------
            Catch ex As Exception
                ' A cleanup failure is logged and swallowed, so the document is still protected,
                ' saved and opened in whatever state the cleanup left it.
                My.Application.Log.WriteEntry("Error during document cleanup!")
                My.Application.Log.WriteException(ex)
            End Try

            ' Restore document protection if present.
            If haveProtection = True Then
                ' Turns forms-only protection back on, with Nothing as the password, when a
                ' calculation field was seen during collection.
                MergeUtils.docObject.Protection.StartEnforcingProtection(EditingRestrictionType.FillingInForms, Nothing)
            End If

            '-------------------------------------------------------------------
            MergeWorker.ReportProgress(0, "Saving document...")
            ' Writes the merged result to the destination path.
            MergeUtils.docObject.Save(m_destinationFile)

            Try
                ' Opens the saved file with its associated application. A Win32Exception, such as
                ' when no application is associated, is logged and shown to the user instead of
                ' failing the run.
                Process.Start(m_destinationFile)
            Catch ex As System.ComponentModel.Win32Exception
                My.Application.Log.WriteException(ex)
                XtraMessageBox.Show("Windows could not open the file due to an error: " & ex.Message,
                                    "Error Opening File",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
            End Try

            '-------------------------------------------------
        ElseIf m_documentInfo.fileType.ToLower = "xls" Or m_documentInfo.fileType.ToLower = "xlsm" Then
            '-------------------------------------------------------------------
            MergeWorker.ReportProgress(0, "Opening document...")
            ' Spreadsheet path: the workbook is loaded into the shared excelObject, and its named
            ' ranges are indexed before the per-case merge.
            MergeUtils.excelObject = ExcelFile.Load(m_sourceFile)
            MergeUtils.workbookFieldNames.Clear()

            '-------------------------------------------------------------------
            ' Read all named ranges from the current spreadsheet.
            Try
                ' Named ranges from every worksheet go into one dictionary from name to range.
                ' When two sheets use the same name, the range from the first sheet is kept.
                For Each ws As ExcelWorksheet In MergeUtils.excelObject.Worksheets
                    For Each fld As NamedRange In ws.NamedRanges
                        If Not MergeUtils.workbookFieldNames.ContainsKey(fld.Name) Then
                            MergeUtils.workbookFieldNames.Add(fld.Name, fld.Range)
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Wrap and rethrow exception
                Throw New SpreadsheetMergeException("There was a problem reading named ranges from the document: " & ex.Message, ex)
            End Try

            '-------------------------------------------------------------------
            MergeWorker.ReportProgress(0, "Merging case information into document...")

            TL2Database.dbConnect()
            ' Same routing as the Word branch, calling each routine's spreadsheet method. Here
            ' every MA divorce case goes to one routine whatever the template name.
            If m_case.state = "FL" And m_case.aop = "Family Law" Then
                FLFamilyMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "ME" And m_case.aop = "Family Matters" Then
                MEFamilyMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "SC" And m_case.aop = "Family Court" Then
                SCFamilyMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "CT" And m_case.aop = "Family Law" Then
                CTFamilyMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "VT" And m_case.aop = "Family Law" Then
                VTFamilyMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Corporate Filings" Then
                MACorporateMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Criminal Law" Then
                MACriminalMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Divorce and Family Law" Then
                MADivorceMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "General Litigation" Then
                MAGenLitMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Personal Injury" Then
                MAPIMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Probate Law" Then
                MAProbateMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Real Estate" Then
                MARealEstateMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "MA" And m_case.aop = "Workers Compensation" Then
                MAWorkersCompMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "NH" And m_case.aop = "Domestic Relations" Then
                NHDomesticMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "RI" And m_case.aop = "Family Law" Then
                RIFamilyMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf m_case.state = "RI" And m_case.aop = "Probate Law" Then
                RIProbateMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            ElseIf (m_case.state = "RI" Or m_case.state = "VT" Or m_case.state = "NH") And m_case.aop = "Real Estate" Then
                CommonRealEstateMerge.MergeSpreadsheet(m_case, MergeWorker, e)
            Else
                My.Application.Log.WriteEntry("Unknown AOP - unable to merge data")
            End If
            TL2Database.dbDisconnect()

            '-------------------------------------------------------------------
            MergeWorker.ReportProgress(0, "Saving document...")
            ' Renames a .xls target to .xlsm, so Form.xls is saved as Form.xlsm. The check is
            ' case-sensitive, so Form.XLS keeps its name. Process.Start below opens whichever path
            ' was saved.
            If m_destinationFile.EndsWith(".xls") Then
                m_destinationFile = m_destinationFile & "m"
            End If
            MergeUtils.excelObject.Save(m_destinationFile)

            Try
                Process.Start(m_destinationFile)
            Catch ex As System.ComponentModel.Win32Exception
                My.Application.Log.WriteException(ex)
                XtraMessageBox.Show("Windows could not open the file due to an error: " & ex.Message,
                                    "Error Opening File",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
            End Try
        Else
            ' Unknown file type
            XtraMessageBox.Show(My.Application.Info.ProductName & " cannot create the document '" &
                                m_documentInfo.documentFileName & "' because the file extension '" &
                                m_documentInfo.fileType & "' is not recognized.",
                                "Unknown File Type",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. A string user state replaces the title text, and every report sent in
    ''' this file carries one. A report without a user state shows the marquee bar at zero percent,
    ''' or otherwise the determinate bar set to the percentage.
    ''' </summary>
    Private Sub MergeWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) _
        Handles MergeWorker.ProgressChanged
        If e.UserState IsNot Nothing Then
            If TypeOf (e.UserState) Is String Then
                lblTitle.Text = CStr(e.UserState)
            End If
        Else
            If e.ProgressPercentage = 0 Then
                ' Marquee
                ProgressDocumentMarquee.Visible = True
                ProgressDocument.Visible = False
            Else
                ProgressDocumentMarquee.Visible = False
                ProgressDocument.Visible = True
                ProgressDocument.EditValue = e.ProgressPercentage
            End If
        End If
    End Sub

    Private Sub MergeWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) _
        Handles MergeWorker.RunWorkerCompleted
        ' A worker exception is logged and rethrown on the UI thread. The lines below are then
        ' skipped, so the dialog gets no result and stays open.
        If e.Error IsNot Nothing Then
            ' Encountered some type of error
            My.Application.Log.WriteEntry("Error during MergeWorker:")
            My.Application.Log.WriteException(e.Error)
            ' Throw the exception, allowing the global catch to see it.
            Throw e.Error
        End If

        ' Without an error, the caller gets OK and the dialog closes.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LetterheadWorker_DoWork(sender As Object, e As DoWorkEventArgs) _
        Handles LetterheadWorker.DoWork
        ' Create a blank document when we don't need to merge anything
        If m_case Is Nothing Then
            ' With no case, InsertLetterhead reloads the template, adds letterhead and saves it.
            ' With a case, it only adds letterhead to whatever docObject already holds, and
            ' nothing is saved here.
            InsertLetterhead(True)
        Else
            InsertLetterhead(False)
        End If
    End Sub

    ''' <summary>
    ''' Same handling as the merge worker's progress handler, applied to letterhead runs.
    ''' </summary>
    Private Sub LetterheadWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) _
        Handles LetterheadWorker.ProgressChanged
        If e.UserState IsNot Nothing Then
            If TypeOf (e.UserState) Is String Then
                lblTitle.Text = CStr(e.UserState)
            End If
        Else
            If e.ProgressPercentage = 0 Then
                ' Marquee
                ProgressDocumentMarquee.Visible = True
                ProgressDocument.Visible = False
            Else
                ProgressDocumentMarquee.Visible = False
                ProgressDocument.Visible = True
                ProgressDocument.EditValue = e.ProgressPercentage
            End If
        End If
    End Sub

    Private Sub LetterheadWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) _
        Handles LetterheadWorker.RunWorkerCompleted
        ' Same error and close handling as the merge worker.
        If e.Error IsNot Nothing Then
            My.Application.Log.WriteEntry("Error during LetterheadWorker:")
            My.Application.Log.WriteException(e.Error)
            Throw e.Error
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds letterhead to MergeUtils.docObject, which must already hold a Word document unless
    ''' blankDocument is True; in that case the template is loaded first and the result is saved
    ''' here. A numeric firm setting inserts an empty paragraph at the top whose mark size reserves
    ''' vertical space. A path to an existing file imports that file's sections ahead of the
    ''' document. Anything else is only logged. Progress is reported on LetterheadWorker only in the
    ''' blank case.
    ''' </summary>
    Private Sub InsertLetterhead(Optional ByVal blankDocument As Boolean = False)
        Dim myFirmInfo As New FirmInfo
        myFirmInfo = FirmInfo.GetFirm
        ' The firm's "webpage" setting holds either a numeric letterhead height
        ' or the path of a letterhead document
        If blankDocument = True Then
            LetterheadWorker.ReportProgress(0, "Opening document...")
            '-------------------------------------------------
            ' Reopen the blank document for the letterhead defaults to return to the document
            Dim newDocument As New DocLoadOptions
            newDocument.PreserveUnsupportedFeatures = True
            MergeUtils.docObject = DocumentModel.Load(m_sourceFile, newDocument)
            '-------------------------------------------------
        End If
        If IsNumeric(myFirmInfo.webpage) Then
            '-------------------------------------------------
            Dim charFormat As New CharacterFormat
            charFormat.FontName = "Arial"
            ' The size is 63 points per unit of the setting, so a setting of 1.5 gives a
            ' 94.5-point paragraph mark.
            charFormat.Size = 63 * CDbl(myFirmInfo.webpage)

            Dim para As New Paragraph(MergeUtils.docObject)
            para.CharacterFormatForParagraphMark = charFormat
            ' The empty paragraph goes before all existing content, pushing the first page's text
            ' down.
            MergeUtils.docObject.Content.Start.InsertRange(para.Content)

            If blankDocument = True Then
                LetterheadWorker.ReportProgress(0, "Saving document...")
                MergeUtils.docObject.Save(m_destinationFile)
            End If
            '-------------------------------------------------
        ElseIf My.Computer.FileSystem.FileExists(myFirmInfo.webpage) Then
            '-------------------------------------------------
            ' Copy the existing document, merging in letterhead
            Dim importLetterheadDoc As DocumentModel = DocumentModel.Load(myFirmInfo.webpage)
            ' One import mapping from the letterhead document into the target is reused for every
            ' section import below.
            Dim importMapping As New ImportMapping(importLetterheadDoc, MergeUtils.docObject, False)
            Dim indexSect As Integer = 0

            ' Letterhead sections are inserted in their own order at positions 0, 1, 2 and so on,
            ' each starting a new page. With a two-section letterhead, indexSect ends at 2, which
            ' is then the index of the original document's first section.
            For Each sect As Section In importLetterheadDoc.Sections
                Dim lhSect As Section = MergeUtils.docObject.Import(sect, True, importMapping)
                lhSect.PageSetup.SectionStart = SectionStart.NewPage
                MergeUtils.docObject.Sections.Insert(indexSect, lhSect)
                indexSect += 1
            Next

            ' That first original section also gets a new-page start, so the body begins on a
            ' fresh page after the letterhead.
            MergeUtils.docObject.Sections(indexSect).PageSetup.SectionStart = SectionStart.NewPage

            If blankDocument = True Then
                LetterheadWorker.ReportProgress(0, "Saving document...")
                MergeUtils.docObject.Save(m_destinationFile)
            End If
            '-------------------------------------------------
        Else
            '-------------------------------------------------
            My.Application.Log.WriteEntry("Letterhead file '" &
                           myFirmInfo.webpage &
                           "' not found when creating correspondence, or non-numeric value in letterhead setting.")

            ' In the blank case the document is still saved without letterhead, so the caller gets
            ' an output file.
            If blankDocument = True Then
                LetterheadWorker.ReportProgress(0, "Saving document...")
                MergeUtils.docObject.Save(m_destinationFile)
            End If
            '-------------------------------------------------
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Logs the click, then requests cancellation of the merge worker if it is running; the
        ' letterhead and blank workers are not cancelled. The dialog closes with Cancel right
        ' away, without waiting for the worker to stop.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If MergeWorker.IsBusy And Not MergeWorker.CancellationPending Then
            MergeWorker.CancelAsync()
        End If

        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blank run: the template is copied with its fields prepared but no case data. A Word template
    ''' gets its form fields indexed, every non-range merge field replaced by an empty named form
    ''' field, protection restored and the result saved. A spreadsheet is only loaded and resaved
    ''' under the adjusted name. Any other file type produces no output, and nothing here opens the
    ''' saved file.
    ''' </summary>
    Private Sub BlankWorker_DoWork(sender As Object, e As DoWorkEventArgs) _
        Handles BlankWorker.DoWork
        ' Handle Word Documents
        If m_documentInfo.fileType.ToLower = "doc" Or m_documentInfo.fileType.ToLower = "docx" Or m_documentInfo.fileType.ToLower = "docm" Then
            ' Set character spacing
            BlankWorker.ReportProgress(0, "Opening document...")
            Dim hardSpace As String = StrDup(5, ChrW(&H2002))

            '-------------------------------------------------
            Dim index As Integer
            Dim haveProtection As Boolean = False
            Dim newDocument As New DocLoadOptions
            newDocument.PreserveUnsupportedFeatures = True
            MergeUtils.docObject = DocumentModel.Load(m_sourceFile, newDocument)

            '-------------------------------------------------
            MergeUtils.documentFields.Clear()
            Dim fld As Field
            ' Same form-field collection as the merge run. Merge fields are gathered separately
            ' below, and documentMergeRanges is left as it is.
            For Each fld In MergeUtils.docObject.GetChildElements(True, ElementType.Field)
                If fld.FieldType = FieldType.FormCheckBox Or fld.FieldType = FieldType.FormDropDown Or fld.FieldType = FieldType.FormText Then
                    ' Store document protection info
                    If TypeOf (fld.FormData) Is FormTextData Then
                        If (CType(fld.FormData, FormTextData)).TextType = FormTextType.Calculation Then
                            haveProtection = True
                        End If
                    End If

                    ' index is never assigned before this point, so it starts at 0 and generated
                    ' names begin at TLField0 rather than TLField1 as in the merge run.
                    If fld.FormData.Name Is Nothing Then ' Give name to an unnamed field
                        Do While MergeUtils.documentFields.ContainsKey("TLField" & index)
                            index += 1
                        Loop
                        fld.FormData.Name = "TLField" & index
                    ElseIf fld.FormData.Name.Length = 0 Then ' Give name to a field with an empty string for its name
                        Do While MergeUtils.documentFields.ContainsKey("TLField" & index)
                            index += 1
                        Loop
                        fld.FormData.Name = "TLField" & index
                    End If

                    ' Save the information about the field for later 
                    If Not MergeUtils.documentFields.ContainsKey(fld.FormData.Name) Then
                        MergeUtils.documentFields.Add(fld.FormData.Name, fld)
                    End If

                End If
            Next

            '-------------------------------------------------
            ' Replace merge fields with a form field.
            MergeUtils.documentMergeFields.Clear()
            ' Merge fields are gathered into a separate list before any of them is replaced.
            For Each docVar As Field In MergeUtils.docObject.GetChildElements(True, ElementType.Field)
                If docVar.FieldType = FieldType.MergeField Then
                    MergeUtils.documentMergeFields.Add(docVar)
                End If
            Next

            ' Unlike the merge run, no placeholder text is copied, so each replacement shows only
            ' the hard spaces. Range marker fields are removed without replacement. Nested fields
            ' get a replacement at the start of their content but are not removed.
            For Each mf As Field In MergeUtils.documentMergeFields
                ' Don't touch range marking fields
                If Not mf.Content.ToString.Contains("RangeStart:") And Not mf.Content.ToString.Contains("RangeEnd:") Then
                    Dim tempElement As Field = New Field(MergeUtils.docObject, FieldType.FormText, Nothing, hardSpace)

                    ' Assign it a unique name
                    Dim data As FormTextData = DirectCast(tempElement.FormData, FormTextData)
                    data.TextType = FormTextType.Regular ' No useful information in field, so no reason to lock it.  found this the hard way
                    Do While MergeUtils.documentFields.ContainsKey("TLField" & index)
                        index += 1
                    Loop
                    data.Name = "TLField" & index

                    If mf.ParentCollection Is Nothing Then ' This field is nested within another
                        mf.Content.Start.InsertRange(tempElement.Content)
                    Else
                        mf.ParentCollection.Insert(mf.ParentCollection.IndexOf(mf), tempElement)
                    End If

                    MergeUtils.documentFields.Add(data.Name, tempElement) ' add this replacement merge field to the list of replaced fields
                End If

                mf.ParentCollection?.Remove(mf) ' remove this unused merge field from the document
            Next

            If haveProtection = True Then
                MergeUtils.docObject.Protection.StartEnforcingProtection(EditingRestrictionType.FillingInForms, Nothing)
            End If

            '-------------------------------------------------
            BlankWorker.ReportProgress(0, "Saving document...")
            MergeUtils.docObject.Save(m_destinationFile)
            '-------------------------------------------------
        ElseIf m_documentInfo.fileType.ToLower = "xls" Or m_documentInfo.fileType.ToLower = "xlsm" Then
            '-------------------------------------------------
            BlankWorker.ReportProgress(0, "Opening document...")
            MergeUtils.excelObject = ExcelFile.Load(m_sourceFile)

            '-------------------------------------------------
            BlankWorker.ReportProgress(0, "Saving document...")
            ' Same .xls to .xlsm rename as in the merge run.
            If m_destinationFile.EndsWith(".xls") Then
                m_destinationFile = m_destinationFile & "m"
            End If
            MergeUtils.excelObject.Save(m_destinationFile)
            '-------------------------------------------------
        End If
    End Sub

    Private Sub BlankWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) _
        Handles BlankWorker.ProgressChanged
        ' Same handling as the merge worker's progress handler, applied to blank runs.
        If e.UserState IsNot Nothing Then
            If TypeOf (e.UserState) Is String Then
                lblTitle.Text = CStr(e.UserState)
            End If
        Else
            If e.ProgressPercentage = 0 Then
                ' Marquee
                ProgressDocumentMarquee.Visible = True
                ProgressDocument.Visible = False
            Else
                ProgressDocumentMarquee.Visible = False
                ProgressDocument.Visible = True
                ProgressDocument.EditValue = e.ProgressPercentage
            End If
        End If
    End Sub

    Private Sub BlankWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) _
        Handles BlankWorker.RunWorkerCompleted
        ' Same error and close handling as the merge worker.
        If e.Error IsNot Nothing Then
            My.Application.Log.WriteEntry("Error during BlankWorker:")
            My.Application.Log.WriteException(e.Error)
            Throw e.Error
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
