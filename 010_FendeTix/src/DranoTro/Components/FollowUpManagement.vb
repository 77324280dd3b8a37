' Creates, retrieves and lists follow-up records through the generic object layer. Each call turns
' any exception into a Response carrying Unknown.
Namespace DranoTro.Components
Public Class FollowUpManagement : Inherits Data.DataManagement

#Region " Class Management "
    '****************************************************************
    'Creates the Object
    '****************************************************************
    Public Shared Function FollowUp_Create(ByVal FollowUp As FollowUp) As Response
        Try
            ' Each new follow-up is filed under "\Follow-Ups", replacing any path the caller set.
            FollowUp.Path = "\Follow-Ups"
            Return ObjectManagement.Objects_Create(FollowUp, TheObjectType.FollowUp)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function

    '****************************************************************
    'Retrieves the Object
    '****************************************************************
    Public Shared Function FollowUp_Retrieve(ByVal Identifier As Integer) As Response
        Try
            Return ObjectManagement.Objects_RetrieveObject(New Fields.Field("Identifier", Identifier), TheObjectType.FollowUp)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region

#Region " Collection Management "
    '****************************************************************
    'Retrieves Collection
    '****************************************************************
    Public Shared Function FollowUp_RetrieveCollectionArray() As Response
        Try
            ' The collection is returned as row arrays in the Response, for list display.
            Return ObjectManagement.Objects_RetrieveCollectionArray(New String() {}, TheObjectType.FollowUp, Nothing)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region

End Class
End Namespace
