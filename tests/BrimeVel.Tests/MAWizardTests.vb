Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports BrimeVel
Imports Xunit

''' <summary>
''' The seven MA case wizards (criminal law aside) as the case navigator joins them: New Case opens
''' the wizard with no Tag, Edit Case with the saved TLCase in Tag. Dialogs the wizards open are
''' answered through their own controls. Each test has a database of its own.
''' </summary>
Public Class MAWizardTests
    Implements IDisposable

    ''' <summary>
    ''' A per-instance temporary folder, named with a fresh GUID, for this test's database; Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly m_folder As String = Path.Combine(Path.GetTempPath(), "mawiz-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(m_folder)
        File.WriteAllBytes(Path.Combine(m_folder, "branobex.mdb"), {})
        TL2Database.OpenDatabase(Path.Combine(m_folder, "branobex.mdb"))
        ' A single firm attorney is saved up front, so picking index 0 in the attorney dialog
        ' always selects it; its number "555" is the aReference the edit-case test stores.
        Call New BranoBexDB.Attorney With {.fullName = "Ann Lee", .bboNum = "555"}.Save()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The message-box answerer is shared state, so it is cleared before the next test, which
        ' could otherwise be answered by this test's function.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Nothing
        TL2Database.ForceCloseDatabase()
        Directory.Delete(m_folder, True)
    End Sub

    ''' <summary>Opens the wizard's name dialog through the given editor and enters the name.</summary>
    Private Shared Sub EnterName(ByVal w As Form, ByVal edit As String, ByVal first As String, ByVal last As String)
        ' The handler is arranged before the editor runs, because the name dialog opens inside
        ' that call.
        WhenShown(Of dlgName)(Sub(d)
                                  d.txtFirstName.Text = first
                                  d.txtLastName.Text = last
                                  d.btnSave.PerformClick()
                              End Sub)
        ' The editor is the wizard's own method named by edit, such as "EditName" or
        ' "EditPlaintiffName".
        Run(w, edit)
    End Sub

    Private Shared Sub EnterAddress(ByVal w As Form, ByVal edit As String, ByVal street As String, ByVal city As String)
        ' The state is set to MA, which is why saved addresses later read "street, city, MA".
        WhenShown(Of dlgAddress)(Sub(d)
                                     d.txtAddress1.Text = street
                                     d.txtCity.Text = city
                                     d.cmbState.SelectedItem = "MA"
                                     d.btnSave.PerformClick()
                                 End Sub)
        Run(w, edit)
    End Sub

    ''' <summary>dlgPartyAttorney: the firm's attorney, or (name given) an outside attorney with an address.</summary>
    Private Shared Sub EnterAttorney(ByVal w As Form, ByVal edit As String, Optional ByVal outside As String = Nothing)
        ' The firm choice selects the only saved attorney. The outside choice also fills a number
        ' and, through the dialog's own EditAddress, an address whose handler is arranged before
        ' that call.
        WhenShown(Of dlgPartyAttorney)(Sub(d)
                                           If outside Is Nothing Then
                                               d.optMyAttorney.Checked = True
                                               d.cmbMyAttorneys.SelectedIndex = 0
                                           Else
                                               d.optOtherAttorney.Checked = True
                                               d.txtOtherName.Text = outside
                                               d.txtOtherBBO.Text = "777"
                                               WhenShown(Of dlgAddress)(Sub(a)
                                                                            a.txtAddress1.Text = "9 Court St"
                                                                            a.btnSave.PerformClick()
                                                                        End Sub)
                                               Run(d, "EditAddress")
                                           End If
                                           ' Save is clicked on both paths, after the nested
                                           ' address dialog has closed in the outside case.
                                           d.btnSave.PerformClick()
                                       End Sub)
        Run(w, edit)
    End Sub

    Private Shared Function Finish(ByVal w As Form, ByVal wizard As DevExpress.XtraWizard.WizardControl) As TLCase
        ' The finish button is found by its caption, so whatever text the wizard gives it works.
        ClickWizardButton(wizard, wizard.FinishText)
        Assert.True(w.IsDisposed OrElse Not w.Visible)
        ' The saved case is read from the form's private m_case field, because the wizard returns
        ' nothing; the form must already be closed or hidden.
        Return CType(Priv(w, "m_case"), TLCase)
    End Function

    Private Shared Sub AssertCaseFolder(ByVal c As TLCase)
        ' Each saved case must have the folder CasesPath\state\area\index, for example
        ' ...\MA\<area>\3 for case index 3.
        Assert.True(Directory.Exists(Path.Combine(BrimeVel.My.Settings.CasesPath, c.state, c.aop, CStr(c.index))))
    End Sub

    ''' <summary>Clicks the list row that matches, as a user picks a party.</summary>
    Private Shared Sub Pick(ByVal list As ListView, ByVal match As Func(Of ListViewItem, Boolean))
        ' The selection is cleared first so that exactly one row ends up selected; Single throws
        ' if no row or several rows match.
        list.SelectedItems.Clear()
        list.Items.Cast(Of ListViewItem).Single(match).Selected = True
    End Sub

    ''' <summary>Opens the editor's list with its first button, as a user does, and ticks the named items there.</summary>
    Private Shared Sub CheckInList(ByVal edit As DevExpress.XtraEditors.CheckedComboBoxEdit, ByVal ParamArray names As String())
        ' The editor's first button is the child control whose Tag is Buttons(0); calling its
        ' OnClick opens the drop-down just as a click does.
        Run(edit.Controls.Cast(Of Control).Single(Function(b) b.Tag Is edit.Properties.Buttons(0)), "OnClick", EventArgs.Empty)
        ' the drop-down is a window of its own: found among the windows Mono keeps
        Dim windows As Hashtable = CType(GetType(Control).Assembly.GetType("System.Windows.Forms.Hwnd").GetField("windows", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Hashtable)
        ' Handles from Mono's private window table are turned into controls; exactly one visible
        ' CheckedListBox, the open drop-down, must be among them.
        Dim list As CheckedListBox = windows.Keys.Cast(Of IntPtr).Select(AddressOf Control.FromHandle).OfType(Of CheckedListBox).Single(Function(l) l.Visible)
        For Each name As String In names
            ' A name missing from the list gives IndexOf -1, and SetItemChecked then throws,
            ' failing the test.
            list.SetItemChecked(list.Items.IndexOf(name), True)
        Next
        ' The list's parent is the drop-down that hosts it, and closing it ends the pick.
        CType(list.Parent, ToolStripDropDown).Close()
    End Sub

    ''' <summary>Edit Case: the wizard opened with the saved case in Tag (its closing question answered Yes).</summary>
    Private Shared Function Reopen(Of T As {Form, New})(ByVal c As TLCase) As T
        ' The case is read back from the database by its index, so the wizard loads what was saved
        ' rather than the object the test still holds.
        Dim w As New T With {.Tag = TLCase.GetCase(c.index)}
        w.Show()
        ' Set after Show; the answerer returns Yes for every message box until it is replaced or
        ' cleared in Dispose.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(text, caption, buttons, icon) DialogResult.Yes
        Return w
    End Function

    <Fact>
    Public Sub GenLit_TwoPartiesWithAttorneys_AreSavedAndShownOnEdit()
        Dim c As TLCase
        Using w As New frmMAGenLit
            w.Show()
            ' Choosing the district court option together with its text is what is expected to
            ' come back on Edit Case.
            w.txtCaseName.Text = "Smith v. Jones"
            w.optCaseDistrict.Checked = True
            w.txtCaseDistrict.Text = "Boston"
            w.CaseWizard.SetNextPage()

            ' The plaintiff gets a name, address, phone and the firm attorney before its save; the
            ' defendant gets only a name and an outside attorney.
            w.optPlaintiff.Checked = True
            EnterName(w, "EditName", "John", "Smith")
            EnterAddress(w, "EditAddress", "1 Main St", "Boston")
            w.txtPhone.Text = "555-1212"
            EnterAttorney(w, "EditAttorney")
            w.btnSaveParty.PerformClick()
            w.optDefendant.Checked = True
            EnterName(w, "EditName", "Mary", "Jones")
            EnterAttorney(w, "EditAttorney", "Bob Counsel")
            w.btnSaveParty.PerformClick()
            c = Finish(w, w.CaseWizard)
        End Using

        ' The parties are loaded by case index; each party's aReference points to its attorney's
        ' row.
        Dim people = GenLit.MA.Person.GetPeople(c.index).Cast(Of GenLit.MA.Person)()
        Dim mary = people.Single(Function(p) p.glType = "Defendant")
        Assert.Equal("Bob Counsel", GenLit.MA.Attorney.GetAttorney(mary.aReference).fullName)
        Assert.Equal("1 Main St, Boston, MA", people.Single(Function(p) p.glType = "Plaintiff").AddressString)
        AssertCaseFolder(c)

        Using w = Reopen(Of frmMAGenLit)(c)
            Assert.Equal("Smith v. Jones", w.txtCaseName.Text)
            Assert.True(w.optCaseDistrict.Checked)
            Assert.Equal("Boston", w.txtCaseDistrict.Text)
            Assert.Equal("Ann Lee", w.cmbCaseAttorney.Text)
            w.CaseWizard.SetNextPage()
            ' The parties list shows the last name first, while the name box shows the first name
            ' first.
            Pick(w.lstParties, Function(i) i.Text = "Smith, John")
            Assert.Equal("John Smith", w.txtName.Text)
            Assert.Equal("555-1212", w.txtPhone.Text)
            Assert.True(w.optPlaintiff.Checked)
            Assert.Equal("Ann Lee", w.txtAttorney.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Divorce_PartiesMarriageAndTwoChildren_AreSavedAndShownOnEdit()
        Dim c As TLCase
        Using w As New frmMADivorce
            w.Show()
            w.txtCaseName.Text = "Doe v. Doe"
            ' This wizard has fixed plaintiff and defendant editors instead of a party list; the
            ' next pages hold the marriage and the children.
            w.CaseWizard.SetNextPage()
            EnterName(w, "EditPlaintiffName", "Jane", "Doe")
            EnterAddress(w, "EditPlaintiffAddress", "1 Main St", "Boston")
            w.txtPlaintiffSSN.Text = "111-22-3333"
            w.optPlaintiffFemale.Checked = True
            EnterAttorney(w, "EditPlaintiffAttorney")
            EnterName(w, "EditDefendantName", "John", "Doe")
            EnterAttorney(w, "EditDefendantAttorney", "Bob Counsel")
            w.CaseWizard.SetNextPage()
            w.txtCaseMarriageCity.Text = "Salem"
            ' The date is given as text; the check below uses the VB literal #6/1/2001#, which is
            ' month-first, so the two agree under a month-first culture.
            w.dtCaseDOM.EditValue = "6/1/2001"
            w.CaseWizard.SetNextPage()
            EnterName(w, "EditChildName", "Tim", "Doe")
            ' Each child is saved on its own, giving the two child rows counted after Finish.
            w.btnSaveChild.PerformClick()
            EnterName(w, "EditChildName", "Sue", "Doe")
            w.btnSaveChild.PerformClick()
            c = Finish(w, w.CaseWizard)
        End Using

        Dim defendant = Divorce.Common.Party.GetParty(c.dReference)
        Assert.Equal("Jane Doe", Divorce.Common.Party.GetParty(c.pReference).fullName)
        ' The defendant's custom5 holds the reference to the outside attorney's row, and the
        ' case's ocReference must hold the same value.
        Assert.Equal("Bob Counsel", Divorce.Common.OpposingCounsel.GetOpposingCounsel(defendant.custom5).fullName)
        Assert.Equal(defendant.custom5, c.ocReference)
        Assert.Equal(2, Divorce.Common.Child.GetChildren(c.index).Count)
        AssertCaseFolder(c)

        Using w = Reopen(Of frmMADivorce)(c)
            Assert.Equal("Doe v. Doe", w.txtCaseName.Text)
            ' Which party the firm represents was never set in the New Case pass, so this checks
            ' the saved default.
            Assert.True(w.optCasePlaintiff.Checked)
            Assert.Equal("Jane Doe", w.txtPlaintiffName.Text)
            Assert.Equal("1 Main St, Boston, MA", w.txtPlaintiffAddress.Text)
            Assert.Equal("111-22-3333", w.txtPlaintiffSSN.Text)
            Assert.True(w.optPlaintiffFemale.Checked)
            Assert.Equal("Ann Lee", w.txtPlaintiffAttorney.Text)
            Assert.Equal("Bob Counsel", w.txtDefendantAttorney.Text)
            Assert.Equal("Salem", w.txtCaseMarriageCity.Text)
            Assert.Equal(#6/1/2001#, CDate(w.dtCaseDOM.EditValue))
            ' The children are sorted before comparison, since the list's order is not fixed.
            Assert.Equal({"Sue Doe", "Tim Doe"}, w.lstChildren.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n))
        End Using
    End Sub

    <Fact>
    Public Sub Probate_DecedentAndAdministratorWithTwoRoles_AreSavedAndShownOnEdit()
        Dim c As TLCase
        Using w As New frmMAProbate
            w.Show()
            w.txtCaseName.Text = "Estate of Al Dean"
            w.txtTrustName.Text = "Dean Trust"
            w.CaseWizard.SetNextPage()
            w.btnSaveParty.PerformClick()   ' no role chosen: nothing is saved
            ' After the first page the case already has an index, so it can be read from m_case
            ' before Finish.
            Assert.Empty(Probate.Common.Person.GetPeople(CType(Priv(w, "m_case"), TLCase).index))

            w.cmbPartyTypes.EditValue = "Decedent"
            EnterName(w, "EditName", "Al", "Dean")
            EnterAddress(w, "EditAddress", "1 Main St", "Boston")
            w.dtDOD.EditValue = "3/4/2020"
            w.btnSaveParty.PerformClick()
            ' One edit value names two roles; saving it makes one person row per role, so the two
            ' saves give the three rows checked below.
            w.cmbPartyTypes.EditValue = "Administrator, Executor"
            EnterName(w, "EditName", "Bea", "Dean")
            EnterAttorney(w, "EditAttorney", "Bob Counsel")
            w.btnSaveParty.PerformClick()
            c = Finish(w, w.CaseWizard)
        End Using

        Dim people = Probate.Common.Person.GetPeople(c.index).Cast(Of Probate.Common.Person)()
        Assert.Equal({"Administrator", "Decedent", "Executor"}, people.Select(Function(p) p.pType).OrderBy(Function(r) r))
        Assert.Equal(#3/4/2020#, CDate(people.Single(Function(p) p.pType = "Decedent").dod))
        ' The outside attorney is stored on the Executor row and is shown again when the
        ' Administrator row is picked on edit, so both role rows carry it.
        Assert.Equal("Bob Counsel", Probate.Common.Attorney.GetAttorney(people.Single(Function(p) p.pType = "Executor").aRef).fullName)
        AssertCaseFolder(c)

        Using w = Reopen(Of frmMAProbate)(c)
            Assert.Equal("Estate of Al Dean", w.txtCaseName.Text)
            Assert.Equal("Dean Trust", w.txtTrustName.Text)
            w.CaseWizard.SetNextPage()
            Pick(w.lstParties, Function(i) i.SubItems(1).Text = "Decedent")
            Assert.Equal("Al Dean", w.cmbName.Text)
            Assert.Equal("1 Main St, Boston, MA", w.txtAddress.Text)
            Assert.Equal(#3/4/2020#, CDate(w.dtDOD.EditValue))
            Pick(w.lstParties, Function(i) i.SubItems(1).Text = "Administrator")
            Assert.Equal("Bob Counsel", w.txtAttorney.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PersonalInjury_PlaintiffAndDefendant_AreSavedAndShownOnEdit()
        Dim c As TLCase
        Using w As New frmMAPI
            w.Show()
            w.txtCaseName.Text = "Roe v. Shop"
            w.CaseWizard.SetNextPage()
            ' This wizard's party type is a plain list, set through SelectedItem rather than
            ' EditValue.
            w.cmbPartyTypes.SelectedItem = "Plaintiff"
            EnterName(w, "EditName", "Rita", "Roe")
            EnterAddress(w, "EditAddress", "1 Main St", "Boston")
            w.dtAccident.EditValue = "5/6/2022"
            w.optFemale.Checked = True
            EnterAttorney(w, "EditAttorney")
            w.btnSaveParty.PerformClick()
            w.cmbPartyTypes.SelectedItem = "Defendant"
            EnterName(w, "EditName", "Sam", "Shop")
            EnterAttorney(w, "EditAttorney", "Bob Counsel")
            w.btnSaveParty.PerformClick()
            c = Finish(w, w.CaseWizard)
        End Using

        Dim people = PersonalInjury.MA.Person.GetPeople(c.index).Cast(Of PersonalInjury.MA.Person)()
        Assert.Equal(#5/6/2022#, CDate(people.Single(Function(p) p.pType = "Plaintiff").doa))
        Assert.Equal("Bob Counsel", PersonalInjury.MA.Attorney.GetAttorney(people.Single(Function(p) p.pType = "Defendant").aReference).fullName)
        AssertCaseFolder(c)

        Using w = Reopen(Of frmMAPI)(c)
            Assert.Equal("Roe v. Shop", w.txtCaseName.Text)
            w.CaseWizard.SetNextPage()
            Pick(w.lstParties, Function(i) i.SubItems(1).Text = "Plaintiff")
            Assert.Equal("Rita Roe", w.cmbName.Text)
            Assert.Equal("1 Main St, Boston, MA", w.txtAddress.Text)
            Assert.Equal(#5/6/2022#, CDate(w.dtAccident.EditValue))
            Assert.True(w.optFemale.Checked)
            Assert.Equal("Ann Lee", w.txtAttorney.Text)
            Pick(w.lstParties, Function(i) i.SubItems(1).Text = "Defendant")
            Assert.Equal("Bob Counsel", w.txtAttorney.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Corporate_CorporationAndOfficers_AreSavedAndShownOnEdit()
        Dim c As TLCase
        Using w As New frmMACorporate
            w.Show()
            w.txtCaseName.Text = "Acme filings"
            w.CaseWizard.SetNextPage()
            w.txtCorpName.Text = "Acme Inc"
            w.optPublicYes.Checked = True
            EnterAddress(w, "EditCorporationAddress", "5 Mill Rd", "Lowell")
            w.CaseWizard.SetNextPage()
            ' Two roles are ticked through the drop-down, so the single save below yields a
            ' President row and a Director row for the same person.
            CheckInList(w.cmbPartyTypes, "President", "Director")
            w.txtName.Text = "Pat Boss"
            EnterAddress(w, "EditAddress", "1 Main St", "Boston")
            w.btnSaveParty.PerformClick()
            ' Here the role is set through EditValue directly, giving the third row without
            ' opening the list.
            w.cmbPartyTypes.EditValue = "Registered Agent"
            w.txtName.Text = "Reg Agent"
            w.btnSaveParty.PerformClick()
            c = Finish(w, w.CaseWizard)
        End Using

        Dim corp = Corporate.MA.Corporation.GetCorporation(c.cReference)
        Assert.Equal("Acme Inc", corp.corporateName)
        Assert.True(corp.publiclyTraded)
        Assert.Equal({"Director", "President", "Registered Agent"}, Corporate.MA.Party.GetParties(c.index).Cast(Of Corporate.MA.Party).Select(Function(p) p.coType).OrderBy(Function(r) r))
        AssertCaseFolder(c)

        Using w = Reopen(Of frmMACorporate)(c)
            Assert.Equal("Acme filings", w.txtCaseName.Text)
            w.CaseWizard.SetNextPage()
            Assert.Equal("Acme Inc", w.txtCorpName.Text)
            Assert.True(w.optPublicYes.Checked)
            Assert.Equal("5 Mill Rd, Lowell, MA", w.txtCorpAddress.Text)
            w.CaseWizard.SetNextPage()
            Pick(w.lstParties, Function(i) i.SubItems(1).Text = "President")
            ' Picking the President row shows only that row's role, not both roles ticked when it
            ' was saved.
            Assert.Equal("President", w.cmbPartyTypes.EditValue)
            Assert.Equal("Pat Boss", w.txtName.Text)
            Assert.Equal("1 Main St, Boston, MA", w.txtAddress.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RealEstate_PropertyDeedMortgageAndParties_AreSavedAndShownOnEdit()
        Dim c As TLCase
        Using w As New frmMARealEstate
            w.Show()
            w.txtCaseName.Text = "7 Oak St closing"
            w.CaseWizard.SetNextPage()
            ' The deed tab is selected first, as a user would do, before its fields are filled.
            w.TabProperty.SelectedTabPage = w.PageDeed
            w.txtPropertyParcelName.Text = "Lot 7"
            EnterAddress(w, "EditPropertyAddress", "7 Oak St", "Salem")
            w.txtDeedPurchasePrice.Text = "300000"
            w.txtMortgageLoanAmount.Text = "240000"
            w.CaseWizard.SetNextPage()
            ' As in probate, "Purchaser, Borrower" saves two role rows for one person, giving
            ' three rows with the seller.
            w.cmbPartyTypes.EditValue = "Purchaser, Borrower"
            EnterName(w, "EditName", "Pam", "Buyer")
            EnterAttorney(w, "EditAttorney")
            w.btnSaveParty.PerformClick()
            w.cmbPartyTypes.EditValue = "Seller"
            EnterName(w, "EditName", "Sid", "Seller")
            EnterAttorney(w, "EditAttorney", "Bob Counsel")
            w.btnSaveParty.PerformClick()
            c = Finish(w, w.CaseWizard)
        End Using

        Assert.Equal("Lot 7", RealEstate.Common.PropertyInfo.GetProperty(c.pReference).name)
        ' The price is stored as the text entered, not as a number, and the loan amount goes into
        ' a Money row whose type is Mortgage.
        Assert.Equal("300000", RealEstate.Common.Deed.GetDeeds(c.index).Cast(Of RealEstate.Common.Deed).Single().purchase_price)
        Assert.Equal("240000", RealEstate.Common.Money.GetAllMoney(c.index).Cast(Of RealEstate.Common.Money).Single(Function(m) m.reType = "Mortgage").loan_amount)
        Dim people = RealEstate.Common.Person.GetPeople(c.index).Cast(Of RealEstate.Common.Person)()
        Assert.Equal({"Borrower", "Purchaser", "Seller"}, people.Select(Function(p) p.reType).OrderBy(Function(r) r))
        Assert.Equal("Bob Counsel", RealEstate.Common.Attorney.GetAttorney(people.Single(Function(p) p.reType = "Seller").aReference).fullName)
        AssertCaseFolder(c)

        Using w = Reopen(Of frmMARealEstate)(c)
            Assert.Equal("7 Oak St closing", w.txtCaseName.Text)
            w.CaseWizard.SetNextPage()
            w.TabProperty.SelectedTabPage = w.PageDeed
            Assert.Equal("Lot 7", w.txtPropertyParcelName.Text)
            Assert.Equal("7 Oak St, Salem, MA", w.txtPropertyAddress.Text)
            Assert.Equal("300000", w.txtDeedPurchasePrice.Text)
            Assert.Equal("240000", w.txtMortgageLoanAmount.Text)
            w.CaseWizard.SetNextPage()
            Pick(w.lstParties, Function(i) i.SubItems(1).Text = "Seller")
            Assert.Equal("Sid Seller", w.cmbName.Text)
            Assert.Equal("Bob Counsel", w.txtAttorney.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WorkersComp_EmployeeEmployerAndInjury_AreSavedAndShownOnEdit()
        Dim c As TLCase
        Using w As New frmMAWorkersComp
            w.Show()
            w.txtCaseName.Text = "Worker claim"
            ' The employee option is set on the case page; the new-case tests set it for this
            ' wizard alone before moving on.
            w.optEmployee.Checked = True
            w.CaseWizard.SetNextPage()
            EnterName(w, "EditEmployeeName", "Ed", "Worker")
            EnterAddress(w, "EditEmployeeAddress", "1 Main St", "Boston")
            w.txtEmployeeSSN.Text = "123-45-6789"
            w.optEmployeeMarried.Checked = True
            ' The employer's fields are on their own tab, selected before they are filled and
            ' again before they are checked.
            w.tabParties.SelectedTabPage = w.pageEmployer
            w.cmbEmployerName.Text = "Acme Co"
            EnterAttorney(w, "EditEmployerAttorney", "Bob Counsel")
            w.CaseWizard.SetNextPage()
            w.txtInjuryType.Text = "Back strain"
            c = Finish(w, w.CaseWizard)
        End Using

        Dim employee = WorkersComp.MA.Employee.GetPerson(c.eReference)
        Assert.Equal("Ed Worker", employee.nameFML)
        ' The marital choice is stored as lower-case text, and the attorney's full name is stored
        ' on the employee and employer rows themselves.
        Assert.Equal("married", employee.maritalStatus)
        Assert.Equal("Ann Lee", employee.aFullName)
        Assert.Equal("Bob Counsel", WorkersComp.MA.Employer.GetPerson(c.rReference).aFullName)
        Assert.Equal("Back strain", WorkersComp.MA.Injury.GetInjury(c.jReference).type)
        AssertCaseFolder(c)

        Using w = Reopen(Of frmMAWorkersComp)(c)
            Assert.Equal("Worker claim", w.txtCaseName.Text)
            Assert.True(w.optEmployee.Checked)
            w.CaseWizard.SetNextPage()
            Assert.Equal("Ed Worker", w.txtEmployeeName.Text)
            Assert.Equal("1 Main St, Boston, MA", w.txtEmployeeAddress.Text)
            Assert.Equal("123-45-6789", w.txtEmployeeSSN.Text)
            Assert.True(w.optEmployeeMarried.Checked)
            w.tabParties.SelectedTabPage = w.pageEmployer
            Assert.Equal("Acme Co", w.cmbEmployerName.Text)
            Assert.Equal("Bob Counsel", w.txtEmployerAttorney.Text)
            w.CaseWizard.SetNextPage()
            Assert.Equal("Back strain", w.txtInjuryType.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditCase_ChangedRadioChoices_AreSavedAndShownAgain()
        ' The case is saved directly with the district text in custom2 and the firm attorney's
        ' number as its reference, so the wizard opens with the district option already set.
        Dim c As New TLCase With {.caseName = "Smith v. Jones", .state = "MA", .aop = "General Litigation", .custom2 = "Boston", .aReference = "555"}
        c.Save()
        Using w = Reopen(Of frmMAGenLit)(c)
            Assert.True(w.optCaseDistrict.Checked)
            ' Switching to Superior and to Inactive must be saved on Finish, and the switch
            ' empties the district text held in custom2.
            w.optCaseSuperior.Checked = True
            w.optCaseInactive.Checked = True
            w.CaseWizard.SetNextPage()
            Finish(w, w.CaseWizard)
        End Using
        Assert.Equal("", TLCase.GetCase(c.index).custom2)
        Using w = Reopen(Of frmMAGenLit)(c)
            Assert.True(w.optCaseSuperior.Checked)
            Assert.True(w.optCaseInactive.Checked)
            Assert.False(w.optCaseActive.Checked)
            DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(t, cap, b, i) DialogResult.Yes
        End Using
    End Sub

    <Fact>
    Public Sub SavingAParty_NamedInAnotherCase_ShowsTheConflict()
        Dim other As New TLCase With {.caseName = "Smith v. Jones", .state = "MA", .aop = "General Litigation"}
        other.Save()
        ' A person with the same name as the new plaintiff is saved under another case; the
        ' second-wizard party has no match, so only one conflict is expected.
        Call New GenLit.MA.Person With {.cReference = CStr(other.index), .firstName = "John", .lastName = "Smith", .glType = "Plaintiff"}.Save()
        Dim shown As String() = Nothing
        Using w As New frmMADivorce
            w.Show()
            w.txtCaseName.Text = "Smith v. Smith"
            w.CaseWizard.SetNextPage()
            EnterName(w, "EditPlaintiffName", "John", "Smith")
            EnterName(w, "EditDefendantName", "Jane", "Smith")
            ' Arranged before the page change, because the conflict dialog opens during the save
            ' that the page change triggers.
            WhenShown(Of dlgConflicts)(Sub(d)
                                           shown = d.lstConflicts.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                                           d.btnOK.PerformClick()
                                       End Sub)
            w.CaseWizard.SetNextPage()   ' saves both parties, each checked against the other cases
        End Using
        Assert.Equal({"John Smith (Smith v. Jones)"}, shown)
    End Sub

    <Fact>
    Public Sub NewCase_NeedsAName_ClosingAsksOnceThroughConfirmExit()
        ' The confirm-exit dialog blocks the test's thread, so a 50 ms timer answers it from
        ' inside its message loop. Each prompt uses the answer set for it, or Cancel if none is
        ' set, and the answer is reset after one use.
        Dim answer As Func(Of dlgConfirmExit, Button) = Nothing   ' the next answer; any other prompt is cancelled
        Dim asked As Integer
        Using tmr As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     Dim d As dlgConfirmExit = Application.OpenForms.OfType(Of dlgConfirmExit).FirstOrDefault(Function(x) x.Visible)
                                     If d Is Nothing Then Return
                                     ' The count is 2 prompts per wizard (a cancelled one and a
                                     ' Save and Exit), so 14 for the seven wizards, plus 1 for the
                                     ' dropped case, giving 15.
                                     asked += 1
                                     Call If(answer, Function(x) x.btnCancel)(d).PerformClick()
                                     answer = Nothing
                                 End Sub
            tmr.Start()
            For Each t As Type In {GetType(frmMADivorce), GetType(frmMAProbate), GetType(frmMARealEstate), GetType(frmMAWorkersComp), GetType(frmMAGenLit), GetType(frmMAPI), GetType(frmMACorporate)}
                Using w As Form = CType(Activator.CreateInstance(t), Form)
                    w.Show()
                    Dim wizard As DevExpress.XtraWizard.WizardControl = CType(Ctl(w, "CaseWizard"), DevExpress.XtraWizard.WizardControl)
                    wizard.SetNextPage()   ' no case name yet: the wizard keeps its case page
                    Assert.Equal(0, wizard.SelectedPageIndex)
                    CType(Ctl(w, "txtCaseName"), Control).Text = t.Name
                    ' Only this wizard needs its employee option set before it leaves the case
                    ' page.
                    If TypeOf w Is frmMAWorkersComp Then CType(w, frmMAWorkersComp).optEmployee.Checked = True
                    wizard.SetNextPage()
                    ClickWizardButton(wizard, wizard.CancelText)   ' Cancel: the wizard stays open
                    Assert.True(w.Visible)
                    ' The second Cancel is answered with Save and Exit, which must close and
                    ' dispose the wizard.
                    answer = Function(d) d.btnSaveAndExit
                    ClickWizardButton(wizard, wizard.CancelText)
                    Assert.True(w.IsDisposed, t.Name)
                End Using
            Next
            Using w As New frmMAPI
                w.Show()
                w.txtCaseName.Text = "Dropped"
                w.CaseWizard.SetNextPage()
                ' The close box is answered with Exit without Saving, so "Dropped" must be absent
                ' from the seven cases kept.
                answer = Function(d) d.btnExitNoSave
                w.Close()   ' the window's close box
            End Using
        End Using
        Assert.Equal(15, asked)
        Dim kept = TLCase.GetCases(True, "").Cast(Of TLCase)()
        Assert.Equal(7, kept.Count)
        Assert.DoesNotContain("Dropped", kept.Select(Function(c) c.caseName))
        For Each c As TLCase In kept
            AssertCaseFolder(c)
        Next
    End Sub

    ''' <summary>Makes every save of a case row fail (as a full disk does), or lets them through again.</summary>
    Private Sub FailCaseSaves(ByVal fail As Boolean)
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(m_folder, "branobex.mdb")),
              cmd As New Mono.Data.Sqlite.SqliteCommand(If(fail, "CREATE TRIGGER failcase BEFORE INSERT ON CaseInfo BEGIN SELECT RAISE(ABORT, 'disk full'); END", "DROP TRIGGER failcase"), conn)
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub NewCase_FailedCaseSave_KeepsTheCasePageAndTheWizardOpen()
        Dim errors As Integer
        ' Only message boxes with the case-save error caption are counted; every box is answered
        ' OK.
        DevExpress.XtraEditors.XtraMessageBox.Answerer = Function(text, caption, buttons, icon)
                                                             If caption = "Error Saving Case" Then errors += 1
                                                             Return DialogResult.OK
                                                         End Function
        Using tmr As New System.Windows.Forms.Timer With {.Interval = 50}
            ' Every confirm-exit prompt is answered with Save and Exit, so whether the wizard
            ' closes depends only on whether the save succeeds.
            AddHandler tmr.Tick, Sub()
                                     Dim d As dlgConfirmExit = Application.OpenForms.OfType(Of dlgConfirmExit).FirstOrDefault(Function(x) x.Visible)
                                     If d IsNot Nothing Then d.btnSaveAndExit.PerformClick()
                                 End Sub
            tmr.Start()
            For Each t As Type In {GetType(frmMADivorce), GetType(frmMAProbate), GetType(frmMARealEstate), GetType(frmMAWorkersComp), GetType(frmMAGenLit), GetType(frmMAPI), GetType(frmMACorporate)}
                Using w As Form = CType(Activator.CreateInstance(t), Form)
                    w.Show()
                    Dim wizard As DevExpress.XtraWizard.WizardControl = CType(Ctl(w, "CaseWizard"), DevExpress.XtraWizard.WizardControl)
                    CType(Ctl(w, "txtCaseName"), Control).Text = t.Name
                    If TypeOf w Is frmMAWorkersComp Then CType(w, frmMAWorkersComp).optEmployee.Checked = True
                    ' Saves are made to fail only after the name is entered, so the first page
                    ' change has everything it needs except a working save.
                    FailCaseSaves(True)
                    wizard.SetNextPage()   ' the case is not saved: the wizard keeps its case page
                    Assert.Equal(0, wizard.SelectedPageIndex)
                    FailCaseSaves(False)
                    wizard.SetNextPage()
                    FailCaseSaves(True)
                    ClickWizardButton(wizard, wizard.CancelText)   ' Save and Exit fails: the wizard stays open
                    Assert.True(w.Visible, t.Name)
                    FailCaseSaves(False)
                    ClickWizardButton(wizard, wizard.CancelText)
                    Assert.True(w.IsDisposed, t.Name)
                End Using
            Next
        End Using
        ' Two failed saves per wizard (the first page change and the first Save and Exit) across
        ' seven wizards give 14 errors; the seven successful saves leave seven cases.
        Assert.Equal(14, errors)
        Assert.Equal(7, TLCase.GetCases(True, "").Count)
    End Sub

End Class
