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

        If OpenConnection() = DatabaseOperation.Successful Then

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

                    'get user directory info
                    Dim UserInfo As DirectoryEntry = User.GetDirectoryEntry

                    If UserInfo IsNot Nothing Then

                        'create a new record
                        Dim UserRecord As DatabaseRecord = New DatabaseRecord

                        'get all properies of user
                        For Each sProperty As String In UserInfo.Properties.PropertyNames

                            'copy the property value into the record
                            UserRecord(sProperty).Value = UserInfo.Properties(sProperty).Value

                        Next

                        'add to the collection
                        ReturnCollection.Add(UserRecord)

                    End If
                Next

            End If

            'deflate the collector
            Searcher.Dispose()
            UserCollection.Dispose()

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
