' Stand-in for the licence server (My.Settings.LicenseServerURL, ".../license-management/"):
' activate.php and validate.php, asked with "?license=(number)&machine=(name)", and
' auto_convert_license.php, asked with "?id=(customer id)". It ALWAYS refuses: no number is ever
' activated or validated, and no registration is converted to a licence number.
Imports System.Net

Namespace Servers
    Public Class LicenseServer
        Implements IStandIn

        Private Const Root As String = "/license-management/"
        Private ReadOnly m_host As Host

        Public Sub New(ByVal host As Host)
            m_host = host
        End Sub

        Public Function TryAnswer(ByVal path As String, ByVal context As HttpListenerContext) As Boolean Implements IStandIn.TryAnswer
            If Not path.StartsWith(Root, StringComparison.OrdinalIgnoreCase) Then Return False

            Select Case path.Substring(Root.Length).ToLowerInvariant()
                Case "activate.php", "validate.php"
                    ' First line "1" would mean yes; this server never says it.
                    m_host.Log(String.Format("licence: {0} refused for license '{1}' on machine '{2}'", path.Substring(Root.Length),
                                             Host.QueryValue(context, "license"), Host.QueryValue(context, "machine")))
                    Host.Reply(context, "0")
                Case "auto_convert_license.php"
                    ' A number would be the customer's licence number; "E..." is the error answer.
                    m_host.Log("licence: no licence number for customer '" & Host.QueryValue(context, "id") & "'")
                    Host.Reply(context, "E1 No license found for this customer")
                Case Else
                    Return False
            End Select
            Return True
        End Function
    End Class
End Namespace
