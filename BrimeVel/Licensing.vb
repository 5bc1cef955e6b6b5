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
    ''' Asks the server to activate the license number given as the argument (String or Integer);
    ''' the result is the number if it was activated, 0 if not.
    ''' </summary>
    Private Sub activationWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles activationWorker.DoWork
        Dim licenseNumber As Integer = CInt(e.Argument)
        e.Result = If(AskLicenseServer("activate.php", licenseNumber), licenseNumber, 0)
    End Sub

    ''' <summary>
    ''' Records an activated license where CheckLicenseStatus reads it, and reports the result.
    ''' </summary>
    Private Sub activationWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles activationWorker.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            My.Application.Log.WriteEntry("Error activating license")
            My.Application.Log.WriteException(e.Error)
            RaiseEvent ActivationComplete(ActivationResult.Failure)
        ElseIf CInt(e.Result) = 0 Then
            RaiseEvent ActivationComplete(ActivationResult.Denied)
        Else
            File.WriteAllText(Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "sz.dat"), CStr(e.Result) & vbCrLf)
            My.Settings.LicenseNumber = CInt(e.Result)
            My.Settings.Activated = True
            My.Settings.Save()
            validproduct = True
            RaiseEvent ActivationComplete(ActivationResult.Success)
        End If
    End Sub

    ''' <summary>
    ''' Asks the server whether the saved license number is still valid.
    ''' </summary>
    Private Sub validationWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles validationWorker.DoWork
        e.Result = AskLicenseServer("validate.php", My.Settings.LicenseNumber)
    End Sub

    ''' <summary>
    ''' Sets validproduct from the answer (no answer counts as invalid) and reports the result.
    ''' </summary>
    Private Sub validationWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles validationWorker.RunWorkerCompleted
        Dim wasValid As Boolean = validproduct
        If e.Error IsNot Nothing Then
            My.Application.Log.WriteEntry("Error validating license")
            My.Application.Log.WriteException(e.Error)
        End If
        validproduct = e.Error Is Nothing AndAlso CBool(e.Result)
        If Not validproduct Then
            RaiseEvent ValidationComplete(ValidationResult.Invalid)
        ElseIf wasValid Then
            RaiseEvent ValidationComplete(ValidationResult.Valid)
        Else
            RaiseEvent ValidationComplete(ValidationResult.Revalidated)
        End If
    End Sub

End Module
