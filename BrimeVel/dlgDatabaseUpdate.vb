''' <summary>
''' Relinks attorney, counsel and party records to their cases and clients in a background worker,
''' and shows the progress while it runs. The form's Shown event starts the worker. DoWork walks
''' every case returned by TLCase.GetCases and reports a whole-number percentage after each case.
''' ProgressChanged moves the progress bar. RunWorkerCompleted then sets the dialog result to OK and
''' closes the form. FormClosing refuses to close while the worker is busy, so the only normal way
''' out is through the completion handler.
''' </summary>
Public Class dlgDatabaseUpdate

    Private Sub DbUpgradeWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles DbUpgradeWorker.DoWork
        ' The full case list is loaded before the loop starts, so its Count fixes the denominator
        ' used for every progress report.
        Dim myCases As ArrayList = BranoBexDB.TLCase.GetCases(True, "")

        Dim numCases As Integer = myCases.Count
        Dim currentCase As Integer = 0
        Dim percentComplete As Integer
        ' Each case runs at most one branch, chosen by its aop text and, for the first five
        ' branches, a state of "MA". Probate and the three family-law aop values match whatever
        ' the state is. A case matching no branch is still counted toward progress.
        For Each aCase As BranoBexDB.TLCase In myCases
            If aCase.state = "MA" And aCase.aop = "Criminal Law" Then
                For Each aPerson As BranoBexDB.Criminal.MA.Person In BranoBexDB.Criminal.MA.Person.GetPeople(aCase.index)
                    ' Records whose id is 0 are skipped and never saved. This Criminal branch sets
                    ' only client_id, while the other per-person branches also set case_id.
                    Dim myAttorney As BranoBexDB.Criminal.MA.Attorney = BranoBexDB.Criminal.MA.Attorney.GetAttorney(aPerson.aRef)
                    If myAttorney.id <> 0 Then
                        myAttorney.client_id = CInt(aPerson.id)
                        myAttorney.Save()
                    End If
                Next
            ElseIf aCase.state = "MA" And aCase.aop = "General Litigation" Then
                For Each aPerson As BranoBexDB.GenLit.MA.Person In BranoBexDB.GenLit.MA.Person.GetPeople(aCase.index)
                    Dim myAttorney As BranoBexDB.GenLit.MA.Attorney = BranoBexDB.GenLit.MA.Attorney.GetAttorney(aPerson.aReference)
                    If myAttorney.id <> 0 Then
                        myAttorney.case_id = CInt(aCase.index)
                        myAttorney.client_id = CInt(aPerson.id)
                        myAttorney.Save()
                    End If
                Next
            ElseIf aCase.state = "MA" And aCase.aop = "Personal Injury" Then
                For Each aPerson As BranoBexDB.PersonalInjury.MA.Person In BranoBexDB.PersonalInjury.MA.Person.GetPeople(aCase.index)
                    Dim myAttorney As BranoBexDB.PersonalInjury.MA.Attorney = BranoBexDB.PersonalInjury.MA.Attorney.GetAttorney(aPerson.aReference)
                    If myAttorney.id <> 0 Then
                        myAttorney.case_id = CInt(aCase.index)
                        myAttorney.client_id = CInt(aPerson.id)
                        myAttorney.Save()
                    End If
                Next
            ElseIf aCase.state = "MA" And aCase.aop = "Real Estate" Then
                For Each aPerson As BranoBexDB.RealEstate.Common.Person In BranoBexDB.RealEstate.Common.Person.GetPeople(aCase.index)
                    Dim myAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(aPerson.aReference)
                    If myAttorney.id <> 0 Then
                        myAttorney.case_id = CInt(aCase.index)
                        myAttorney.client_id = CInt(aPerson.id)
                        myAttorney.Save()
                    End If
                Next
            ElseIf aCase.state = "MA" And aCase.aop = "Workers Compensation" Then
                ' The workers' compensation branch looks up one record of each kind from the
                ' case's own reference fields rather than looping over people. Each record that
                ' has a nonzero id is stamped with the case index.
                Dim myEmployee As BranoBexDB.WorkersComp.MA.Employee = BranoBexDB.WorkersComp.MA.Employee.GetPerson(aCase.eReference)
                If myEmployee.id <> 0 Then
                    myEmployee.case_id = CInt(aCase.index)
                    myEmployee.Save()
                End If
                Dim myEmployer As BranoBexDB.WorkersComp.MA.Employer = BranoBexDB.WorkersComp.MA.Employer.GetPerson(aCase.rReference)
                If myEmployer.id <> 0 Then
                    myEmployer.case_id = CInt(aCase.index)
                    myEmployer.Save()
                End If
                Dim myInsurer As BranoBexDB.WorkersComp.MA.Insurer = BranoBexDB.WorkersComp.MA.Insurer.GetInsurer(aCase.cReference)
                If myInsurer.id <> 0 Then
                    myInsurer.case_id = CInt(aCase.index)
                    myInsurer.Save()
                End If
                Dim myThirdParty As BranoBexDB.WorkersComp.MA.ThirdParty = BranoBexDB.WorkersComp.MA.ThirdParty.GetParty(aCase.tReference)
                If myThirdParty.id <> 0 Then
                    myThirdParty.case_id = CInt(aCase.index)
                    myThirdParty.Save()
                End If
                Dim myThirdPartyInsurer As BranoBexDB.WorkersComp.MA.ThirdPartyInsurer = BranoBexDB.WorkersComp.MA.ThirdPartyInsurer.GetInsurer(aCase.iReference)
                If myThirdPartyInsurer.id <> 0 Then
                    myThirdPartyInsurer.case_id = CInt(aCase.index)
                    myThirdPartyInsurer.Save()
                End If
                ' The vocational rehabilitation record is fetched with eReference, the same key
                ' used for the employee.
                Dim myVR As BranoBexDB.WorkersComp.MA.VocationalRehabilitation = BranoBexDB.WorkersComp.MA.VocationalRehabilitation.GetVRInfo(aCase.eReference)
                If myVR.id <> 0 Then
                    myVR.case_id = CInt(aCase.index)
                    myVR.Save()
                End If
            ElseIf aCase.aop = "Probate Law" Then
                For Each aPerson As BranoBexDB.Probate.Common.Person In BranoBexDB.Probate.Common.Person.GetPeople(aCase.index)
                    Dim myAttorney As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(CStr(aPerson.aRef))
                    If myAttorney.id <> 0 Then
                        myAttorney.case_id = CInt(aCase.index)
                        myAttorney.client_id = CInt(aPerson.id)
                        myAttorney.Save()
                    End If
                Next
            ElseIf aCase.aop = "Divorce and Family Law" Or aCase.aop = "Domestic Relations" Or aCase.aop = "Family Law" Then
                For Each aParty As BranoBexDB.Divorce.Common.Party In BranoBexDB.Divorce.Common.Party.GetParties(aCase.index)
                    ' Opposing counsel is found through the party's custom5 value, and it is
                    ' linked to both the case and that party.
                    Dim myOC As BranoBexDB.Divorce.Common.OpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(aParty.custom5)
                    If myOC.id <> 0 Then
                        myOC.case_id = CInt(aCase.index)
                        myOC.client_id = CInt(aParty.id)
                        myOC.Save()
                    End If
                Next
            End If
            currentCase = currentCase + 1
            ' The / operator divides as a Double, so the result is truncated rather than rounded.
            ' For example, case 3 of 7 gives 42.86, which reports as 42, and the last case always
            ' reports 100. An empty list never enters the loop, so there is no division by zero.
            percentComplete = CInt(Math.Truncate((currentCase / numCases) * 100))
            ' ReportProgress throws InvalidOperationException unless the worker's
            ' WorkerReportsProgress property is True.
            DbUpgradeWorker.ReportProgress(percentComplete)
        Next
    End Sub

    Private Sub DbUpgradeWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles DbUpgradeWorker.ProgressChanged
        ' Only values from 1 to 100 reach the bar, so a report of 0 leaves the bar unchanged.
        If e.ProgressPercentage > 0 And e.ProgressPercentage < 101 Then
            myProgressBar.EditValue = e.ProgressPercentage
        End If
    End Sub

    Private Sub DbUpgradeWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DbUpgradeWorker.RunWorkerCompleted
        ' This handler runs after IsBusy has turned False, so the FormClosing check lets the Close
        ' call go through. It sets OK without reading e, whether DoWork finished or threw.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dlgDatabaseUpdate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DbUpgradeWorker.IsBusy Then
            ' Cancelling the close while the worker runs keeps the user from dismissing the dialog
            ' partway through the update.
            e.Cancel = True
        End If
    End Sub

    Private Sub dlgDatabaseUpdate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The IsBusy guard keeps the worker from starting a second time, because RunWorkerAsync
        ' throws InvalidOperationException on a worker that is already running.
        If DbUpgradeWorker.IsBusy <> True Then
            ' Start the Async Worker
            DbUpgradeWorker.RunWorkerAsync()
        End If
    End Sub
End Class
