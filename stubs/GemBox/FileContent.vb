' Stand-in for GemBox.Document and GemBox.Spreadsheet (outside code that no registry serves):
' tells a file's format from its first bytes, never from its extension or load options.
Namespace GemBox

    Friend Module FileContent

        ''' <summary>Office Open XML files (.docx, .docm, .xlsx, .xlsm ...) are zip packages: "PK" 3 4.</summary>
        Friend Function IsZipPackage(bytes As Byte()) As Boolean
            Return bytes.Length >= 4 AndAlso bytes(0) = &H50 AndAlso bytes(1) = &H4B AndAlso bytes(2) = 3 AndAlso bytes(3) = 4
        End Function

        ''' <summary>Word 97-2003 .doc and Excel 97-2003 .xls files are OLE compound files: D0 CF 11 E0 A1 B1 1A E1.</summary>
        Friend Function IsOleCompoundFile(bytes As Byte()) As Boolean
            Dim signature As Byte() = {&HD0, &HCF, &H11, &HE0, &HA1, &HB1, &H1A, &HE1}
            If bytes.Length < signature.Length Then Return False
            For i As Integer = 0 To signature.Length - 1
                If bytes(i) <> signature(i) Then Return False
            Next
            Return True
        End Function

    End Module

End Namespace
