' Stand-in for the subscription status service (My.Settings.StatusURL), asked with "?id=(customer
' id, 10 digits)". The first line of the answer is the customer type: 0 not in the system, 1 an
' invalid code, 3 a subscriber. This stand-in knows no subscribers: a well-formed id gets 0 ("not
' a subscriber"), anything else 1.
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Servers
    Public Class SubscriptionServer
        Implements IStandIn

        Private ReadOnly m_host As Host

        Public Sub New(ByVal host As Host)
            m_host = host
        End Sub

        Public Function TryAnswer(ByVal path As String, ByVal context As HttpListenerContext) As Boolean Implements IStandIn.TryAnswer
            If Not path.Equals("/subscription/status.php", StringComparison.OrdinalIgnoreCase) Then Return False

            Dim id As String = Host.QueryValue(context, "id")
            Dim customerType As String = If(Regex.IsMatch(id, "^[0-9]{10}$"), "0", "1")
            m_host.Log("subscription: customer '" & id & "' is type " & customerType & " (not a subscriber)")
            Host.Reply(context, customerType)
            Return True
        End Function
    End Class
End Namespace
