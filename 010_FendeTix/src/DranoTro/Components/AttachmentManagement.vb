' Routes attachment upload, byte retrieval, lookup and deletion either to the DatabaseAccess class
' or to the WebServiceAccess class, choosing by the shared CurrentDataMode on each call. In
' DatabaseAccess, the session's attachment management type decides where data lives. In disk mode,
' upload, retrieve and delete each rebuild one file path: the configured save folder plus the
' attachment's file-system name. WebServiceAccess serializes the attachment and forwards it to the
' remote service. Attachment_ProcessObjectParent compares an object's old and new attachment lists
' and deletes the data of any attachment that was dropped.
Namespace DranoTro.Components
Public Class AttachmentManagement : Inherits DranoTro.Components.Data.DataManagement

#Region " Data Management "
    ''' <summary>
    ''' Each facade method picks its implementation from CurrentDataMode at call time. A mode
    ''' matching neither case leaves the function with no Return, so it yields Nothing, or False for
    ''' the Boolean delete overloads.
    ''' </summary>
    Public Shared Function Attachment_Upload(ByVal Attachment As Attachment) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Attachment_Upload(Attachment)
            Case TheDataMode.WebService
                Return WebServiceAccess.Attachment_Upload(Attachment)
        End Select
    End Function

    Public Shared Function Attachment_RetrieveData(ByVal Attachment As Attachment) As [Byte]()
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Attachment_RetrieveData(Attachment)
            Case TheDataMode.WebService
                Return WebServiceAccess.Attachment_RetrieveData(Attachment)
        End Select
    End Function

    Public Shared Function Attachment_Retrieve(ByVal ObjectType As TheObjectType, ByVal AttachmentGUID As String) As Attachment
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Attachment_Retrieve(ObjectType, AttachmentGUID)
            Case TheDataMode.WebService
                Return WebServiceAccess.Attachment_Retrieve(ObjectType, AttachmentGUID)
        End Select
    End Function

    Public Shared Function Attachment_DeleteData(ByVal Attachment As Attachment) As Boolean
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Attachment_DeleteData(Attachment)
            Case TheDataMode.WebService
                Return WebServiceAccess.Attachment_DeleteData(Attachment)
        End Select
    End Function

    Public Shared Function Attachment_DeleteData(ByVal Attachments As AttachmentCollection) As Boolean
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Attachment_DeleteData(Attachments)
            Case TheDataMode.WebService
                Return WebServiceAccess.Attachment_DeleteData(Attachments)
        End Select
    End Function

    ''' <summary>
    ''' Deletes the stored data of every attachment on the old parent whose Attachment_GUID is
    ''' absent from the new parent, and leaves kept or newly added attachments alone. For example,
    ''' old {A, B} and new {B, C} deletes only A. Both parents are late bound and must expose an
    ''' Attachments collection. If either parent is Nothing the result is False, and any exception
    ''' is swallowed.
    ''' </summary>
    Public Shared Function Attachment_ProcessObjectParent(ByVal OldObjectParent As Object, ByVal NewObjectParent As Object)
        Try
            If Not OldObjectParent Is Nothing And Not NewObjectParent Is Nothing Then
                For Each AttachmentA As Attachment In OldObjectParent.Attachments
                    For Each AttachmentB As Attachment In NewObjectParent.Attachments
                        ' A GUID match means the attachment survives, so the GoTo skips the delete
                        ' and moves on to the next old attachment.
                        If AttachmentB.Attachment_GUID = AttachmentA.Attachment_GUID Then GoTo NextAttachment
                    Next
                    Attachment_DeleteData(AttachmentA)
NextAttachment:
                Next
            Else
                Return False
            End If
        Catch ex As Exception

        End Try
    End Function

#Region " DatabaseAccess "
    Public Class DatabaseAccess : Inherits Data.DataManagement

#Region " Update "
        Public Shared Function Attachment_Upload(ByVal Attachment As Attachment) As Response
            ' The response starts as an upload error, so any path that doesn't explicitly succeed
            ' (a Nothing attachment, an exception) reports failure.
            Dim TempResponse As New Response(TheRequestResponse.AttachmentUploadError)
            Dim AttachmentSavePath As String
            Try
                ' A fresh GUID is stamped on the caller's attachment before any storage step, so
                ' the object is changed even if the write later fails.
                If Not Attachment Is Nothing Then
                    'Processing the Attachment
                    Attachment.Attachment_GUID = Guid.NewGuid.ToString
                    'Getting the Path of the Physical File
                    Select Case Session.Settings_AttachmentsManagementType
                        Case TheAttachmentsManagementType.SaveToDB
                            AttachmentSavePath = GetTableNameFromObjectType(Attachment.Attachment_ObjectType, TheTableType.AttachmentsTable)
                        Case TheAttachmentsManagementType.SaveToHDD
                            ' RetrieveData and DeleteData build this same
                            ' folder-plus-backslash-plus-name path, so all three must change
                            ' together.
                            AttachmentSavePath = Session.Settings_AttachmentsSavePath & "\" & Attachment.GetFileSystemName
                            ' An existing file is never overwritten; the caller gets
                            ' AttachmentExists instead.
                            If Not IO.File.Exists(AttachmentSavePath) Then
                                Select Case dtFunctions.ConvertToFile(AttachmentSavePath, Attachment.Attachment_ByteData)
                                    ' A failed write is reported as an upload error.
                                    Case False : TempResponse = New Response(TheRequestResponse.AttachmentUploadError)
                                    Case True
                                        TempResponse = New Response(TheRequestResponse.True)
                                        ' On success the newly assigned GUID travels back to the
                                        ' caller in ReturnGUID.
                                        TempResponse.ReturnGUID = Attachment.Attachment_GUID
                                    Case Else
                                End Select
                            Else
                                TempResponse = New Response(TheRequestResponse.AttachmentExists)
                            End If
                    End Select
                End If
            Catch ex As Exception
                TempResponse = New Response(TheRequestResponse.AttachmentUploadError)
            End Try
            Return TempResponse
        End Function
#End Region

#Region " Retrieve "
        ''' <summary>
        ''' In disk mode, returns the file's bytes. It returns Nothing when the attachment is
        ''' Nothing or the file is missing.
        ''' </summary>
        Public Shared Function Attachment_RetrieveData(ByVal Attachment As Attachment) As [Byte]()
            If Not Attachment Is Nothing Then
                'Getting the Path of the Physical File
                Select Case Session.Settings_AttachmentsManagementType
                    Case TheAttachmentsManagementType.SaveToDB
                    Case TheAttachmentsManagementType.SaveToHDD
                        Dim AttachmentSavePath = Session.Settings_AttachmentsSavePath & "\" & Attachment.GetFileSystemName
                        If IO.File.Exists(AttachmentSavePath) Then Return dtFunctions.ConvertToBytes(AttachmentSavePath) Else Return Nothing
                End Select
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Queries the object type's attachments table with a criterion on Attachment_GUID, then
        ''' checks each returned row's field value against the GUID again. If several rows match,
        ''' the last one wins, rows whose field read throws are skipped, and the result is Nothing
        ''' when none match.
        ''' </summary>
        Public Shared Function Attachment_Retrieve(ByVal ObjectType As TheObjectType, ByVal AttachmentGUID As String) As Attachment
            Dim SearchField As New Fields.Field("Attachment_GUID", AttachmentGUID)
            Dim ObjectsRetrieved As ObjectBaseCollection = Objects_Retrieve(GetTableNameFromObjectType(ObjectType, TheTableType.AttachmentsTable), SearchField.GetFormattedSqlCriteria)
            Dim RetrievedAttachment As Attachment
            If Not ObjectsRetrieved Is Nothing Then
                For Each ObjectBase As ObjectBase In ObjectsRetrieved
                    Try
                        Dim tempObject = ObjectBase.GetFieldByReference(SearchField.Field_ReferenceName).Field_Value
                        If tempObject = SearchField.Field_Value Then RetrievedAttachment = ObjectBase
                    Catch ex As Exception

                    End Try
                Next
            End If
            Return RetrievedAttachment
        End Function
#End Region

#Region " Delete "
        ''' <summary>
        ''' In disk mode, deletes the file at the shared path and returns True. File.Delete doesn't
        ''' throw for a missing file, so an absent file also counts as deleted. Other management
        ''' types reach the end with no Return and give False. A Nothing attachment or an exception
        ''' also gives False.
        ''' </summary>
        Public Shared Function Attachment_DeleteData(ByVal Attachment As Attachment) As Boolean
            Try
                If Not Attachment Is Nothing Then
                    Select Case Session.Settings_AttachmentsManagementType
                        Case TheAttachmentsManagementType.SaveToHDD
                            IO.File.Delete(Session.Settings_AttachmentsSavePath & "\" & Attachment.GetFileSystemName)
                            Return True
                    End Select
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' A Nothing collection falls through with no Return and yields False.
        ''' </summary>
        Public Shared Function Attachment_DeleteData(ByVal Attachments As AttachmentCollection) As Boolean
            If Not Attachments Is Nothing Then
                ' Each attachment is handled on its own; the result is True only when every
                ' item was deleted.
                Dim AllDeleted As Boolean = True
                For Each Attachment As Attachment In Attachments
                    ' A failure doesn't stop the loop. With three attachments where the second
                    ' fails, the first and third are still deleted and the result is False.
                    If Not Attachment_DeleteData(Attachment) Then AllDeleted = False
                Next
                Return AllDeleted
            End If
        End Function
#End Region

    End Class
#End Region

#Region " WebServiceAccess "
    Public Class WebServiceAccess : Inherits Data.DataManagement

#Region " Update "
        Public Shared Function Attachment_Upload(ByVal Attachment As Attachment) As Response
            Try
                ' The attachment is serialized with its runtime type, and the service's serialized
                ' reply is rebuilt as a Response typed for Attachment.
                Return DranoTro.Components.Response.FromSerializedArray(Components.WebServicesLayer.Services.Service.Attachment_Upload(dtFunctions.GetSerializedClass(Attachment, Attachment.GetType)), GetType(Attachment))
            Catch ex As Exception
                ' Any exception becomes an upload error, including a Nothing attachment failing on
                ' GetType.
                Return New Response(TheRequestResponse.AttachmentUploadError)
            End Try
        End Function
#End Region

#Region " Retrieve "
        Public Shared Function Attachment_RetrieveData(ByVal Attachment As Attachment) As [Byte]()
            Try
                ' Uses the same serialization as upload; any failure returns Nothing rather than
                ' throwing.
                Return Components.WebServicesLayer.Services.Service.Attachment_RetrieveData(dtFunctions.GetSerializedClass(Attachment, Attachment.GetType))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Shared Function Attachment_Retrieve(ByVal ObjectType As TheObjectType, ByVal AttachmentGUID As String) As Attachment

        End Function
#End Region

#Region " Delete "
        Public Shared Function Attachment_DeleteData(ByVal Attachment As Attachment) As Boolean

        End Function

        Public Shared Function Attachment_DeleteData(ByVal Attachments As AttachmentCollection) As Boolean

        End Function
#End Region

    End Class
#End Region
#End Region

End Class
End Namespace
