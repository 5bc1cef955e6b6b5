' Stand-in for LEAP.Analytics.Google, the outside library that sent usage hits to a web
' analytics service. Written from its callers (002 Utilities.vb). Nothing is sent anywhere: a
' hit is checked and written to the trace output.
Imports System.Diagnostics

Namespace LEAP.Analytics.Google
    Public Enum AnalyticsSession
        None = 0
        Start = 1
        [Stop] = 2
    End Enum

    Public Class Constants
        ''' <summary>
        ''' The property the next hit is counted under.
        ''' </summary>
        Public Shared TrackingId As String = String.Empty
    End Class

    Public Class Methods
        ''' <summary>
        ''' Records one hit. Returns False and sets hitException when no tracking ID is set.
        ''' </summary>
        Public Shared Function Hit(ByVal pathData As String(), ByVal customData As String(), ByVal clientId As String,
                                   ByVal session As AnalyticsSession, ByRef hitException As Exception) As Boolean
            If String.IsNullOrEmpty(Constants.TrackingId) Then
                hitException = New InvalidOperationException("No tracking ID is set.")
                Return False
            End If

            Dim pathText As String = If(pathData Is Nothing, String.Empty, String.Join("/", pathData))
            Dim customText As String = If(customData Is Nothing, String.Empty, String.Join(",", customData))
            Trace.WriteLine(String.Format("analytics hit: tid={0} cid={1} session={2} path=/{3} custom={4}",
                                          Constants.TrackingId, clientId, session, pathText, customText))
            Return True
        End Function
    End Class
End Namespace
