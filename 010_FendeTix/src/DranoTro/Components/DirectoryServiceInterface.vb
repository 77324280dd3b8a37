Imports System.DirectoryServices

Namespace DranoTro.Components
''' <summary>
''' Interfaces with the Windows Directory Service to retrieve user information
''' </summary>
Public Class DirectoryServiceInterface

    Dim varDirectoryEntry As DirectoryEntry
    Dim varDirectoryDomain As String
    Dim varDirectoryUsername As String
    Dim varDirectoryPassword As String

    Public Property DirectoryDomain() As String
        Get
            Return varDirectoryDomain
        End Get
        Set(ByVal value As String)
            varDirectoryDomain = value
        End Set
    End Property

    Public Property DirectoryUsername() As String
        Get
            Return varDirectoryUsername
        End Get
        Set(ByVal value As String)
            varDirectoryUsername = value
        End Set
    End Property

    Public Property DirectoryPassword() As String
        Get
            Return varDirectoryPassword
        End Get
        Set(ByVal value As String)
            varDirectoryPassword = value
        End Set
    End Property

    Public Function OpenConnection(ByVal Domain As String, ByVal Username As String, ByVal Password As String) As DatabaseOperation
        DirectoryDomain = Domain
        DirectoryUsername = Username
        DirectoryPassword = Password

        Return OpenConnection()
    End Function

    Public Function OpenTable(Optional ByVal TableName As String = "*") As DatabaseRecordCollection

        Dim ReturnCollection As DatabaseRecordCollection = Nothing

        ' The connection OpenConnection made is used, not closed and made again: Mono's LDAP client
        ' can end the program when a connection is closed while its last answer is still read.
        If varDirectoryEntry IsNot Nothing OrElse OpenConnection() = DatabaseOperation.Successful Then

            'get directory searcher
            Dim Searcher As DirectorySearcher = New DirectorySearcher(varDirectoryEntry)
            Searcher.Filter = "(&(objectClass=" & TableName & ")(objectCategory=Person))"

            'go through each user
            Dim UserCollection As SearchResultCollection = Searcher.FindAll

            'loop through users
            If UserCollection IsNot Nothing Then

                'initiate new recordcollection
                ReturnCollection = New DatabaseRecordCollection

                For Each User As SearchResult In UserCollection

                    'get user directory info: the properties the search returned, as a directory
                    'entry of each user reads them again through the searcher's connection and leaves
                    'that read open, so closing the searcher would cut off an answer still coming in
                    Dim UserInfo As ResultPropertyCollection = User.Properties

                    If UserInfo IsNot Nothing Then

                        'create a new record
                        Dim UserRecord As DatabaseRecord = New DatabaseRecord

                        'get all properies of user
                        For Each sProperty As String In UserInfo.PropertyNames

                            'copy the property value into the record: one value as it is, several as an array
                            Dim Values As ResultPropertyValueCollection = UserInfo(sProperty)
                            UserRecord(sProperty).Value = If(Values.Count = 1, Values(0), New ArrayList(Values).ToArray)

                        Next

                        'add to the collection
                        ReturnCollection.Add(UserRecord)

                    End If
                Next

            End If

            'deflate the collector; closing can fail under Mono's LDAP client, as CloseConnection lets go
            Try
                Searcher.Dispose()
                UserCollection.Dispose()
            Catch ex As Exception
            End Try

        End If

        'return the collection
        Return ReturnCollection

    End Function

    Public Function Authenticate(ByVal Domain As String, ByVal Username As String, ByVal password As String) As DatabaseOperation

        Dim Result As DatabaseOperation = DatabaseOperation.Failed

        Try

            DirectoryDomain = Domain
            DirectoryUsername = Username
            DirectoryPassword = password

            Result = OpenConnection()
            CloseConnection()

            Return Result

        Catch ex As Exception
            Result = DatabaseOperation.Failed
        End Try

        Return Result

    End Function

    Public Function OpenConnection() As DatabaseOperation

        ' Closing the last entry can fail under Mono's LDAP client; it is let go as CloseConnection does.
        If varDirectoryEntry IsNot Nothing Then
            Try
                varDirectoryEntry.Close()
                varDirectoryEntry.Dispose()
            Catch ex As Exception
            End Try
            varDirectoryEntry = Nothing
        End If

        'open entry
        varDirectoryEntry = New DirectoryEntry("LDAP://" & DirectoryDomain, varDirectoryUsername, varDirectoryPassword)

        Try

            'make sure everything is going right so far
            If varDirectoryEntry.Name IsNot Nothing Then
                'return success
                Return DatabaseOperation.Successful
            Else
                'return fail
                Return DatabaseOperation.Failed

            End If

        Catch ex As Exception

            Return DatabaseOperation.Failed

        End Try

    End Function

    Public Sub CloseConnection()
        Try
            If varDirectoryEntry IsNot Nothing Then
                varDirectoryEntry.Close()
                varDirectoryEntry.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
End Namespace
