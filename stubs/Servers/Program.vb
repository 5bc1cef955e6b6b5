' Runs the stand-ins for the outside servers the main program calls (licence, subscription status,
' billing status, updates, error and UX reports) on 127.0.0.1 until Enter is pressed or the
' process is ended. Usage: mono Servers.StandIn.exe [port, default 8765] [update folder, default
' ./updates]. The program's URL settings point at 127.0.0.1:8765.
Imports System.IO

Namespace Servers
    Public Module Program
        Public Sub Main(ByVal args As String())
            Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8765)
            Dim updateFolder As String = If(args.Length > 1, args(1), Path.Combine(Directory.GetCurrentDirectory(), "updates"))

            Using server As New Host(port, updateFolder, Console.Out)
                Console.WriteLine("Stand-in servers listening on " & server.BaseUrl & ", updates from " & Path.GetFullPath(updateFolder))
                If Console.IsInputRedirected Then
                    Threading.Thread.Sleep(Threading.Timeout.Infinite)
                Else
                    Console.ReadLine()
                End If
            End Using
        End Sub
    End Module
End Namespace
