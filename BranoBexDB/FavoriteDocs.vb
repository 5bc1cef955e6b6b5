Imports Mono.Data.Sqlite

Namespace BranoBexDB

    ''' <summary>
    ''' The user's favourite documents: stored in favoritedocs.sqlite in the user's application
    ''' data folder, matched on state, aop, formType, documentFileName and fileType.
    ''' </summary>
    Public NotInheritable Class FavoriteDocs

        Private Const Key As String = "[state]=@p0 AND [aop]=@p1 AND [formType]=@p2 AND [documentFileName]=@p3 AND [fileType]=@p4"

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Every call opens the file anew and creates the table when it is missing, so the first
        ''' use makes the file. The caller owns the connection and must dispose it.
        ''' </summary>
        Private Shared Function OpenFavorites() As SqliteConnection
            Dim conn As SqliteConnection = OpenFile(UserDataFile("favoritedocs.sqlite"))
            ' The table has no key or unique constraint. Only SaveToFavorites, by deleting before
            ' it inserts, keeps one entry per document.
            ExecuteOn(conn, "CREATE TABLE IF NOT EXISTS [FavoriteDocs] ([state] TEXT, [aop] TEXT, [formType] TEXT, " &
                      "[documentFileName] TEXT, [fileType] TEXT, [pc] INTEGER, [message] TEXT, [showMessage] INTEGER)")
            Return conn
        End Function

        ''' <summary>The favourites of a state and area, as Documents.</summary>
        Public Shared Function GetFavorites(ByVal state As String, ByVal aop As String) As ArrayList
            Dim result As New ArrayList
            Using conn As SqliteConnection = OpenFavorites(),
                  cmd As New SqliteCommand("SELECT * FROM [FavoriteDocs] WHERE [state]=@p0 AND [aop]=@p1", conn)
                cmd.Parameters.AddWithValue("@p0", state)
                cmd.Parameters.AddWithValue("@p1", aop)
                Using reader As SqliteDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        ' The id stays 0, so Document.Save on a favourite takes its no-row-key
                        ' branch and updates the catalogue rows that match the five columns.
                        Dim doc As New Document
                        doc.state = reader("state").ToString
                        doc.aop = reader("aop").ToString
                        doc.formType = reader("formType").ToString
                        doc.documentFileName = reader("documentFileName").ToString
                        doc.fileType = reader("fileType").ToString
                        ' A NULL pc reads as False; any nonzero stored value gives True.
                        doc.pc = Not IsDBNull(reader("pc")) AndAlso CBool(reader("pc"))
                        doc.message = reader("message").ToString
                        doc.showMessage = Not IsDBNull(reader("showMessage")) AndAlso CBool(reader("showMessage"))
                        result.Add(doc)
                    End While
                End Using
            End Using
            Return result
        End Function

        Public Shared Function GetFavoritesCount() As Integer
            Using conn As SqliteConnection = OpenFavorites()
                ' Counts the favourites of every state and area, not just one pair.
                Return CInt(ScalarOn(conn, "SELECT COUNT(*) FROM [FavoriteDocs]"))
            End Using
        End Function

        ''' <summary>Adds the document to the favourites, or updates its entry.</summary>
        Public Shared Sub SaveToFavorites(ByVal doc As Document)
            Using conn As SqliteConnection = OpenFavorites()
                ExecuteOn(conn, "DELETE FROM [FavoriteDocs] WHERE " & Key, doc.state, doc.aop, doc.formType, doc.documentFileName, doc.fileType)
                ' VALUES is positional, so the eight values must follow the column order of the
                ' CREATE TABLE in OpenFavorites.
                ExecuteOn(conn, "INSERT INTO [FavoriteDocs] VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                          doc.state, doc.aop, doc.formType, doc.documentFileName, doc.fileType, doc.pc, doc.message, doc.showMessage)
            End Using
        End Sub

        Public Shared Sub RemoveFromFavorites(ByVal doc As Document)
            Using conn As SqliteConnection = OpenFavorites()
                ' Removes every row with these five values, duplicates included. A document that
                ' is not a favourite changes nothing.
                ExecuteOn(conn, "DELETE FROM [FavoriteDocs] WHERE " & Key, doc.state, doc.aop, doc.formType, doc.documentFileName, doc.fileType)
            End Using
        End Sub

    End Class

End Namespace
