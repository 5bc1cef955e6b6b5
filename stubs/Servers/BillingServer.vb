' Stand-in for the billing status service (My.Settings.BillingStatusURL), asked with "?id=(customer
' id, 10 digits)". The answer is "(status),(account e-mail)"; status 1 means the account is past
' due, and the program then shows its past-due warning with that e-mail. This stand-in answers
' every well-formed id as unpaid (past due); anything else as "0," (no such account).
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Servers
    Public Class BillingServer
        Implements IStandIn

        Private ReadOnly m_host As Host

        Public Sub New(ByVal host As Host)
            m_host = host
        End Sub

        Public Function TryAnswer(ByVal path As String, ByVal context As HttpListenerContext) As Boolean Implements IStandIn.TryAnswer
            If Not path.Equals("/billing/status.php", StringComparison.OrdinalIgnoreCase) Then Return False

            Dim id As String = Host.QueryValue(context, "id")
            If Regex.IsMatch(id, "^[0-9]{10}$") Then
                Dim accountEmail As String = "billing-" & id & "@example.com"
                m_host.Log("billing: account " & id & " is past due (" & accountEmail & ")")
                Host.Reply(context, "1," & accountEmail)
            Else
                m_host.Log("billing: no account '" & id & "'")
                Host.Reply(context, "0,")
            End If
            Return True
        End Function
    End Class
End Namespace
