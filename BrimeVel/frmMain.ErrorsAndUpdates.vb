' Handles unhandled exceptions for the main form and drives the automatic update display.
' ReportBetaError and OnThreadException first store the report text and exception type in the
' shared fields m_exception and m_exceptionType. ThreadHandler later reads those fields and posts
' them to the configured error URL, either on the calling thread or on a new thread started by
' SendErrorReport, so the fields must be filled before either is called. ExceptionToString and
' StackFrameToString turn exceptions into readable text. DoAutomaticUpdate and StopAutomaticUpdate
' switch the status bar and taskbar between the update progress display and normal status text.
Option Explicit On

Imports System.Configuration
Imports System.ComponentModel
Imports System.Management
Imports System.Threading
Imports System.Text
Imports System.Net
Imports System.Net.Mail
Imports System.IO
Imports Microsoft.Win32
Imports GemBox.Document
Imports GemBox.Spreadsheet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB
Imports DevExpress.Utils
Imports DevExpress.XtraLayout
Imports BrimeVel.ShortcutKeysClass
Imports DevExpress.XtraReports.Parameters
Imports BrimeVel.mdlUpdate
Imports DevExpress.Office.History
Imports DevExpress.Utils.Taskbar.Core

Partial Friend Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Reports an exception without showing any UI, putting the caller's message and a blank line
    ''' before the formatted exception; every failure is swallowed so reporting never throws back
    ''' into the caller.
    ''' </summary>
    Private Sub ReportBetaError(ByVal e As System.Exception, ByVal message As String)
        Try
            m_exception = message & vbNewLine & vbNewLine & ExceptionToString(e)
            m_exceptionType = e.GetType().FullName

        Catch ex As Exception
            ' If building the report fails, a short note replaces it so the upload still has text
            ' to send, and the type is left blank.
            m_exception = "Error '" & ex.Message _
                & "' while generating exception reporting information."
            m_exceptionType = String.Empty
        End Try

        Try
            SendErrorReport()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds and logs the report, then handles a corrupt user.config specially; otherwise it lets
    ''' the user choose through dlgError whether to send the report, exit or continue.
    ''' </summary>
    Private Sub OnThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            Dim ConnectionState = TL2Database.ConnectionState
        Catch ex As Exception

        End Try

        Dim dg As System.Windows.Forms.DialogResult
        Try
            m_exception = ExceptionToString(e.Exception)
            m_exceptionType = e.Exception.GetType().FullName

        Catch ex As Exception
            m_exception = "Error '" & ex.Message _
                & "' while generating exception reporting information."
            m_exceptionType = String.Empty
        End Try

        Try
            ' A failure to write the application log is ignored so the error dialog still appears.
            My.Application.Log.WriteException(e.Exception)
        Catch ex As Exception

        End Try

        ' And evaluates both operands, but TypeOf on Nothing yields False, so a missing inner
        ' exception cannot cause a null error here.
        If Not e.Exception.InnerException Is Nothing And TypeOf e.Exception.InnerException Is System.Configuration.ConfigurationException Then
            XtraMessageBox.Show(My.Application.Info.ProductName & " has detected a problem with the user settings file (user.config). " & My.Application.Info.ProductName & " will now reset all user settings back to their default values. None of your data will be deleted; this will only reset all user settings/preferences." & _
            vbNewLine & vbNewLine & "Please try opening " & My.Application.Info.ProductName & " again.", "Error Reading User Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The file path comes from the ConfigurationException itself; if it cannot be deleted,
            ' the failure goes to the Windows event log using the product name as the source.
            Dim filename As String = CType(e.Exception.InnerException, System.Configuration.ConfigurationException).Filename
            If My.Computer.FileSystem.FileExists(filename) Then
                Try
                    My.Computer.FileSystem.DeleteFile(filename)
                Catch ex As Exception
                    EventLog.WriteEntry(My.Application.Info.ProductName, "Could not delete corrupt user.config file: " & filename)
                End Try
            End If

            Try
                ' KillApp ends the process at once, so Application.Exit after it normally never
                ' runs; the same pair appears in each exit branch below.
                KillApp()
                Application.Exit()
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not close because of this error:" & vbNewLine & ex.Message, "Error Closing", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' The dialog result picks the action: Abort uploads on this thread and then exits, Retry
        ' uploads in the background and keeps running, OK simply returns, and Cancel exits without
        ' sending anything.
        Using dlg As New dlgError
            dlg.errorMessage = m_exception
            dg = dlg.ShowDialog
        End Using

        If dg = DialogResult.Abort Then
            ' The report is uploaded on this thread here, so it finishes before the process ends.
            Try
                ThreadHandler()
            Catch ex As Exception

            End Try

            Try
                KillApp()
                Application.Exit()
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not close because of this error:" & vbNewLine & ex.Message, "Error Closing", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        ElseIf dg = DialogResult.Retry Then
            Try
                ' The process keeps running here, so the upload thread has time to finish.
                SendErrorReport()
            Catch ex As Exception

            End Try
        ElseIf dg = DialogResult.OK Then
            Return
        ElseIf dg = DialogResult.Cancel Then
            Try
                KillApp()
                Application.Exit()
            Catch ex As Exception
                XtraMessageBox.Show(My.Application.Info.ProductName & " could not close because of this error:" & vbNewLine & ex.Message, "Error Closing", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Formats one stack frame as two lines: first "Namespace.Type.Method(a As Int32, b As
    ''' String)", then the location. Without a source file name it shows the executing assembly's
    ''' file name and the native offset padded to five digits (42 gives "00042"); with one, it shows
    ''' the line padded to four digits (12 gives "0012"), the column to two, and the IL offset when
    ''' it is known.
    ''' </summary>
    Private Shared Function StackFrameToString(ByVal theStackFrame As StackFrame) As String
        Dim theStringBuilder As New StringBuilder
        Dim theMethodBase As System.Reflection.MemberInfo = theStackFrame.GetMethod
        With theStringBuilder
            .Append("   ")
            .Append(theMethodBase.DeclaringType.Namespace)
            .Append(".")
            .Append(theMethodBase.DeclaringType.Name)
            .Append(".")
            .Append(theMethodBase.Name)
            Dim theParameters() As System.Reflection.ParameterInfo = theStackFrame.GetMethod.GetParameters
            .Append("(")
            Dim i As Integer = 0
            For Each fi As System.Reflection.ParameterInfo In theParameters
                i += 1
                ' The counter puts a comma before every parameter except the first, so a method
                ' with no parameters prints "()".
                If i > 1 Then .Append(", ")
                .Append(fi.Name)
                .Append(" As ")
                .Append(fi.ParameterType.Name)
            Next
            .Append(")")
            .Append(Environment.NewLine)

            .Append("       ")
            If theStackFrame.GetFileName Is Nothing OrElse theStackFrame.GetFileName.Length = 0 Then
                ' CodeBase is a URI string; Path.GetFileName keeps only the part after its last
                ' slash.
                Dim strPathFileName As String = Reflection.Assembly.GetExecutingAssembly.CodeBase
                .Append(System.IO.Path.GetFileName(strPathFileName))
                .Append(": N ")
                .Append(String.Format("{0:#00000}", theStackFrame.GetNativeOffset))
            Else
                .Append(System.IO.Path. _
                    GetFileName(theStackFrame.GetFileName))
                .Append(": line ")
                .Append(String.Format("{0:#0000}", theStackFrame. _
                    GetFileLineNumber))
                .Append(", col ")
                .Append(String.Format("{0:#00}", theStackFrame. _
                    GetFileColumnNumber))

                If theStackFrame.GetILOffset <> StackFrame.OFFSET_UNKNOWN Then
                    .Append(", IL ")
                    .Append(String.Format("{0:#0000}", theStackFrame. _
                        GetILOffset))
                End If
            End If
            .Append(Environment.NewLine)
        End With

        Return theStringBuilder.ToString
    End Function

    ''' <summary>
    ''' Recurses so the innermost exception is printed first, each level with its own OS and version
    ''' header, then "(Outer Exception)" and this level's details. Every field sits in its own Try,
    ''' so a property that throws writes its error message in place of the value and the remaining
    ''' fields are still written.
    ''' </summary>
    Friend Shared Function ExceptionToString(ByVal objException As System.Exception) As String
        Dim theStringBuilder As New System.Text.StringBuilder
        If Not objException.InnerException Is Nothing Then
            With theStringBuilder
                .Append("(Inner Exception)")
                .Append(Environment.NewLine)
                .Append(ExceptionToString(objException.InnerException))
                .Append(Environment.NewLine)
                .Append("(Outer Exception)")
                .Append(Environment.NewLine)
            End With
        End If

        With theStringBuilder
            .Append("OS: ")
            Try
                .Append(My.Computer.Info.OSFullName)
                .Append(" (")
                .Append(My.Computer.Info.OSPlatform)
                .Append(" ")
                .Append(My.Computer.Info.OSVersion)
                .Append(")")

            Catch exc As Exception
                .Append(exc.Message)
            End Try

            .Append(Environment.NewLine)
            .Append("Program Version:   ")
            Try
                .Append(My.Application.Info.Version.ToString)
            Catch exc As Exception
                .Append(exc.Message)
            End Try

            .Append(Environment.NewLine)
            .Append("Exception Source:      ")
            Try
                .Append(objException.Source)
            Catch exc As Exception
                .Append(exc.Message)
            End Try
            .Append(Environment.NewLine)
            .Append("Exception Type:        ")
            Try
                .Append(objException.GetType.FullName)
            Catch exc As Exception
                .Append(exc.Message)
            End Try
            .Append(Environment.NewLine)
            .Append("Exception Message:     ")
            Try
                .Append(objException.Message)
            Catch exc As Exception
                .Append(exc.Message)
            End Try
            .Append(Environment.NewLine)
            .Append("Exception Target Site: ")
            Try
                ' TargetSite can be Nothing, for example on an exception that was never thrown;
                ' the resulting null-reference message then appears as this field's value.
                .Append(objException.TargetSite.Name)
            Catch exc As Exception
                .Append(exc.Message)
            End Try
            .Append(Environment.NewLine)
            .Append("Exception Stack Trace: ")

            Try
                Dim strStackTrace As String = objException.StackTrace
                .Append(strStackTrace)
            Catch exc As Exception
                .Append(exc.Message)
            End Try
            .Append(Environment.NewLine)

        End With

        Return theStringBuilder.ToString()
    End Function

    ''' <summary>
    ''' Process.Kill ends the process without running form closing or application shutdown code.
    ''' </summary>
    Private Shared Sub KillApp()
        Process.GetCurrentProcess().Kill()
    End Sub

    ''' <summary>
    ''' Posts the program name, report text and exception type as form fields to
    ''' My.Settings.ErrorReportURL. It reads the shared fields when it runs, and upload errors are
    ''' swallowed so a failed send never crashes the thread it runs on.
    ''' </summary>
    Private Shared Sub ThreadHandler()
        Using web As New WebClient
            Dim vals As New Specialized.NameValueCollection()
            vals.Add("program", My.Application.Info.ProductName)
            vals.Add("exception", m_exception)
            vals.Add("exception_type", m_exceptionType)

            Try
                web.UploadValues(My.Settings.ErrorReportURL, "POST", vals)
            Catch ex As Exception

            End Try
        End Using
    End Sub

    Private Shared Sub SendErrorReport()
        ' A new Thread is a foreground thread by default, so the process stays alive until the
        ' upload ends unless it is killed.
        Dim t As Thread = New Thread(New ThreadStart(AddressOf ThreadHandler))
        t.Name = "SendErrorReport"
        t.Start()
    End Sub

    ''' <summary>
    ''' Hooks the completion and progress handlers before starting, so no early event is missed. The
    ''' handlers are added before the start result is checked, so they stay attached even when
    ''' starting fails; on failure only a log entry is written and the UI is left unchanged.
    ''' </summary>
    Public Sub DoAutomaticUpdate()
        AddHandler UpdateUtils.UpdateCheckWorker.RunWorkerCompleted, AddressOf updateCheckWorker_RunWorkerCompleted
        AddHandler UpdateUtils.DoUpdateWorker.RunWorkerCompleted, AddressOf doUpdateWorker_RunWorkerCompleted
        AddHandler UpdateUtils.DoUpdateWorker.ProgressChanged, AddressOf doUpdateWorker_ProgressChanged
        If UpdateUtils.StartUpdateProcess() = False Then
            My.Application.Log.WriteEntry("Problem starting automatic update process!")
            Return
        Else
            ' Hides the status text behind an update progress bar and sets the taskbar button to
            ' indeterminate progress, since no percentage is known yet.
            TLUpdateProgressBar.Visibility = BarItemVisibility.Always
            TLStatusBarText.Visibility = BarItemVisibility.Never
            MyTaskbarAssistant.ProgressMode = TaskbarButtonProgressMode.Indeterminate

        End If
    End Sub

    ''' <summary>
    ''' Reverses the three display changes made by DoAutomaticUpdate; the worker handlers are not
    ''' removed here.
    ''' </summary>
    Public Sub StopAutomaticUpdate()
        TLUpdateProgressBar.Visibility = BarItemVisibility.Never
        TLStatusBarText.Visibility = BarItemVisibility.Always
        MyTaskbarAssistant.ProgressMode = TaskbarButtonProgressMode.NoProgress
    End Sub

    ''' <summary>
    ''' Closes every MDI child before the module install dialog runs modally, then reopens
    ''' navigation only when the database reports ready.
    ''' </summary>
    Private Sub ReinstallAllDocuments()
        Dim frmT As Form
        For Each frmT In Me.MdiChildren
            frmT.Close()
        Next

        Using dlg As dlgInstallModules = New dlgInstallModules
            dlg.ShowDialog()
        End Using

        'Check if database ready
        If TL2Database.DatabaseReady Then
            ' Recount all BrimeVel documents
            My.Settings.DocumentCount = Document.GetDocuments("", "", "").Count
            ' The new navigation form becomes an MDI child, taking the place of the forms closed
            ' above.
            Dim navForm = New frmNav With {.MdiParent = Me}
            navForm.Show()
        End If

        ' Runs whether or not the database is ready, so the menus reflect the state after
        ' installation.
        MenuStatusUpdate()
    End Sub

End Class
