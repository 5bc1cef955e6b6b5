''' <summary>
''' Lets the user enter an attorney's name, BBO number and email in text boxes bound to an Attorney
''' field. Load binds them to a fresh Attorney; Shown then rebinds them to the ShallowCopy of an
''' Attorney passed in Tag, so Tag must be set before showing. Save requires a name and BBO number,
''' saves the bound object and closes with OK; Cancel closes without saving.
''' </summary>
Public Class dlgAttorney

    ''' <summary>
    ''' Kept when Tag holds no Attorney, so a new record is entered.
    ''' </summary>
    Private m_attorney As New BranoBexDB.Attorney

    Private Sub dlgAttorney_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myHelpProvider.HelpNamespace = System.IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
        SetDataBindings()
    End Sub

    ''' <summary>
    ''' Clearing first lets this run from both Load and Shown, since WinForms rejects a second
    ''' binding to the same property of one control.
    ''' </summary>
    Private Sub SetDataBindings()
        'attorney name
        txtAttorneyName.DataBindings.Clear()
        ' OnPropertyChanged pushes each keystroke into the Attorney, so Save needs no separate
        ' read of the boxes.
        txtAttorneyName.DataBindings.Add(New Binding("Text", m_attorney, "fullName", False, DataSourceUpdateMode.OnPropertyChanged))

        'bbo num
        txtAttorneyBBO.DataBindings.Clear()
        txtAttorneyBBO.DataBindings.Add(New Binding("Text", m_attorney, "bboNum", False, DataSourceUpdateMode.OnPropertyChanged))

        'email
        txtAttorneyEmail.DataBindings.Clear()
        txtAttorneyEmail.DataBindings.Add(New Binding("Text", m_attorney, "email", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        'close form without saving
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgAttorney_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If TypeOf (Me.Tag) Is BranoBexDB.Attorney Then
            m_attorney = CType(Me.Tag, BranoBexDB.Attorney).ShallowCopy()

            'set databindings
            SetDataBindings()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only the first empty field is reported, name before BBO number, and the dialog stays
        ' open with no result set.
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        'check for no name
        If txtAttorneyName.Text.Length = 0 Then
            'show a message balloon
            tipAttorney.ToolTipIcon = ToolTipIcon.Info
            tipAttorney.ToolTipTitle = "Name Required"
            tipAttorney.Show("You must enter a name for this attorney before you can save.", txtAttorneyName, 1)
            ' The 5000 ms call keeps the balloon up for five seconds.
            tipAttorney.Show("You must enter a name for this attorney before you can save.", txtAttorneyName, 5000)

            'don't let it validate
            Exit Sub
        End If

        'check for no BBO number
        If txtAttorneyBBO.Text.Length = 0 Then
            'show a message balloon
            tipAttorney.ToolTipIcon = ToolTipIcon.Info
            tipAttorney.ToolTipTitle = "BBO Number Required"
            tipAttorney.Show("You must enter a BBO Number (or some identifying text, such as 'None' or 'N/A') for this attorney before you can save.", txtAttorneyBBO, 1)
            tipAttorney.Show("You must enter a BBO Number (or some identifying text, such as 'None' or 'N/A') for this attorney before you can save.", txtAttorneyBBO, 5000)

            'don't let it validate
            Exit Sub
        End If

        'save attorney
        m_attorney.Save()

        'close dialog
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
