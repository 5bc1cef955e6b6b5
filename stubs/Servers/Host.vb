' Stand-in for the web servers the main program reaches over HTTP: one listener on 127.0.0.1 that
' hands each request to the stand-in whose path it names (licence, subscription, billing,
' updates, reports). Nothing leaves this machine.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace Servers
    ''' <summary>One stand-in server: answers the requests under its paths.</summary>
    Public Interface IStandIn
        ''' <summary>Answers the request if path (without the query) is one of this server's; returns False otherwise.</summary>
        Function TryAnswer(ByVal path As String, ByVal context As HttpListenerContext) As Boolean
    End Interface

    Public Class Host
        Implements IDisposable

        Private ReadOnly m_listener As New HttpListener
        Private ReadOnly m_servers As New List(Of IStandIn)
        Private ReadOnly m_log As TextWriter
        Private m_port As Integer

        ''' <summary>
        ''' Listens on 127.0.0.1:port (0 picks a free port) with every stand-in; update files come from updateRoot.
        ''' </summary>
        Public Sub New(ByVal port As Integer, ByVal updateRoot As String, Optional ByVal log As TextWriter = Nothing)
            m_log = If(log, TextWriter.Null)
            m_servers.Add(New LicenseServer(Me))
            m_servers.Add(New SubscriptionServer(Me))
            m_servers.Add(New BillingServer(Me))
            m_servers.Add(New UpdateServer(Me, updateRoot))
            m_servers.Add(New ReportSink(Me))

            If port = 0 Then
                Dim probe As New TcpListener(IPAddress.Loopback, 0)
                probe.Start()
                port = CType(probe.LocalEndpoint, IPEndPoint).Port
                probe.Stop()
            End If
            m_port = port
            m_listener.Prefixes.Add(BaseUrl)
            m_listener.Start()
            Dim listenThread As New Thread(AddressOf Listen)
            listenThread.IsBackground = True
            listenThread.Start()
        End Sub

        Public ReadOnly Property Port() As Integer
            Get
                Return m_port
            End Get
        End Property

        ''' <summary>"http://127.0.0.1:(port)/"</summary>
        Public ReadOnly Property BaseUrl() As String
            Get
                Return "http://127.0.0.1:" & CStr(m_port) & "/"
            End Get
        End Property

        Friend Sub Log(ByVal text As String)
            SyncLock m_log
                m_log.WriteLine(DateTime.Now.ToString("HH:mm:ss") & " " & text)
                m_log.Flush()
            End SyncLock
        End Sub

        ''' <summary>Writes text as the whole reply (first line is what the program reads).</summary>
        Friend Shared Sub Reply(ByVal context As HttpListenerContext, ByVal text As String, Optional ByVal status As Integer = 200)
            Dim data As Byte() = Encoding.UTF8.GetBytes(text)
            context.Response.StatusCode = status
            context.Response.ContentType = "text/plain; charset=utf-8"
            context.Response.ContentLength64 = data.Length
            context.Response.OutputStream.Write(data, 0, data.Length)
            context.Response.Close()
        End Sub

        ''' <summary>The value of name in the request's query, or an empty string.</summary>
        Friend Shared Function QueryValue(ByVal context As HttpListenerContext, ByVal name As String) As String
            Return If(context.Request.QueryString(name), String.Empty)
        End Function

        Private Sub Listen()
            While m_listener.IsListening
                Dim context As HttpListenerContext
                Try
                    context = m_listener.GetContext()
                Catch ex As Exception
                    Exit While
                End Try
                ThreadPool.QueueUserWorkItem(Sub() Answer(context))
            End While
        End Sub

        Private Sub Answer(ByVal context As HttpListenerContext)
            Dim path As String = context.Request.RawUrl.Split("?"c)(0)
            Try
                For Each server As IStandIn In m_servers
                    If server.TryAnswer(path, context) Then Return
                Next
                Log("404 " & context.Request.HttpMethod & " " & context.Request.RawUrl)
                Reply(context, "Not found", 404)
            Catch ex As Exception
                Log("error answering " & context.Request.RawUrl & ": " & ex.Message)
                Try
                    Reply(context, "Server error", 500)
                Catch
                End Try
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If m_listener.IsListening Then m_listener.Stop()
            m_listener.Close()
        End Sub
    End Class
End Namespace
