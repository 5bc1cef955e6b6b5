' Stand-in for OSIcon, the outside library that reads a file's shell icon through the Windows
' shell (SHGetFileInfo). Written from its one caller (frmCaseDocs): GetFileIcon fills the
' SHFILEINFO it is given and returns the icon, here the icon associated with the file as
' System.Drawing finds it, scaled to the size asked for.
Imports System.Drawing
Imports System.IO

Namespace OSIcon.WinAPI
    Public Class Shell32
        Public Structure SHFILEINFO
            Public hIcon As IntPtr
            Public szDisplayName As String
            Public szTypeName As String
        End Structure
    End Class
End Namespace

Namespace OSIcon
    Public Class IconReader
        Public Enum IconSize
            Large = 0
            Small = 1
        End Enum

        ''' <summary>
        ''' Returns the icon of the file at name, or Nothing when none can be read. linkOverlay is
        ''' accepted; no overlay is drawn.
        ''' </summary>
        Public Shared Function GetFileIcon(ByVal name As String, ByVal size As IconSize, ByVal linkOverlay As Boolean, ByRef shfi As WinAPI.Shell32.SHFILEINFO) As Icon
            Dim found As Icon = Icon.ExtractAssociatedIcon(name)
            If found Is Nothing Then Return Nothing

            Dim side As Integer = If(size = IconSize.Small, 16, 32)
            Dim result As Icon = Icon.FromHandle(New Bitmap(found.ToBitmap(), side, side).GetHicon())
            shfi.hIcon = result.Handle
            shfi.szDisplayName = Path.GetFileName(name)
            shfi.szTypeName = Path.GetExtension(name).TrimStart("."c).ToUpperInvariant() & " File"
            Return result
        End Function
    End Class
End Namespace
