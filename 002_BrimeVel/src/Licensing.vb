Imports System.ComponentModel
Imports System.IO
Imports System.Net

''' <summary>
''' Activates a license number for this computer with the license server, and validates it again
''' later. The server is My.Settings.LicenseServerURL: "activate.php" and "validate.php", each
''' asked with "?license=(number)&amp;machine=(computer name)"; a first line of "1" means yes,
''' anything else means no.
''' </summary>
''' <remarks>An activated license is recorded in sz.dat (first line = the license number) in the
''' user's application data folder, where CheckLicenseStatus reads it.</remarks>
Module Licensing

    Public Enum ActivationResult
        Denied
        Failure
        Success
    End Enum

    Public Enum ValidationResult
        Valid
        Revalidated
        Invalid
    End Enum

    ''' <summary>True while the program may be used in full (license valid, or trial in force).</summary>
    Public validproduct As Boolean

    Public WithEvents activationWorker As New BackgroundWorker
    Public WithEvents validationWorker As New BackgroundWorker

    ''' <summary>Raised on the thread that started activationWorker when activation ends.</summary>
    Public Event ActivationComplete(ByVal result As ActivationResult)
    ''' <summary>Raised on the thread that started validationWorker when validation ends.</summary>
    Public Event ValidationComplete(ByVal result As ValidationResult)

    ''' <summary>
    ''' Asks the license server about a license number for this computer.
    ''' </summary>
    ''' <returns>True if the server answers yes.</returns>
    ''' <remarks>Throws when the server cannot be reached.</remarks>
    Private Function AskLicenseServer(ByVal page As String, ByVal licenseNumber As Integer) As Boolean
        Dim request As HttpWebRequest = DirectCast(WebRequest.Create(My.Settings.LicenseServerURL & page & "?license=" & CStr(licenseNumber) & "&machine=" & Uri.EscapeDataString(Environment.MachineName)), HttpWebRequest)
        request.Timeout = My.Settings.DefaultTimeout
        Using response As WebResponse = request.GetResponse()
            Using reader As New StreamReader(response.GetResponseStream())
                Return reader.ReadLine() = "1"
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Activates the license number given as the argument (String or Integer).
    ''' </summary>
    Private Sub activationWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles activationWorker.DoWork
        Try
            Dim licenseNumber As Integer = CInt(e.Argument)
            If AskLicenseServer("activate.php", licenseNumber) Then
                File.WriteAllText(Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "sz.dat"), CStr(licenseNumber) & vbCrLf)
                My.Settings.LicenseNumber = licenseNumber
                My.Settings.Activated = True
                My.Settings.Save()
                validproduct = True
                e.Result = ActivationResult.Success
            Else
                My.Application.Log.WriteEntry("License server denied activation of license " & CStr(licenseNumber))
                e.Result = ActivationResult.Denied
            End If
        Catch ex As Exception
            My.Application.Log.WriteEntry("Error activating license")
            My.Application.Log.WriteException(ex)
            e.Result = ActivationResult.Failure
        End Try
    End Sub

    Private Sub activationWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles activationWorker.RunWorkerCompleted
        RaiseEvent ActivationComplete(CType(e.Result, ActivationResult))
    End Sub

    ''' <summary>
    ''' Checks the saved license number again and sets validproduct from the answer.
    ''' </summary>
    Private Sub validationWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles validationWorker.DoWork
        Dim wasValid As Boolean = validproduct
        Try
            validproduct = AskLicenseServer("validate.php", My.Settings.LicenseNumber)
        Catch ex As Exception
            My.Application.Log.WriteEntry("Error validating license")
            My.Application.Log.WriteException(ex)
            validproduct = False
        End Try
        If Not validproduct Then
            e.Result = ValidationResult.Invalid
        ElseIf wasValid Then
            e.Result = ValidationResult.Valid
        Else
            e.Result = ValidationResult.Revalidated
        End If
    End Sub

    Private Sub validationWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles validationWorker.RunWorkerCompleted
        RaiseEvent ValidationComplete(CType(e.Result, ValidationResult))
    End Sub

End Module
