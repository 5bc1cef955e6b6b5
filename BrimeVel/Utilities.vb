Imports System.IO
Imports System.Net
Imports OSIcon
Imports LEAP

Module Utilities

    ''' <summary>
    ''' Creates the path for a database Document
    ''' </summary>
    ''' <param name="thisTemplate">The Document to determine the path to</param>
    ''' <param name="DocumentsPath">The path to the Documents folder to use</param>
    ''' <returns>A string representing the path for that document</returns>
    ''' <remarks></remarks>
    Friend Function GetTemplatePath(ByRef thisTemplate As BranoBexDB.Document, ByRef DocumentsPath As String) As String
        ' Example: DocumentsPath "C:\Docs", state "MA", aop "GenLit", formType "Pleadings",
        ' documentFileName "Complaint" and fileType "docx" give
        ' "C:\Docs\MA\GenLit\Pleadings\Complaint.docx". If any later segment is rooted,
        ' Path.Combine discards everything before it.
        Return IO.Path.Combine(IO.Path.Combine(IO.Path.Combine(IO.Path.Combine(DocumentsPath, thisTemplate.state), thisTemplate.aop), thisTemplate.formType), thisTemplate.documentFileName & "." & thisTemplate.fileType)
    End Function

    ''' <summary>
    ''' Takes a representative firm info and ensures that any instances of people with the
    ''' same BBO number as the firm info have all the fields updated in their record.
    ''' </summary>
    ''' <param name="myFirm">The firm info to check against</param>
    ''' <remarks></remarks>
    Friend Sub ForceFirmInfoUpdate(myFirm As BranoBexDB.FirmInfo)
        ' -1 Create a list of attorneys by BBO Number
        Dim myBBOList As New List(Of String)
        ' Only main-list attorneys with a non-empty BBO number are collected, so records with an
        ' empty BBO number are never updated below. myFirm is only the source of the copied
        ' values; it plays no part in choosing which records are updated.
        For Each thisRecord As BranoBexDB.Attorney In BranoBexDB.Attorney.GetAttorneys
            If thisRecord.bboNum.Length > 0 Then myBBOList.Add(thisRecord.bboNum)
        Next

        ' 10 GenLit
        ' 15 PI
        ' 20 Probate
        ' 25 Criminal
        ' 30 RealEstate
        ' 35 WC

        ' 10 Genlit
        For Each thisAtty As BranoBexDB.GenLit.MA.Attorney In BranoBexDB.GenLit.MA.Attorney.GetAttorneys
            ' List.Contains uses exact, case-sensitive string equality, so a BBO number with extra
            ' spaces or different casing is not matched.
            If myBBOList.Contains(thisAtty.bboNum) Then
                ' Connected
                thisAtty.firmName = myFirm.name
                thisAtty.address1 = myFirm.address1
                thisAtty.address2 = myFirm.address2
                thisAtty.city = myFirm.city
                thisAtty.state = myFirm.state
                thisAtty.stateFull = myFirm.stateFull
                thisAtty.zip = myFirm.zip
                thisAtty.phone = myFirm.phone
                thisAtty.fax = myFirm.fax
                ' Each matching record is saved on its own, with no Try here. An exception stops
                ' all remaining loops, and records saved before it keep the new values.
                thisAtty.Save()
            End If
        Next

        ' 15 PI
        For Each thisAtty As BranoBexDB.PersonalInjury.MA.Attorney In BranoBexDB.PersonalInjury.MA.Attorney.GetAttorneys
            If myBBOList.Contains(thisAtty.bboNum) Then
                ' Connected
                thisAtty.firmName = myFirm.name
                thisAtty.address1 = myFirm.address1
                thisAtty.address2 = myFirm.address2
                thisAtty.city = myFirm.city
                thisAtty.state = myFirm.state
                thisAtty.stateFull = myFirm.stateFull
                thisAtty.zip = myFirm.zip
                thisAtty.phone = myFirm.phone
                thisAtty.fax = myFirm.fax
                thisAtty.Save()
            End If
        Next


        ' 20 Probate
        For Each thisAtty As BranoBexDB.Probate.Common.Attorney In BranoBexDB.Probate.Common.Attorney.GetAttorneys
            If myBBOList.Contains(thisAtty.bboNum) Then
                ' Connected
                thisAtty.firmName = myFirm.name
                thisAtty.address1 = myFirm.address1
                thisAtty.address2 = myFirm.address2
                thisAtty.city = myFirm.city
                thisAtty.state = myFirm.state
                thisAtty.stateFull = myFirm.stateFull
                thisAtty.zip = myFirm.zip
                thisAtty.phone = myFirm.phone
                thisAtty.fax = myFirm.fax
                thisAtty.Save()
            End If
        Next

        ' 25 Criminal
        For Each thisAtty As BranoBexDB.Criminal.MA.Attorney In BranoBexDB.Criminal.MA.Attorney.GetAttorneys
            ' Criminal attorneys keep their BBO number in bbo rather than bboNum.
            If myBBOList.Contains(thisAtty.bbo) Then
                ' Connected
                thisAtty.firmName = myFirm.name
                thisAtty.address1 = myFirm.address1
                thisAtty.address2 = myFirm.address2
                thisAtty.city = myFirm.city
                thisAtty.state = myFirm.state
                thisAtty.stateFull = myFirm.stateFull
                thisAtty.zip = myFirm.zip
                thisAtty.phone = myFirm.phone
                thisAtty.fax = myFirm.fax
                thisAtty.Save()
            End If
        Next

        ' 30 RealEstate
        For Each thisAtty As BranoBexDB.RealEstate.Common.Attorney In BranoBexDB.RealEstate.Common.Attorney.GetAttorneys
            If myBBOList.Contains(thisAtty.bboNum) Then
                thisAtty.firmName = myFirm.name
                thisAtty.address1 = myFirm.address1
                thisAtty.address2 = myFirm.address2
                thisAtty.city = myFirm.city
                thisAtty.state = myFirm.state
                thisAtty.stateFull = myFirm.stateFull
                thisAtty.zip = myFirm.zip
                thisAtty.phone = myFirm.phone
                thisAtty.fax = myFirm.fax
                thisAtty.Save()
            End If
        Next

        ' 35 WC

        For Each thisPerson As BranoBexDB.WorkersComp.MA.Employee In BranoBexDB.WorkersComp.MA.Employee.GetAllPeople()
            ' Workers' compensation people hold their attorney's details in the a-prefixed fields.
            If myBBOList.Contains(thisPerson.aBBONum) Then
                thisPerson.aFirm = myFirm.name
                thisPerson.aAddress1 = myFirm.address1
                thisPerson.aAddress2 = myFirm.address2
                thisPerson.aCity = myFirm.city
                thisPerson.aState = myFirm.state
                thisPerson.aStateFull = myFirm.stateFull
                thisPerson.aZip = myFirm.zip
                thisPerson.aPhone = myFirm.phone
                thisPerson.aFax = myFirm.fax
                thisPerson.Save()
            End If
        Next

        For Each thisPerson As BranoBexDB.WorkersComp.MA.Employer In BranoBexDB.WorkersComp.MA.Employer.GetAllPeople
            If myBBOList.Contains(thisPerson.aBBONum) Then
                thisPerson.aFirm = myFirm.name
                thisPerson.aAddress1 = myFirm.address1
                thisPerson.aAddress2 = myFirm.address2
                thisPerson.aCity = myFirm.city
                thisPerson.aState = myFirm.state
                thisPerson.aStateFull = myFirm.stateFull
                thisPerson.aZip = myFirm.zip
                thisPerson.aPhone = myFirm.phone
                thisPerson.aFax = myFirm.fax
                thisPerson.Save()
            End If
        Next

        For Each thisPerson As BranoBexDB.WorkersComp.MA.Insurer In BranoBexDB.WorkersComp.MA.Insurer.GetAllInsurers
            If myBBOList.Contains(thisPerson.aBBONum) Then
                thisPerson.aFirm = myFirm.name
                thisPerson.aAddress1 = myFirm.address1
                thisPerson.aAddress2 = myFirm.address2
                thisPerson.aCity = myFirm.city
                thisPerson.aState = myFirm.state
                thisPerson.aStateFull = myFirm.stateFull
                thisPerson.aZip = myFirm.zip
                thisPerson.aPhone = myFirm.phone
                thisPerson.aFax = myFirm.fax
                thisPerson.Save()
            End If
        Next

        For Each thisPerson As BranoBexDB.WorkersComp.MA.ThirdParty In BranoBexDB.WorkersComp.MA.ThirdParty.GetAllPeople
            If myBBOList.Contains(thisPerson.aBBONum) Then
                thisPerson.aFirm = myFirm.name
                thisPerson.aAddress1 = myFirm.address1
                thisPerson.aAddress2 = myFirm.address2
                thisPerson.aCity = myFirm.city
                thisPerson.aState = myFirm.state
                thisPerson.aStateFull = myFirm.stateFull
                thisPerson.aZip = myFirm.zip
                thisPerson.aPhone = myFirm.phone
                thisPerson.aFax = myFirm.fax
                thisPerson.Save()
            End If
        Next

        For Each thisPerson As BranoBexDB.WorkersComp.MA.ThirdPartyInsurer In BranoBexDB.WorkersComp.MA.ThirdPartyInsurer.GetAllInsurers
            If myBBOList.Contains(thisPerson.aBBONum) Then
                thisPerson.aFirm = myFirm.name
                thisPerson.aAddress1 = myFirm.address1
                thisPerson.aAddress2 = myFirm.address2
                thisPerson.aCity = myFirm.city
                thisPerson.aState = myFirm.state
                thisPerson.aStateFull = myFirm.stateFull
                thisPerson.aZip = myFirm.zip
                thisPerson.aPhone = myFirm.phone
                thisPerson.aFax = myFirm.fax
                thisPerson.Save()
            End If
        Next
    End Sub

    ''' <summary>
    ''' theDocInfo must not be Nothing. This method does not create MyUXGUID; LogUXEvent does.
    ''' </summary>
    Friend Sub LogAnalyticsEvent(ByVal theEventType As AnalyticsEvent, ByVal theDocInfo As BranoBexDB.Document, ByVal IsCustom As Boolean)
        ' With all three enum members handled below, "Open Document" remains only for an
        ' AnalyticsEvent value outside those three.
        Dim Event_Type As String = "Open Document"
        Dim PathData As String()
        Dim CustomData As String()
        Dim myException As System.Exception = Nothing

        ' Set the Event Type appropriately
        Select Case theEventType
            Case AnalyticsEvent.CreatedBlankDocument
                Event_Type = "Created Blank Document"
            Case AnalyticsEvent.CreatedCaseDocument
                Event_Type = "Created Document for Case"
            Case AnalyticsEvent.CreatedSearchDocument
                Event_Type = "Created Document from Search"
        End Select

        ' The entries are positional. The empty entry keeps IsCustom in the ninth position.
        PathData = New String() {Event_Type, theDocInfo.documentFileName, theDocInfo.state, theDocInfo.formType, theDocInfo.aop, DateTime.Now.ToString, My.Settings.MyUXGUID, String.Empty, IsCustom.ToString}
        ' Always sends "1", whatever the actual license state.
        CustomData = New String() {"1"} 'License Status

        ' TrackingId is shared with LogUXEvent, which sets the UX ID. It must be reassigned before
        ' every hit, or the hit goes to whichever ID was set last.
        Analytics.Google.Constants.TrackingId = My.Settings.DocTrackingID
        ' There is no Try around this call, unlike in LogUXEvent, so an exception thrown by Hit
        ' reaches the caller. Only an error returned through myException is logged below.
        Analytics.Google.Methods.Hit(PathData, CustomData, My.Settings.MyUXGUID, Analytics.Google.AnalyticsSession.None, myException)

        ' If an exception occurred, note it and move on
        If Not myException Is Nothing Then
            My.Application.Log.WriteEntry("Error sending Analytics data: " & myException.Message)
            My.Application.Log.WriteException(myException)
        End If
    End Sub

    ''' <summary>
    ''' Sends a UX nalytics data to the UX tracking property
    ''' </summary>
    ''' <param name="theModuleName">The name of the *module* (Class, form, etc.) that called this method</param>
    ''' <param name="theEventName">The name of the *function* that is calling this method</param>
    ''' <remarks></remarks>
    Friend Sub LogUXEvent(ByVal theModuleName As String, ByVal theEventName As String)

        ' If we don't have a GUID yet, get one
        If My.Settings.MyUXGUID.Length = 0 Then
            ' Stored in the setting so that later events reuse the same ID. It survives a restart
            ' only if the settings are saved.
            My.Settings.MyUXGUID = System.Guid.NewGuid.ToString
        End If

        ' If we're in BetaMode, log UX events locally
        If My.Settings.IsBeta Or My.Settings.EnableUXReporting Then
            ' Runs when either IsBeta or EnableUXReporting is set, not only in beta mode. Any
            ' failure inside this block, such as a Nothing name, is swallowed and the web hit
            ' below still runs.
            Try
                Dim outFile As StreamWriter
                Dim finalPath As String
                Dim cleanModuleName As String
                Dim cleanEventName As String
                finalPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "uxdata.log")

                ' Open the outFile stream
                Try
                    ' A log file that cannot be opened skips only the local write; the web hit
                    ' below is still sent for this event.
                    outFile = New StreamWriter(finalPath, True)
                Catch ex As Exception
                    ' Just ignore it and move on - we can try again next time
                    Throw
                End Try

                ' Replace single quotes with '\''
                cleanModuleName = theModuleName.Replace("'", "\'")
                ' Only single quotes are escaped. The surrounding double quotes keep a comma
                ' inside a name within one field for readers that honour quoting.
                cleanEventName = theEventName.Replace("'", "\'")

                ' Enclose cleaned names in double quotes
                cleanModuleName = """" & cleanModuleName & """"
                cleanEventName = """" & cleanEventName & """"

                ' Write Event Data to the File
                Try
                    ' One appended line per event: a new per-line GUID, module, event, local time
                    ' in the current culture, application version and installation GUID.
                    outFile.WriteLine(System.Guid.NewGuid.ToString & "," & cleanModuleName & _
                                      "," & cleanEventName & "," & DateTime.Now & _
                                      "," & My.Application.Info.Version.ToString & "," & My.Settings.MyUXGUID)
                Catch ex As Exception

                Finally
                    ' The Finally closes the file even when the write fails, so the next event can
                    ' open it again.
                    outFile.Close()
                End Try

            Catch ex As Exception

            End Try
        End If

        ' Send UX data to Google
        Dim PathData As String()
        Dim CustomData As String()
        Dim myException As System.Exception = Nothing
        Dim myResult As Boolean

        PathData = New String() {theModuleName, theEventName, My.Settings.MyUXGUID, DateTime.Now.ToString, My.Settings.LicenseNumber.ToString, Licensing.validproduct.ToString}
        ' Always "1", whatever the license state.
        CustomData = New String() {"1"} 'License Status

        Analytics.Google.Constants.TrackingId = My.Settings.UXTrackingID

        ' The Initial UX Event should trigger a session start; the last event should trigger a session end
        Dim mySession As Analytics.Google.AnalyticsSession
        ' A session starts only when theEventName is "frmMain" and theModuleName is
        ' "frmMain_Load", and stops only for "frmMain_FormClosing". Callers must pass the
        ' arguments in that order for sessions to open and close.
        If theEventName = "frmMain" Then
            ' See if we're in a Load event or the Main Form has been closed

            If theModuleName = "frmMain_Load" Then
                mySession = Analytics.Google.AnalyticsSession.Start
            ElseIf theModuleName = "frmMain_FormClosing" Then
                mySession = Analytics.Google.AnalyticsSession.Stop
            Else
                mySession = Analytics.Google.AnalyticsSession.None
            End If

        Else
            mySession = Analytics.Google.AnalyticsSession.None
        End If


        ' Exceptions thrown by Hit are logged here. Errors that Hit returns through myException
        ' are logged separately below.
        Try
            myResult = Analytics.Google.Methods.Hit(PathData, CustomData, My.Settings.MyUXGUID, mySession, myException)
        Catch ex As Exception
            My.Application.Log.WriteEntry("Error performing analytics hit")
            My.Application.Log.WriteException(ex)
        End Try


        ' If an exception occurred, note it and move on
        If Not myException Is Nothing Then
            My.Application.Log.WriteEntry("Error sending Analytics data: " & myException.Message)
            My.Application.Log.WriteException(myException)
        End If

    End Sub

    ''' <summary>
    ''' Checks when TurboLaw was first run; 
    ''' If True, this is a "new" first run, and the date of this run is recorded
    ''' If False, this is NOT a first run, and we can continue
    ''' </summary>
    ''' <returns>True if this is a "new" first run, False if this is not the first run</returns>
    ''' <remarks>This method exists to deal with a bug in the previous release that would
    ''' reset the first run date to an old date if the user upgraded.</remarks>
    Public Function isFirstRun() As Boolean
        Dim finalPath As String

        finalPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "dit.dat")
        If File.Exists(finalPath) Then
            Dim thisFile As FileStream = File.OpenRead(finalPath)
            Dim fileData As Byte()
            ' ReDim takes an upper bound, so the array has Length + 1 elements and the last one
            ' stays zero after the Read.
            ReDim fileData(thisFile.Length)
            thisFile.Read(fileData, 0, thisFile.Length)
            thisFile.Close()

            ' BitConverter.ToString produces dash-separated hex pairs, e.g. the bytes 0x31 0x32
            ' become "31-32". IsDate is tested against that text, not against the decoded file
            ' contents. An empty file gives a count of 0 and an empty string, so the function
            ' returns False.
            If IsDate(BitConverter.ToString(fileData, 0, UBound(fileData))) Then
                Return True
            Else
                Return False
            End If
        Else
            ' Save today's date as the first run
            Dim thisFile As FileStream = File.Create(finalPath)
            Dim dataToWrite As String
            Dim encodedData As Byte()
            ' Written as UTF-8 text in the current culture's short date and time format. GetBytes
            ' adds no byte-order mark.
            dataToWrite = System.DateTime.Today.ToString()
            encodedData = New System.Text.UTF8Encoding().GetBytes(dataToWrite)
            thisFile.Write(encodedData, 0, encodedData.Length)
            thisFile.Close()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the path to the global application data folder for TurboLaw -- possibly only accessible for reading by non-privileged users
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetTurboLawGlobalAppDataFolder() As String
        Dim myPath As String
        ' Falls back to the application folder when the shared folder is missing. frd.dat is then
        ' read and written beside the executable.
        myPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        myPath = IO.Path.Combine(myPath, "TurboLaw")

        ' Verify path exists
        If Not My.Computer.FileSystem.DirectoryExists(myPath) Then
            ' if it doesn't exist, fall back to the current path
            myPath = My.Application.Info.DirectoryPath
        End If

        Return myPath
    End Function

    ''' <summary>
    ''' Returns the path to the imprinted HKLM TurboLaw key, workin 32- or 64-bit instantiations
    ''' of TurboLaw (though 64-bit isn't currently supported).
    ''' </summary>
    '''
    ''' <returns>A string representing the registry key that references TurboLaw</returns>
    ''' <remarks>Registry path is determined based upon the system architecture (32- or 64-bit) and is accessible to all users on the system</remarks>
    Public Function GetTurboLawRegistryKey() As String
        Dim systemRegistryPath As String
        ' IntPtr.Size gives the bitness of this process, not of Windows: 4 bytes means 32 and 8
        ' means 64. On the .NET Framework it is only ever 4 or 8, so Case Else just repeats the
        ' 32-bit path.
        Select Case IntPtr.Size * 8
            Case 32
                systemRegistryPath = "HKEY_LOCAL_MACHINE\Software\Promethean\TurboLaw"
            Case 64
                ' Windows redirects a 32-bit process's HKLM\Software access into WOW6432Node, so
                ' the 32-bit string above and this explicit 64-bit path reach the same HKLM key.
                systemRegistryPath = "HKEY_LOCAL_MACHINE\Software\WOW6432Node\Promethean\TurboLaw"
            Case Else
                systemRegistryPath = "HKEY_LOCAL_MACHINE\Software\Promethean\TurboLaw"
        End Select

        Return systemRegistryPath
    End Function

    ''' <summary>
    ''' Returns the path to the individual user HKCU Registry key, works in 32- or 64-bit instantiations
    ''' of TurboLaw. Registry path is determined based upon the system architecture (32- or 64-bit).
    ''' </summary>
    ''' <returns>A string representing the registry key that references TurboLaw</returns>
    ''' <remarks>This branch of the Registry is unique for each user, and accessible to them alone</remarks>
    Public Function GetTurboLawUserRegistryKey() As String
        Dim systemRegistryPath As String
        Select Case IntPtr.Size * 8
            Case 32
                systemRegistryPath = "HKEY_CURRENT_USER\Software\Promethean\TurboLaw"
            Case 64
                ' Windows does not redirect HKCU\Software for 32-bit processes, so a 64-bit
                ' process uses the same HKCU key as a 32-bit process.
                systemRegistryPath = "HKEY_CURRENT_USER\Software\Promethean\TurboLaw"
            Case Else
                systemRegistryPath = "HKEY_CURRENT_USER\Software\Promethean\TurboLaw"
        End Select

        Return systemRegistryPath
    End Function

    ''' <summary>
    ''' Attempts to read the specified setting value from the HKCU registry branch; if that is empty, pulls from the HKLM branch instead
    ''' </summary>
    ''' <param name="settingName">The name of the registry value to read</param>
    ''' <returns>A string representing the setting's value</returns>
    ''' <remarks>The default return value is a zero-length String, NOT a Null String</remarks>
    Public Function GetOldSetting(ByVal settingName As String) As String
        ' Registry.GetValue returns Nothing when the key itself is missing; the String.Empty
        ' default applies only when the key exists but the value does not. CStr passes Nothing
        ' through, so both cases reach the check below.
        Dim myResult As String = CStr(My.Computer.Registry.GetValue(GetTurboLawUserRegistryKey, settingName, String.Empty))
        ' An empty HKCU value is treated like a missing one, so an empty per-user value cannot
        ' hide a machine-wide value.
        If String.IsNullOrEmpty(myResult) Then myResult = CStr(My.Computer.Registry.GetValue(GetTurboLawRegistryKey, settingName, String.Empty))
        Return myResult
    End Function

    ''' <summary>
    ''' Save the specified setting value to the HKCU branch of the Registry
    ''' </summary>
    ''' <param name="settingName">The name of the registry setting to be saved</param>
    ''' <param name="settingValue">The value of the registry setting to be saved</param>
    ''' <remarks></remarks>
    Public Sub SaveOldSetting(ByVal settingName As String, ByVal settingValue As String)
        Try
            ' Only UnauthorizedAccessException is caught; any other registry exception reaches the
            ' caller. Because GetOldSetting checks HKCU first, a non-empty value saved here takes
            ' precedence over the HKLM value.
            My.Computer.Registry.SetValue(GetTurboLawUserRegistryKey, settingName, settingValue, Microsoft.Win32.RegistryValueKind.String)
        Catch ex As System.UnauthorizedAccessException
            My.Application.Log.WriteEntry("Error saving setting to HKCU branch of the registry.")
        End Try
    End Sub

    ''' <summary>
    ''' Determines when TurboLaw was first installed, for in-app licensing purposes; recovers gracefully if data is missing or erroneous
    ''' </summary>
    ''' <returns>Date/Time that TurboLaw was initially installed</returns>
    ''' <remarks></remarks>
    Public Function GetFirstRunDate() As Date
        Dim myPath As String
        myPath = GetTurboLawGlobalAppDataFolder()

        ' FileNotFoundException and DirectoryNotFoundException both derive from IOException, so
        ' their Catch clauses must stay above the general IOException clause or that clause would
        ' catch them first. An exception thrown inside any of these Catch blocks goes straight to
        ' the caller and skips the message-box clause at the bottom.
        Try

            ' The date is written with DateTime.Today.ToString and read back with DateTime.Parse,
            ' both using the current culture. If the Windows date format changes between runs,
            ' parsing can fail or swap day and month, e.g. "03/04" read as 3 April instead of 4
            ' March.
            GetFirstRunDate = DateTime.Parse(My.Computer.FileSystem.ReadAllText(IO.Path.Combine(myPath, "frd.dat")))

        Catch ex As FileNotFoundException
            ' First Run Info doesn't exist - create it and set the first run date to today
            Try
                My.Computer.FileSystem.WriteAllText(IO.Path.Combine(myPath, "frd.dat"), DateTime.Today.ToString, False)
            Catch exWriter As IO.IOException
                ' As we're actively writing the file somewhere else, wait for the thread to finish writing then move on
                System.Threading.Thread.Sleep(1000)
                ' This branch runs when another process holds frd.dat open for writing. After one
                ' second it reads the file once; if the file still does not exist, the Throw below
                ' rethrows the original write error.
                If My.Computer.FileSystem.FileExists(IO.Path.Combine(myPath, "frd.dat")) Then
                    Try
                        GetFirstRunDate = DateTime.Parse(My.Computer.FileSystem.ReadAllText(IO.Path.Combine(myPath, "frd.dat")))
                        Exit Function
                    Catch exReader As Exception
                        Throw
                    End Try
                End If
                Throw
            Catch exOther As Exception
                Throw
            End Try
            ' Reached only after the write above succeeded, so the stored date and the returned
            ' date agree.
            GetFirstRunDate = DateTime.Today
        Catch ex As System.IO.DirectoryNotFoundException
            ' Doesn't exist - create it and set the first run date to today
            Try
                My.Computer.FileSystem.CreateDirectory(myPath)
                My.Computer.FileSystem.WriteAllText(IO.Path.Combine(myPath, "frd.dat"), DateTime.Today.ToString, False)
            Catch

                Throw

            End Try
            GetFirstRunDate = DateTime.Today

        Catch ex As IO.IOException
            ' The file exists but is locked. This waits one second and retries the read once. A
            ' second failure propagates without the message box, because an exception raised
            ' inside a Catch block is not handled by the sibling Catch clauses.
            System.Threading.Thread.Sleep(1000)
            Try
                GetFirstRunDate = DateTime.Parse(My.Computer.FileSystem.ReadAllText(IO.Path.Combine(myPath, "frd.dat")))
                Exit Function
            Catch exReader As Exception
                Throw
            End Try

        Catch ex As Exception
            ' Covers everything not caught above, such as a FormatException from unparseable text
            ' or an UnauthorizedAccessException. The user sees the box and the exception is still
            ' rethrown, so every caller must handle it.
            DevExpress.XtraEditors.XtraMessageBox.Show("TurboLaw Update could not determine when TurboLaw was installed." & ControlChars.CrLf &
                                                        "This may be caused by tampering with TurboLaw's registration" & ControlChars.CrLf &
                                                        "information. TurboLaw Update will be unable to continue.",
                                                        "First Run Data Missing",
                                                        MessageBoxButtons.OK,
                                                        MessageBoxIcon.Error)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Gets the current registration code from the Windows Registry
    ''' </summary>
    ''' <returns>Current registration code</returns>
    ''' <remarks>Data stored in Personal Settings takes precedence</remarks>
    Public Function GetRegistrationCode() As String
        Dim myCode As String = String.Empty
        ' When LicenseNumber is nonzero nothing is read, and an empty string is returned.
        ' IsRegistered and GetSubscriptionStatus therefore treat license-number users as having no
        ' registration code.
        If My.Settings.LicenseNumber = 0 Then
            'First see if we can check in the Registry - if we can, then reading it will be faster
            Try
                ' Nothing arrives here when the whole HKCU key is missing, which is why it is
                ' replaced by String.Empty below.
                myCode = My.Computer.Registry.GetValue(GetTurboLawUserRegistryKey, "myCode", String.Empty)

                'This should be better handled better
                If myCode Is Nothing Then myCode = String.Empty
            Catch u As System.UnauthorizedAccessException
                Try
                    myCode = My.Computer.Registry.GetValue(GetTurboLawUserRegistryKey, "myCode", String.Empty)
                Catch c As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " was unable to read the TurboLaw registration information from the Windows Registry" & ControlChars.CrLf &
                                                                "because of a permissions problem - please contact your computer administrator and" & ControlChars.CrLf &
                                                                "make sure you have at least 'read' access to the 'HKEY_LOCAL_MACHINE' hive of the" & ControlChars.CrLf &
                                                                "Windows registry.",
                                                                "Error Reading Settings",
                                                                MessageBoxButtons.OK,
                                                                MessageBoxIcon.Error)
                End Try
            Catch e As System.Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " was unable to read the registration information on your computer." & ControlChars.CrLf &
                                                            "Please contact your computer administrator or " & My.Application.Info.ProductName & " tech support.", "Error Reading Settings",
                                                            MessageBoxButtons.OK,
                                                            MessageBoxIcon.Error)
            End Try
        End If
        ' On a read failure the user has already seen a message box and an empty string is
        ' returned. No exception reaches the caller.
        Return myCode
    End Function

    ''' <summary>
    ''' Grabs the current Key Number from the Windows Registry
    ''' </summary>
    ''' <returns>Current Key Number</returns>
    ''' <remarks></remarks>
    Public Function GetKeyNumber() As String
        Dim keyNum As String = String.Empty

        'First see if we can check in the Registry - if we can, then reading from it will be faster
        Try
            ' Unlike GetRegistrationCode, this read runs whatever LicenseNumber holds.
            keyNum = My.Computer.Registry.GetValue(GetTurboLawUserRegistryKey, "myKey", String.Empty)

            'This should be better handled better
            If keyNum Is Nothing Then keyNum = String.Empty
        Catch u As System.UnauthorizedAccessException
            Try
                keyNum = My.Computer.Registry.GetValue(GetTurboLawUserRegistryKey, "myKey", String.Empty)
            Catch c As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " was unable to read the registration information from the Windows Registry" & ControlChars.CrLf &
                                                            "because of a permissions problem - please contact your computer administrator and" & ControlChars.CrLf &
                                                            "make sure you have at least 'read' access to the 'HKEY_LOCAL_MACHINE' hive of the" & ControlChars.CrLf &
                                                            "Windows registry.",
                                                            "Error Reading Settings",
                                                            MessageBoxButtons.OK,
                                                            MessageBoxIcon.Error)
            End Try
        Catch e As System.Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " was unable to read the registration information on your computer." & ControlChars.CrLf &
                                                        "Please contact your computer administrator or " & My.Application.Info.ProductName & " tech support.",
                                                        "Error Reading Settings",
                                                        MessageBoxButtons.OK,
                                                        MessageBoxIcon.Error)
        End Try
        Return keyNum
    End Function

    ''' <summary>
    ''' Retrieves the subscriber's current subscription status
    ''' </summary>
    ''' <param name="theCustomerID">The customer's phone number</param>
    ''' <returns>SubscriptionInfo object containing the subscriber's subscription data</returns>
    ''' <remarks></remarks>
    Public Function GetSubscriptionStatus(ByVal theCustomerID As String) As SubscriptionInfo
        Dim mySub As New SubscriptionInfo
        Dim DaysLeft As Integer

        mySub.LicenseNumber = My.Settings.LicenseNumber
        mySub.ValidProduct = Licensing.validproduct

        mySub.RegistrationCode = GetRegistrationCode()
        mySub.KeyNumber = GetKeyNumber()

        ' An empty code sends the user down the trial branch. This also happens whenever
        ' LicenseNumber is nonzero, because GetRegistrationCode then returns an empty string.
        If mySub.RegistrationCode.Length > 0 Then
            ' Registered User
            If Not mySub.IsCodeValid Then
                ' Returns with no StatusText or StatusCaption set. Callers must not assume those
                ' fields are filled in.
                Return mySub
            End If

            ' Check Subscription Status
            If Not mySub.IsCurrent Then
                'Subscription has expired
                mySub.StatusText = "Your " & My.Application.Info.ProductName & " Updates and Support Subscription has expired." & ControlChars.CrLf & ControlChars.CrLf & "Updates will be unavailable until you renew your subscription."
                mySub.StatusCaption = "Subscription Expired"
            Else
                DaysLeft = CInt(DateDiff(DateInterval.Day, DateTime.Today, mySub.ExpireDate))

                ' This is a blocking web request that can show its own error box. Any result other
                ' than 3 clears isSubscriber, including 0 for being offline or for a malformed
                ' customer ID.
                Dim myCustType As Integer = GetSubscriptionType(theCustomerID)
                If myCustType = 3 Then
                    My.Settings.isSubscriber = True
                Else
                    My.Settings.isSubscriber = False
                End If
            End If
        Else
            ' Unregistered User

            mySub = New SubscriptionInfo(DateAdd(DateInterval.Day, My.Settings.TrialPeriod, GetFirstRunDate))
            ' The object created just above replaces mySub, so LicenseNumber, ValidProduct,
            ' RegistrationCode and KeyNumber set earlier are discarded. Its expiry is the
            ' first-run date plus TrialPeriod days, e.g. a first run of 1 March with a 30-day
            ' trial gives 31 March.
            SaveKey(mySub.KeyNumber)
            ' Trial User
            'Warn that the trial period has expired
            Dim DaysSinceFirstRun As Integer = CInt(DateDiff(DateInterval.Day, GetFirstRunDate, DateTime.Today))
            ' Example: first run on 1 March and today 15 March gives 14. A negative value means
            ' today is earlier than the stored first-run date. That case only shows a message and
            ' leaves StatusText unset.
            If DaysSinceFirstRun < 0 Then
                ' Possible Tampering, notify user
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " has detected tampering with the registration information." & ControlChars.CrLf &
                                                        "This may be due to your computer's clock/date being wrong, or it may be due to trying" & ControlChars.CrLf &
                                                        "to circumvent " & My.Application.Info.ProductName & " registration. Please check your computer's clock and make" & ControlChars.CrLf &
                                                        "sure the date and time is set correctly, otherwise please contact " & My.Application.Info.ProductName & " tech support.",
                                                        "Possible Registration Tampering",
                                                        MessageBoxButtons.OK,
                                                        MessageBoxIcon.Error)
            ElseIf DaysSinceFirstRun > My.Settings.TrialPeriod Then
                ' The test is strictly greater than TrialPeriod, so on day 30 of a 30-day trial no
                ' status is set here, while IsExpired already treats day 30 as expired.
                mySub.StatusText = "The " & CStr(My.Settings.TrialPeriod) & " day trial period for " & My.Application.Info.ProductName & " has expired on this computer." & ControlChars.CrLf &
                                    My.Application.Info.ProductName & " tried to register on-line for you, but couldn't do it" & ControlChars.CrLf &
                                    "because of a problem." & ControlChars.CrLf & ControlChars.CrLf &
                                    "Please call " & My.Application.Info.ProductName & " Tech Support to register by phone or to determine" & ControlChars.CrLf &
                                    "why on-line registration failed." & ControlChars.CrLf & ControlChars.CrLf &
                                    "Updates will be unavailable until you register."
                mySub.StatusCaption = "Trial Period Ended"
            End If
        End If

        Return mySub
    End Function

    ''' <summary>
    ''' Saves the Key Number to the Registry
    ''' </summary>
    ''' <param name="myKey">The Key Number to save</param>
    ''' <remarks></remarks>
    Public Sub SaveKey(ByVal myKey As String)
        'try to write to the HKLM branch of the registry, if that fails, then write to the current user registry
        Try
            ' HKLM is written first. If it raises UnauthorizedAccessException, the HKCU line after
            ' it never runs, so the Catch writes HKCU alone. Any other exception is swallowed; if
            ' the HKLM write raises one, HKCU is not written either.
            My.Computer.Registry.SetValue(GetTurboLawRegistryKey, "myKey", myKey)
            My.Computer.Registry.SetValue(GetTurboLawUserRegistryKey, "myKey", myKey)
        Catch u As System.UnauthorizedAccessException
            Try
                My.Computer.Registry.SetValue(GetTurboLawUserRegistryKey, "myKey", myKey)
            Catch e As Exception
            End Try
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the Registration Code to the Registry
    ''' </summary>
    ''' <param name="myCode">The Code to save</param>
    ''' <remarks></remarks>
    Public Sub SaveCode(ByVal myCode As String)
        'try to write to the HKLM branch of the registry, if that fails, then write to the current user registry
        Try
            ' Same order and failure behaviour as SaveKey: HKLM first, HKCU only as a fallback for
            ' UnauthorizedAccessException, all other exceptions swallowed.
            My.Computer.Registry.SetValue(GetTurboLawRegistryKey, "myCode", myCode)
            My.Computer.Registry.SetValue(GetTurboLawUserRegistryKey, "myCode", myCode)
        Catch u As System.UnauthorizedAccessException
            Try
                My.Computer.Registry.SetValue(GetTurboLawUserRegistryKey, "myCode", myCode)
            Catch e As Exception
            End Try
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Formats the Customer ID for checking the Subscription
    ''' </summary>
    ''' <param name="customerID">The Customer ID to format</param>
    ''' <returns>The formatted customerID, or a zero-length string if it cannot be formatted.</returns>
    ''' <remarks>'If the customer ID is formatted correctly, it should consist of exactly 10 digits
    ''' with no other characters.
    ''' 
    ''' This function will attempt to automatically format any inputted customerID and will
    ''' remove common extra characters (parenthesis, dash, space, etc.) from the string
    ''' 
    ''' Once the extra characters are removed, the method will check that the remaining
    ''' characters are all digits, and that the total number of digits is 10.
    ''' 
    ''' If so, it will return that string; if the string is a 11-digit string and the first digit is a "1",
    ''' the leading "1" will be stripped and the result returned</remarks>
    Public Function FormatCustomerID(ByVal customerID As String) As String
        'If the customer ID is formatted correctly, it should consist of exactly 10 digits
        'with no other characters.
        '
        'This function will attempt to automatically format any inputted customerID and will
        'remove common extra characters (parenthesis, dash, space, etc.) from the string
        '
        'Once the extra characters are removed, the method will check that the remaining
        'characters are all digits, and that the total number of digits is 10.
        '
        'If so, it will return that string; if the string is a 11-digit string and the first digit is a "1",
        'the leading "1" will be stripped and the result returned

        If customerID.Length = 0 Then Return customerID

        'Remove extra characters
        customerID = customerID.Replace("(", String.Empty)
        customerID = customerID.Replace(")", String.Empty)
        customerID = customerID.Replace("-", String.Empty)
        customerID = customerID.Replace(".", String.Empty)
        customerID = customerID.Replace("/", String.Empty)
        customerID = customerID.Replace("\", String.Empty)
        customerID = customerID.Replace(" ", String.Empty)
        customerID = customerID.Replace("[", String.Empty)
        customerID = customerID.Replace("]", String.Empty)
        customerID = customerID.Replace("{", String.Empty)
        customerID = customerID.Replace("}", String.Empty)
        ' Example: "+1 (617) 555-0123" loses its separators to become "16175550123", then the
        ' leading 1 is dropped to give "6175550123". customerID must not be Nothing. Input made
        ' only of these removed characters leaves an empty string, and the Substring(0, 1) check
        ' below then throws. TrimStart removes every leading "1", not just one, so "1112345678"
        ' becomes "2345678" and formatting fails.
        customerID = customerID.Replace("+", String.Empty)

        'remove leading 1 if available
        If customerID.Substring(0, 1) = "1" Then customerID = customerID.TrimStart(CType("1", Char))

        'make sure there aren't any extra numbers on the end
        If customerID.Length > 10 Then customerID = customerID.Substring(0, 10)

        'if the string isn't EXACTLY 10 digits, return a zero-length string
        ' indicating that formatting failed.
        If customerID.Length <> 10 Then Return String.Empty

        'if the string contains any non-digits, return a zero-length string
        If Not IsNumeric(customerID) Then Return String.Empty

        'return the formatted string
        Return customerID
    End Function

    ''' <summary>
    ''' Retrieves the subscriber's subscription status from the subscription server
    ''' based upon a Customer ID
    ''' </summary>
    ''' <param name="customerID">The customer ID to check</param>
    ''' <returns>An Integer from 0 to 3 based upon the subscription type:
    ''' 0 - Customer not in system
    ''' 1 - Invalid universal code
    ''' 2 - (REMOVED) Customer Valid, TurboLaw is Automatically Upgraded
    ''' 3 - Customer is valid subscriber</returns>
    ''' <remarks></remarks>
    Public Function GetSubscriptionType(ByVal customerID As String) As Integer
        Dim strCustomerDetails As String

        'Clean up customerID
        customerID = FormatCustomerID(customerID)

        'if the customer ID is zero, return code 0
        If customerID.Length = 0 Then Return 0

        'Ensure the net's available
        If My.Computer.Network.IsAvailable Then

            'Create a web request to the subscription status web page
            Dim subscriptionRequest As HttpWebRequest = CType(WebRequest.Create(My.Settings.StatusURL & "?id=" & customerID), HttpWebRequest)
            ' HttpWebRequest.Timeout is in milliseconds, so DefaultTimeout is read as
            ' milliseconds.
            subscriptionRequest.Timeout = My.Settings.DefaultTimeout

            'Set up credentials
            Dim myProxy As System.Net.IWebProxy = WebRequest.GetSystemWebProxy
            ' The system proxy is used with the logged-in Windows user's credentials.
            myProxy.Credentials = CredentialCache.DefaultCredentials
            subscriptionRequest.Proxy = myProxy
            subscriptionRequest.PreAuthenticate = True

            'Get an HTTP Response Object and an associated Stream for receiving data, with error handling
            Dim subscriptionResponse As HttpWebResponse
            Dim responseData As StreamReader

            Try
                ' Connection failures show a box and return 0, the same value as "customer not in
                ' system". Callers cannot tell the two apart.
                subscriptionResponse = CType(subscriptionRequest.GetResponse(), HttpWebResponse)
            Catch ex As System.Net.WebException
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " couldn't connect to the registration server." & ControlChars.CrLf &
                                                            "The problem was: " & ex.Message, "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            Catch sktEx As System.Net.Sockets.SocketException
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " couldn't connect to the registration server." & ControlChars.CrLf &
                                "A software firewall program may be blocking " & My.Application.Info.ProductName & "," & ControlChars.CrLf &
                                "or there may be too many programs attempting to connect to" & ControlChars.CrLf &
                                "the Internet all at once." & ControlChars.CrLf &
                                "The specific problem was: " & sktEx.Message & ControlChars.CrLf &
                                "Please check to make sure a software firewall is not blocking" & ControlChars.CrLf &
                                My.Application.Info.ProductName & ", or try again later.", "Connection Error",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            Catch ex As Exception
                ' Any other exception reaches the caller with no message shown.
                Throw
            End Try

            'Read the first line of the data returned by the web server
            responseData = New StreamReader(subscriptionResponse.GetResponseStream)
            If Not responseData.EndOfStream Then
                strCustomerDetails = responseData.ReadLine

                'Take the first line of the data (our subscription code), and return it
                If IsNumeric(strCustomerDetails) Then
                    ' Only the first line of the response is used. Any numeric text is accepted
                    ' and converted, so values outside 0 to 3 pass through unchanged.
                    Return CType(strCustomerDetails, Integer)
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        Else
            'if the net's not there, just exit silently
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Checks to see where the account is Active or Inactive 
    ''' </summary>
    ''' <param name="customerID">The customer ID to check</param>
    ''' <returns>The account's e-mail address if the account is active; otherwise a zero-length string</returns>
    ''' <remarks></remarks>
    Public Function CheckAccountStatus(ByVal customerID As String) As String
        Dim strCustomerDetails As String
        Dim sAccountStatus As String

        'Clean up customerID
        customerID = FormatCustomerID(customerID)

        'If no id is provided, return a zero-length string
        If customerID.Length = 0 Then Return String.Empty

        'Verify that the network is available--if not, return a zero length string
        If My.Computer.Network.IsAvailable Then

            'Create a web request to the subscription status web page
            Dim subscriptionRequest As HttpWebRequest = CType(WebRequest.Create(My.Settings.BillingStatusURL & "?id=" & customerID), HttpWebRequest)
            subscriptionRequest.Timeout = My.Settings.DefaultTimeout

            'Set up credentials
            Dim myProxy As System.Net.IWebProxy = WebRequest.GetSystemWebProxy
            myProxy.Credentials = CredentialCache.DefaultCredentials
            subscriptionRequest.Proxy = myProxy
            subscriptionRequest.PreAuthenticate = True

            'Get an HTTP Response Object and an associated Stream for receiving data (return a zero length string if an error occurs)
            Dim subscriptionResponse As HttpWebResponse
            Dim responseData As StreamReader
            Try
                subscriptionResponse = CType(subscriptionRequest.GetResponse(), HttpWebResponse)
            Catch ex As Exception
                ' Unlike GetSubscriptionType, every request failure here returns an empty string
                ' silently, with no message box.
                Return String.Empty
            End Try

            'Read the first line of the data returned by the web server
            responseData = New StreamReader(subscriptionResponse.GetResponseStream)
            If Not responseData.EndOfStream Then
                strCustomerDetails = responseData.ReadLine

                Dim customerDetailsArray As String() = strCustomerDetails.Split(",")
                'Does the line have the correct 2 bits of data in it?
                If customerDetailsArray.Length = 2 Then
                    'Is the Status set to Active?
                    If customerDetailsArray(0) = "1" Then
                        'Can email be updated
                        If customerDetailsArray(1).Contains("@") Then
                            Return customerDetailsArray(1)
                        End If
                    End If
                End If
            End If
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Returns whether or not TurboLaw is registered
    ''' </summary>
    ''' <returns>True if the product has a vaild, properly-formatted registration code and key number present in the Registry or Application Settings; False if neither exist or the code/number is invalid.</returns>
    ''' <remarks></remarks>
    Public Function IsRegistered() As Boolean
        ' With a nonzero LicenseNumber, GetRegistrationCode returns an empty string, so this
        ' function returns False for license-number users.
        Dim myCode As String = GetRegistrationCode()
        If myCode.Length > 0 Then
            Dim keyNum As String = GetKeyNumber()
            If keyNum.Length > 0 Then
                ' The key number must be numeric text; otherwise the conversion throws and the
                ' exception reaches the caller.
                If TurboLawCode.verifyCode(myCode, CType(keyNum, Int32)) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns whether or not TurboLaw's trial period has expired.
    ''' </summary>
    ''' <returns>True if the trial period has expired; False if it has not</returns>
    ''' <remarks>This method can also display warning messages about the expiration of the trial period if the appropriate option is set to True</remarks>
    Public Function IsExpired(Optional ByVal suppressMessages As Boolean = False) As Boolean
        ' Both reads happen before suppressMessages is checked, so their error boxes can still
        ' appear when messages are suppressed. GetFirstRunDate below can likewise show a box and
        ' throw.
        Dim myKey As String = GetKeyNumber()
        Dim myCode As String = GetRegistrationCode()

        ' The trial branch applies only when there is no license number and either the key or the
        ' code is missing. With a nonzero LicenseNumber the code is always empty, but this
        ' condition is still False, so control goes to the license-number branch.
        If My.Settings.LicenseNumber = 0 And (myKey.Length = 0 Or myCode.Length = 0) Then
            ' Trial Version

            'Check to see when the user opened the program first
            Dim DaysSinceFirstRun As Integer = CInt(DateDiff(DateInterval.Day, GetFirstRunDate, DateTime.Today))
            ' With TrialPeriod 30, days 0 to 29 count as not expired and day 30 onward as expired.
            ' A clock set earlier than the first-run date counts as expired.
            If DaysSinceFirstRun < 0 Then
                'Possible Tampering, notify user
                If Not suppressMessages Then
                    DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " has detected tampering with the licensing system." & ControlChars.CrLf &
                                                            "This may be caused by user tampering or it may be a sign of a problem with your computer's clock." & ControlChars.CrLf &
                                                            "If you are sure that no one has tampered with TurboLaw, please check your computer's clock to ensure" & ControlChars.CrLf &
                                                            "that the correct date and time is set." & ControlChars.CrLf & ControlChars.CrLf &
                                                            "If you need additional assistance with this error, please contact TurboLaw Technical Support.",
                                                            "License Tampering Detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Return True

            ElseIf DaysSinceFirstRun < My.Settings.TrialPeriod Then
                'Remind the user that the product still has to be activated
                If Not suppressMessages Then
                    ' On days 0 and 1 no reminder is shown. With TrialPeriod 30 the single-day
                    ' wording appears on day 29.
                    If DaysSinceFirstRun > 1 Then 'Give the user almost a full day at startup; the last day will trigger this message
                        'Have the user decide if they want to activate or continue the trial
                        Dim myDialogResult As DialogResult

                        Using myDialog As New dlgActivationReminder
                            If My.Settings.TrialPeriod - DaysSinceFirstRun = 1 Then
                                'This is the last day of the trial
                                myDialog.lblExplanation.Text = "If you have already purchased " & My.Application.Info.ProductName & ", click 'I want to activate now' below. Otherwise, click 'I'll activate later.' " &
                                                                    My.Application.Info.ProductName & " must be activated within the next " & CStr(My.Settings.TrialPeriod - DaysSinceFirstRun) & " day or you will be unable to create new cases and documents."
                            Else
                                'One of the remaining days of the trial
                                myDialog.lblExplanation.Text = "If you have already purchased " & My.Application.Info.ProductName & ", click 'I want to activate now' below. Otherwise, click 'I'll activate later.' " &
                                My.Application.Info.ProductName & " must be activated within the next " & CStr(My.Settings.TrialPeriod - DaysSinceFirstRun) & " days or you will be unable to create new cases and documents."
                            End If
                            myDialogResult = myDialog.ShowDialog
                        End Using
                        If myDialogResult = DialogResult.Yes Then
                            'If the user is ready to activate their product, pop open the activation dialog
                            Using myActDial As New dlgActivate
                                myActDial.ShowDialog()
                            End Using
                        End If
                    End If 'end if daysSinceFirstRun > 1
                End If 'end if not suppressMessages

                Return False
            Else
                'The full demo period has expired, and the product is not activated
                If Not suppressMessages Then
                    Dim myDialogResult As DialogResult
                    Using myDialog As New dlgActivationReminder
                        myDialog.lblTitle.Text = "Activation Required"
                        myDialog.PictureBox1.Image = My.Resources.questionmark_red
                        myDialog.lblExplanation.Text = My.Application.Info.ProductName & " allows you to use the program for " & CStr(My.Settings.TrialPeriod) & " days without activating. Since more than " & CStr(My.Settings.TrialPeriod) & " days have passed since " &
                            My.Application.Info.ProductName & " was first run, activation is now required. (If you have a new computer or are re-installing " & My.Application.Info.ProductName &
                            ", you must still activate, but you can re-use your existing license number.)"

                        myDialogResult = myDialog.ShowDialog
                    End Using
                    If myDialogResult = DialogResult.Yes Then
                        'If the user is ready to activate their product, pop open the activation dialog
                        Using myActDial As New dlgActivate
                            Dim myResult As DialogResult = myActDial.ShowDialog
                            If myResult = DialogResult.OK Then
                                ' A successful activation dialog returns False here without
                                ' reading the registry again.
                                Return False
                            End If
                        End Using
                    End If
                End If
                ' Returned for every path where activation was not completed, including when
                ' messages are suppressed.
                Return True
            End If
        Else
            ' Reached when a license number exists, or when both key and code exist. CInt on a
            ' non-numeric key throws.
            If My.Settings.LicenseNumber = 0 Then
                'An activation code exists
                If Not TurboLawCode.verifyCode(myCode, CInt(myKey)) Then
                    'The license code isn't valid
                    If Not suppressMessages Then
                        DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " has detected that the current registration code is invalid." & ControlChars.CrLf &
                            My.Application.Info.ProductName & "'s case and document functions will be disabled until a valid" & ControlChars.CrLf &
                            "license number is entered." & ControlChars.CrLf & ControlChars.CrLf &
                            "To enter a license number, click the 'Help' menu and select 'Activate " & My.Application.Info.ProductName & ".'",
                            "Invalid Registration Code",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
                    End If
                    ' An invalid code counts as expired even though a key and a code are present.
                    Return True

                ElseIf TurboLawCode.codeType(myCode, CInt(myKey)) = "Trial" AndAlso TurboLawCode.extractDateFromCode(myCode) < DateTime.Today Then
                    'The license is for a trial, and the trial period has expired

                    If Not suppressMessages Then
                        'Have the user decide if they want to try activating again or continue the trial
                        Dim myDialogResult As DialogResult
                        Using myDialog As New dlgActivationReminder
                            myDialog.lblTitle.Text = "Trial Period has Expired"
                            myDialog.PictureBox1.Image = My.Resources.questionmark_red
                            myDialog.lblExplanation.Text = My.Application.Info.ProductName & "'s " & CStr(My.Settings.TrialPeriod) & " day trial period has expired. You must activate if you want to continue using " & My.Application.Info.ProductName & "." &
                                "To activate, click the 'Help' menu and select 'Activate " & My.Application.Info.ProductName & ".' To purchase " & My.Application.Info.ProductName & ", visit www.legalforms.example or call (800) 555-0100."

                            myDialogResult = myDialog.ShowDialog
                        End Using
                        If myDialogResult = DialogResult.Yes Then
                            'If the user is ready to activate their product, pop open the activation dialog
                            Using myActDial As New dlgActivate
                                Dim myResult As DialogResult = myActDial.ShowDialog
                                If myResult = DialogResult.OK Then
                                    Return False
                                End If
                            End Using
                        End If
                    End If
                    Return True

                Else
                    'The license code is valid, and either not a trial or the trial period hasn't expired
                    Return False
                End If
            Else
                ' Turbo Law File License
                'Has the license been revoked?
                Return Not Licensing.validproduct
            End If
        End If
    End Function

    ''' <summary>
    ''' Installs a compiled Module into the PRIMARY TurboLaw database from the specified
    ''' .MDB or Access 2007 format database
    ''' </summary>
    ''' <param name="theMDBFileName">The path of the Module to install</param>
    ''' <param name="theWorker">(Optional) A BackgroundWorker object which gets the current
    ''' worker object in a Background Worker thread if we're being called in a thread</param>
    ''' <remarks></remarks>
    Sub InstallModule(ByVal theMDBFileName As String, Optional ByVal theWorker As System.ComponentModel.BackgroundWorker = Nothing)
        ' Exit if the database isn't ready
        If Not BranoBexDB.DocumentsDB.DatabaseReady Then Exit Sub

        ' Set up database connection
        Dim theMDBDBC As New Mono.Data.Sqlite.SqliteConnection
        Dim theMDBDBCsb As Mono.Data.Sqlite.SqliteConnectionStringBuilder
        Try
            ' Pre-Compile the appropriate Connection String Builder
            theMDBDBCsb = DirectCast(System.Data.Common.DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnectionStringBuilder, Mono.Data.Sqlite.SqliteConnectionStringBuilder)
        Catch ex As Exception
            My.Application.Log.WriteEntry("Error creating database factory for module installation")
            My.Application.Log.WriteException(ex)
            Exit Sub
        End Try

        ' Specify the Connection Properties
        theMDBDBCsb.ConnectionString = "Version=3;"
        ' Assigning ConnectionString replaces every key in the builder, so Data Source must be
        ' added after it. Adding it through the builder quotes paths that contain special
        ' characters.
        theMDBDBCsb.Add("Data Source", theMDBFileName)

        ' Indicate that the connection is via an .MDB or Access 2007 file
        theMDBDBC.ConnectionString = theMDBDBCsb.ConnectionString

        Try
            theMDBDBC.Open()
        Catch ex As Exception
            My.Application.Log.WriteEntry("Error opening module database connection for module installation")
            My.Application.Log.WriteException(ex)
            Exit Sub
        End Try

        ' Determine the State and AOP for the Module
        Dim myState As String = String.Empty
        Dim myAOP As String = String.Empty
        Dim myQuery As Mono.Data.Sqlite.SqliteCommand
        Dim myReader As Mono.Data.Sqlite.SqliteDataReader

        ' The module must hold a single State/AOP pair. Only the first distinct row is read, yet
        ' every DocumentInfo row is inserted below, while only documents matching this pair are
        ' deleted first.
        myQuery = New Mono.Data.Sqlite.SqliteCommand("SELECT DISTINCT AOP,State FROM [DocumentInfo]", theMDBDBC)

        Try
            myReader = myQuery.ExecuteReader
            If myReader.HasRows Then
                ' Only One Record in DocumentInfo, so it's the first
                myReader.Read()

                ' Extract the State from the DocumentInfo
                If Not IsDBNull(myReader("State")) Then
                    myState = CType(myReader("State"), String)
                End If

                ' Extract the AOP from the DocumentInfo
                If Not IsDBNull(myReader("AOP")) Then
                    myAOP = CType(myReader("AOP"), String)
                End If
            End If
            myReader.Close()
        Catch ex As Exception
            My.Application.Log.WriteEntry("Error reading state/aop data for module installation")
            My.Application.Log.WriteException(ex)
            theMDBDBC.Close()
            Exit Sub
        End Try

        ' If either of myState or myAOP are not set, abort here, as a non-conforming Module
        If myState.Length = 0 Or myAOP.Length = 0 Then
            ' The connection is closed on every early exit up to this point.
            theMDBDBC.Close()
            Exit Sub
        End If

        ' Get the Documents from the PRIMARY Database
        Dim theDocs As New ArrayList
        theDocs = BranoBexDB.Document.GetDocuments(myState, myAOP, "")

        ' Get the Favorites from the PRIMARY DB
        Dim theFaves As New ArrayList
        ' Favorites are captured before the delete so that matches can be saved to favorites again
        ' after each new document is saved.
        theFaves = BranoBexDB.FavoriteDocs.GetFavorites(myState, myAOP)

        ' Erase theDocs
        theDocs.Clear()

        ' Read the Documents from the .MDB
        myQuery = New Mono.Data.Sqlite.SqliteCommand("SELECT * FROM [DocumentInfo]", theMDBDBC)

        Try
            myReader = myQuery.ExecuteReader
            If myReader.HasRows Then
                While myReader.Read
                    Dim theDocToAdd As BranoBexDB.Document
                    theDocToAdd = LoadDocumentData(myReader)
                    theDocs.Add(theDocToAdd)

                    ' Check for event cancellation if we've been run in a Background Worker thread
                    If Not theWorker Is Nothing Then
                        If theWorker.CancellationPending() Then
                            ' Close the reader and the connection before returning.
                            myReader.Close()
                            theMDBDBC.Close()
                            Exit Sub
                        End If
                    End If
                End While
            End If

            myReader.Close()
        Catch ex As Exception
            My.Application.Log.WriteEntry("Error reading documents data for module installation")
            My.Application.Log.WriteException(ex)
            theMDBDBC.Close()
            Exit Sub
        End Try

        'Close the database connection as we no longer need it
        theMDBDBC.Close()

        ' Clear the Documents from the PRIMARY DB
        Try
            ' Runs only after the module's documents are read, so a read error or a
            ' cancellation above leaves this State/AOP's previous documents in place.
            BranoBexDB.Document.DeleteDocuments(myState, myAOP)
        Catch ex As Exception
            My.Application.Log.WriteEntry("Error deleting documents for module installation")
            My.Application.Log.WriteException(ex)
            theMDBDBC.Close()
            Exit Sub
        End Try

        'Save the Documents to the PRIMARY DB
        Try
            ' BeginLargeWrite and EndLargeWrite are paired through the Finally below, which runs
            ' even on the cancellation Exit Sub or if BeginLargeWrite itself throws.
            BranoBexDB.DocumentsDB.BeginLargeWrite()
            For Each doc As BranoBexDB.Document In theDocs
                ' Save the Document to the PRIMARY DB
                doc.SaveAsNew()
                ' If the Document was in the Favorites, restore it there
                For Each fav As BranoBexDB.Document In theFaves
                    ' A favorite matches only when all five fields are equal. Its message and
                    ' showMessage are then taken from the newly installed document.
                    If fav.aop = doc.aop And fav.state = doc.state And
                        fav.documentFileName = doc.documentFileName And
                        fav.formType = doc.formType And
                        fav.fileType = doc.fileType Then
                        fav.message = doc.message
                        fav.showMessage = doc.showMessage
                        BranoBexDB.FavoriteDocs.SaveToFavorites(fav) 'This may raise events, so we need to lock the DB first
                    End If
                Next

                ' Check for cancellation event if we're in a Background Worker thread
                If Not theWorker Is Nothing Then
                    If theWorker.CancellationPending() Then
                        Exit Sub
                    End If
                End If
            Next

        Catch ex As Exception
            ' The loop stops at the first failing save. Documents saved before it stay in the
            ' database and the rest are not added.
            My.Application.Log.WriteEntry("Error saving document data for module installation")
            My.Application.Log.WriteException(ex)
        Finally
            BranoBexDB.DocumentsDB.EndLargeWrite()
        End Try
    End Sub

    ''' <summary>
    ''' Every column read here must exist in the result set. Reading a missing column name throws,
    ''' and InstallModule then logs the error and stops. A DBNull column leaves that Document
    ''' property at its default value.
    ''' </summary>
    Private Function LoadDocumentData(ByRef theData As System.Data.Common.DbDataReader) As BranoBexDB.Document
        Dim thisDoc As New BranoBexDB.Document
        With thisDoc
            If Not IsDBNull(theData("state")) Then .state = CType(theData("state"), String)
            If Not IsDBNull(theData("aop")) Then .aop = CType(theData("aop"), String)
            If Not IsDBNull(theData("formType")) Then .formType = CType(theData("formType"), String)
            If Not IsDBNull(theData("documentFileName")) Then .documentFileName = CType(theData("documentFileName"), String)
            If Not IsDBNull(theData("fileType")) Then .fileType = CType(theData("fileType"), String)
            If Not IsDBNull(theData("pc")) Then .pc = CType(theData("pc"), Boolean)
            If Not IsDBNull(theData("message")) Then .message = CType(theData("message"), String)
            If Not IsDBNull(theData("showMessage")) Then .showMessage = CType(theData("showMessage"), Boolean)
        End With
        Return thisDoc
    End Function

    ''' <summary>
    ''' Values are explicit and start at 0. LogAnalyticsEvent maps each one to its own label.
    ''' </summary>
    Friend Enum AnalyticsEvent
        CreatedBlankDocument = 0
        CreatedCaseDocument = 1
        CreatedSearchDocument = 2
    End Enum

End Module
