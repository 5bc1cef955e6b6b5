Imports System.IO
Imports Mono.Data.Sqlite

Namespace BranoBexDB

    ''' <summary>
    ''' One installed document template: a row of table DocumentInfo. The file is
    ''' DocumentsPath\state\aop\formType\documentFileName.fileType.
    ''' </summary>
    <Table("DocumentInfo")>
    Public Class Document

        ''' <summary>Row key; 0 until the document is saved or when it comes from a module or favorites.</summary>
        Friend Property id As Integer

        Public Property state As String = String.Empty
        Public Property aop As String = String.Empty
        Public Property formType As String = String.Empty
        Public Property documentFileName As String = String.Empty
        Public Property fileType As String = String.Empty
        Public Property pc As Boolean
        Public Property message As String = String.Empty
        Public Property showMessage As Boolean

        ''' <summary>
        ''' The documents of a state and area ("" or Nothing = all) whose file name contains the
        ''' search text ("" = all); none when no database is open.
        ''' </summary>
        Public Shared Function GetDocuments(ByVal state As String, ByVal aop As String, ByVal searchText As String) As ArrayList
            If Connection Is Nothing Then Return New ArrayList
            Dim values As New List(Of Object)
            Return LoadRecordsOn(CurrentConnection(), GetType(Document), Filter(state, aop, searchText, values), values.ToArray)
        End Function

        ''' <summary>A WHERE fragment for GetDocuments; its values are added to values.</summary>
        Friend Shared Function Filter(ByVal state As String, ByVal aop As String, ByVal searchText As String, ByVal values As List(Of Object)) As String
            Dim parts As New List(Of String)
            If Not String.IsNullOrEmpty(state) Then
                parts.Add("[state]=@p" & values.Count)
                values.Add(state)
            End If
            If Not String.IsNullOrEmpty(aop) Then
                parts.Add("[aop]=@p" & values.Count)
                values.Add(aop)
            End If
            If Not String.IsNullOrEmpty(searchText) Then
                parts.Add("[documentFileName] LIKE @p" & values.Count)
                values.Add("%" & searchText & "%")
            End If
            Return String.Join(" AND ", parts)
        End Function

        ''' <summary>Removes every document of a state and area.</summary>
        Public Shared Sub DeleteDocuments(ByVal state As String, ByVal aop As String)
            DeleteRecords(Of Document)("[state]=@p0 AND [aop]=@p1", state, aop)
        End Sub

        ''' <summary>Shows every document message again.</summary>
        Public Shared Sub ResetMessages()
            Execute("UPDATE [DocumentInfo] SET [showMessage]=1 WHERE [message]<>''")
        End Sub

        ''' <summary>
        ''' Saves the document's row. A document without a row key (a favourite) updates the rows
        ''' with its state, aop, formType, documentFileName and fileType; SaveAsNew adds a document.
        ''' </summary>
        Public Overridable Sub Save()
            If id <> 0 Then
                SaveRecord(Me)
            Else
                Execute("UPDATE [DocumentInfo] SET [pc]=@p0, [message]=@p1, [showMessage]=@p2 " &
                        "WHERE [state]=@p3 AND [aop]=@p4 AND [formType]=@p5 AND [documentFileName]=@p6 AND [fileType]=@p7",
                        pc, message, showMessage, state, aop, formType, documentFileName, fileType)
            End If
        End Sub

        ''' <summary>Adds the document as a new row.</summary>
        Public Sub SaveAsNew()
            SaveRecordAsNew(Me)
        End Sub

        Public Overridable Sub Delete()
            DeleteRecord(Me)
        End Sub

        Public Overrides Function ToString() As String
            Return documentFileName
        End Function

    End Class

    ''' <summary>
    ''' A template the user made: stored in usertemplates.sqlite in the user's application data
    ''' folder, not in the database; the file is under My Templates\state\aop\formType.
    ''' </summary>
    Public Class UserTemplate
        Inherits Document

        ''' <summary>Opens usertemplates.sqlite, with its table.</summary>
        Private Shared Function OpenTemplates() As SqliteConnection
            Dim conn As SqliteConnection = OpenFile(UserDataFile("usertemplates.sqlite"))
            CreateTableOn(conn, GetType(UserTemplate))
            Return conn
        End Function

        Public Shared Shadows Function GetDocuments(ByVal state As String, ByVal aop As String, ByVal searchText As String) As ArrayList
            Dim values As New List(Of Object)
            Using conn As SqliteConnection = OpenTemplates()
                Return LoadRecordsOn(conn, GetType(UserTemplate), Filter(state, aop, searchText, values), values.ToArray)
            End Using
        End Function

        Public Shared Shadows Sub ResetMessages()
            Using conn As SqliteConnection = OpenTemplates()
                ExecuteOn(conn, "UPDATE [UserTemplate] SET [showMessage]=1 WHERE [message]<>''")
            End Using
        End Sub

        Public Overrides Sub Save()
            Using conn As SqliteConnection = OpenTemplates()
                SaveRecordOn(conn, Me, False)
            End Using
        End Sub

        ''' <summary>Deletes the template's file (where frmUserTemplates finds it), then its row.</summary>
        Public Overrides Sub Delete()
            Dim folder As String
            Try
                folder = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "BranoBex Document Software")
            Catch ex As DirectoryNotFoundException
                folder = FileIO.SpecialDirectories.CurrentUserApplicationData
            End Try
            Dim templateFile As String = Path.Combine(folder, "My Templates", state, aop, formType, documentFileName & "." & fileType)
            If File.Exists(templateFile) Then File.Delete(templateFile)
            Using conn As SqliteConnection = OpenTemplates()
                ExecuteOn(conn, "DELETE FROM [UserTemplate] WHERE [id]=@p0", id)
            End Using
        End Sub

    End Class

    Friend Module UserData

        ''' <summary>A file in the user's application data folder (the program's CurrentUserApplicationData).</summary>
        Friend Function UserDataFile(ByVal name As String) As String
            Return Path.Combine(System.Windows.Forms.Application.UserAppDataPath, name)
        End Function

    End Module

End Namespace
