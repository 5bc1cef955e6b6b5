' Stand-in for the error-report service (POST form fields program, exception, exception_type, at
' ".../error-reporting/submit.php") and the UX log upload (a file POSTed to
' ".../uxreporting/submit.php"). Each report is read, noted in the log by size and discarded:
' nothing is kept or sent anywhere.
Imports System.IO
Imports System.Net

Namespace Servers
    Public Class ReportSink
        Implements IStandIn

        Private ReadOnly m_host As Host

        Public Sub New(ByVal host As Host)
            m_host = host
        End Sub

        Public Function TryAnswer(ByVal path As String, ByVal context As HttpListenerContext) As Boolean Implements IStandIn.TryAnswer
            If Not (path.EndsWith("/error-reporting/submit.php", StringComparison.OrdinalIgnoreCase) OrElse
                    path.EndsWith("/uxreporting/submit.php", StringComparison.OrdinalIgnoreCase)) Then Return False

            Dim size As Long = 0
            Dim buffer(8191) As Byte
            Dim count As Integer = context.Request.InputStream.Read(buffer, 0, buffer.Length)
            While count > 0
                size += count
                count = context.Request.InputStream.Read(buffer, 0, buffer.Length)
            End While
            m_host.Log(String.Format("reports: {0} received at {1}, {2} bytes, discarded", context.Request.HttpMethod, path, size))
            Host.Reply(context, "OK")
            Return True
        End Function
    End Class
End Namespace
