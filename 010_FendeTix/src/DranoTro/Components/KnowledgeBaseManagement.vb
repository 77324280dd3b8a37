Imports FendeTix.DranoTro.Components.Fields


Namespace DranoTro.Components

    ''' <summary>
    ''' Static wrappers over ObjectManagement for knowledge-base articles, all using
    ''' TheObjectType.KnowledgeBase. Exceptions are caught and returned as
    ''' TheRequestResponse.Unknown, so a failed call shows only through the response code. Articles
    ''' are retrieved by identifier only.
    ''' </summary>
    Public Class KnowledgeBaseManagement
        Inherits Data.DataManagement

        ''' <summary>
        ''' Creates a KnowledgeBase Record in the Data Store using the specified KnowledgeBase Info Object.
        ''' </summary>
        ''' <returns>
        ''' Response Object (Captured as Integer, represents New Record Identifier in Data Store)
        ''' </returns>
        Public Overloads Shared Function Article_Create(ByVal Article As KnowledgeBaseArticle) As Response
            Try
                ' Any exception during the create is reported as TheRequestResponse.Unknown with
                ' its detail dropped.
                Return ObjectManagement.Objects_Create(Article, TheObjectType.KnowledgeBase)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Creates a KnowledgeBase Record in the Data Store using the specified KnowledgeBase Info Object.
        ''' Uses given Username and Password
        ''' </summary>
        ''' <returns>
        ''' Response Object (Captured as Integer, represents New Record Identifier in Data Store)
        ''' </returns>
        Public Overloads Shared Function Article_Create(ByVal Username As String, ByVal Password As String, ByVal Article As KnowledgeBaseArticle) As Response
            Try
                Return ObjectManagement.Objects_Create(Username, Password, Article, TheObjectType.KnowledgeBase)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Edits a KnowledgeBase Info Record and Submits the Edited Record to the Data Store for Update
        ''' </summary>
        ''' <param name="Identifier">
        ''' Record Identifier
        ''' </param>
        ''' <param name="Article">
        ''' KnowledgeBase Object
        ''' </param>
        ''' <returns>
        ''' Response
        ''' </returns>
        Public Overloads Shared Function Article_Edit(ByVal Identifier As Integer, ByVal Article As KnowledgeBaseArticle) As Response
            Try
                ' The Identifier argument selects the record to overwrite and is sent as a match
                ' field next to the article.
                Return ObjectManagement.Objects_Save(Article, (New Field("Identifier", Identifier)), TheObjectType.KnowledgeBase)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Edits a KnowledgeBase Info Record and Submits the Edited Record to the Data Store for Update
        ''' </summary>
        ''' <param name="Username">
        ''' Username
        ''' </param>
        ''' <param name="Password">
        ''' Password
        ''' </param>
        ''' <param name="Identifier">
        ''' Record Identifier
        ''' </param>
        ''' <param name="Article">
        ''' KnowledgeBaseArticle Object
        ''' </param>
        ''' <returns>
        ''' Response
        ''' </returns>
        Public Overloads Shared Function Article_Edit(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer, ByVal Article As KnowledgeBaseArticle) As Response
            Try
                ' The record is still chosen by the Identifier argument; the credentials are
                ' passed through unchanged.
                Return ObjectManagement.Objects_Save(Username, Password, Article, (New Field("Identifier", Identifier)), TheObjectType.KnowledgeBase)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function

        ''' <summary>
        ''' Deletes a KnowledgeBase Info Record from the Data Store using the Specified Identifier (Which Relates to the Record ID in the Datastore).
        ''' </summary>
        Public Overloads Shared Function Article_Delete(ByVal Identifier As Integer) As Response
            Try
                ' The delete is keyed only by the record identifier.
                Return ObjectManagement.Objects_Delete((New Field("Identifier", Identifier)), TheObjectType.KnowledgeBase)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Deletes a KnowledgeBase Info Record from the Data Store using the Specified Identifier (Which Relates to the Record ID in the Datastore).
        ''' </summary>
        Public Overloads Shared Function Article_Delete(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_Delete(Username, Password, (New Field("Identifier", Identifier)), TheObjectType.KnowledgeBase)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Retrieves a KnowledgeBase Article Object from the Data Store Matching the Specified Identifier (Which relates to the Record ID from the Data Store)
        ''' </summary>
        Public Overloads Shared Function Article_Retrieve(ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_RetrieveObject((New Field("Identifier", Identifier)), TheObjectType.KnowledgeBase)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Retrieves a KnowledgeBase Article Object from the Data Store Matching the Specified Identifier (Which relates to the Record ID from the Data Store)
        ''' </summary>
        Public Overloads Shared Function Article_Retrieve(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_RetrieveObject(Username, Password, (New Field("Identifier", Identifier)), TheObjectType.KnowledgeBase)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Moves the article with the given identifier to DestinationPath. This method does not
        ''' check or alter the path before passing it on.
        ''' </summary>
        Public Overloads Shared Function Article_Move(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer, ByVal DestinationPath As String) As Response
            Try
                ' Objects_Move takes the match field first, then the object type, then the
                ' destination. Objects_Save takes the object first, so the two orders must not be
                ' mixed up when editing these calls.
                Return ObjectManagement.Objects_Move(Username, Password, New Field("Identifier", Identifier), TheObjectType.KnowledgeBase, DestinationPath)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' This form differs from the move above only in passing no Username and Password.
        ''' </summary>
        Public Overloads Shared Function Article_Move(ByVal Identifier As Integer, ByVal DestinationPath As String) As Response
            Try
                Return ObjectManagement.Objects_Move(New Field("Identifier", Identifier), TheObjectType.KnowledgeBase, DestinationPath)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

    End Class


End Namespace
