' Stand-in for the update server. It serves a folder (the update folder) under "/updates/":
'   /updates/documents.txt   UpdateCheckURL: the listing of every file under (folder)/documents, two
'                            lines a file: "Documents\State\AOP\Category\name" and its last write
'                            time ("yyyy-MM-dd HH:mm:ss"); the program downloads the listed files
'                            that are newer than its own copies
'   /updates/documents/...   UpdateWebRoot: those files
'   /updates/program/...     UpdateProgramCheckURL (version.txt: the newest program version, one
'                            line) and ProgramUpdateURL (the installer), if the folder holds them
Imports System.IO
Imports System.Net
Imports System.Text

Namespace Servers
    Public Class UpdateServer
        Implements IStandIn

        Private Const Root As String = "/updates/"
        Private ReadOnly m_host As Host
        Private ReadOnly m_folder As String

        Public Sub New(ByVal host As Host, ByVal folder As String)
            m_host = host
            m_folder = Path.GetFullPath(folder)
        End Sub

        Public Function TryAnswer(ByVal urlPath As String, ByVal context As HttpListenerContext) As Boolean Implements IStandIn.TryAnswer
            If Not urlPath.StartsWith(Root, StringComparison.OrdinalIgnoreCase) Then Return False

            ' The program writes "§" as %A7; everything else is escaped as usual.
            Dim relative As String = Uri.UnescapeDataString(urlPath.Substring(Root.Length).Replace("%A7", "§"))
            If relative.Equals("documents.txt", StringComparison.OrdinalIgnoreCase) Then
                Host.Reply(context, Listing())
                m_host.Log("updates: listing sent")
                Return True
            End If

            Dim filePath As String = Path.GetFullPath(Path.Combine(m_folder, relative))
            If Not filePath.StartsWith(m_folder & Path.DirectorySeparatorChar) OrElse Not File.Exists(filePath) Then
                m_host.Log("updates: no file " & relative)
                Host.Reply(context, "Not found", 404)
                Return True
            End If

            Dim data As Byte() = File.ReadAllBytes(filePath)
            context.Response.ContentType = "application/octet-stream"
            context.Response.ContentLength64 = data.Length
            context.Response.OutputStream.Write(data, 0, data.Length)
            context.Response.Close()
            m_host.Log("updates: sent " & relative & " (" & CStr(data.Length) & " bytes)")
            Return True
        End Function

        ''' <summary>The documents listing: name line and date line for each file under (folder)/documents.</summary>
        Private Function Listing() As String
            Dim text As New StringBuilder
            Dim documents As String = Path.Combine(m_folder, "documents")
            If Directory.Exists(documents) Then
                Dim names As String() = Directory.GetFiles(documents, "*", SearchOption.AllDirectories)
                Array.Sort(names, StringComparer.Ordinal)
                For Each name As String In names
                    text.Append("Documents\" & name.Substring(documents.Length + 1).Replace(Path.DirectorySeparatorChar, "\"c)).Append(vbCrLf)
                    text.Append(File.GetLastWriteTime(name).ToString("yyyy-MM-dd HH:mm:ss")).Append(vbCrLf)
                Next
            End If
            Return text.ToString()
        End Function
    End Class
End Namespace
