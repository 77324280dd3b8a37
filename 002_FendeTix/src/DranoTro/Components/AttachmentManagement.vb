' Stores work-order attachments as files in an Attachments folder under the application's startup
' directory, creating that folder on first use. Each file is named by a new GUID with a .dta
' extension. Attachment_Add deserializes the attachment XML and writes its bytes to that file. The
' returned GUID is the only key for Attachment_GetFile and Attachment_Delete, which both resolve
' it through Attachment_GetFileName. That resolver refuses any GUID whose full path falls outside
' the folder, and the public methods turn exceptions into a failure value instead of throwing.
Imports System.IO
Imports FendeTix.DranoTro.Components

Namespace DranoTro.Components
Public Class AttachmentManagement
    ''' <summary>
    ''' Returns the GUID of the attachment if successful.  Returns a False if not
    ''' </summary>
    Public Shared Function Attachment_Add(ByVal AttachmentXML As String) As String
        Dim Success As Boolean = True
        Dim Attachment As WorkOrderAttachment
        Dim TheattachmentGUID As String
        Dim WriteSuccess As Boolean
        Try
            TheattachmentGUID = Guid.NewGuid.ToString

            Attachment = CType(dtFunctions.GetDeserializedClass(AttachmentXML, GetType(WorkOrderAttachment)), WorkOrderAttachment)
            ' In a String function the Boolean False becomes the text "False", so callers detect
            ' failure by comparing against that string, not Nothing.
            If Attachment Is Nothing Then Return False
            WriteSuccess = dtFunctions.ConvertToFile(Attachment_GetFolderPath() & "\" & TheattachmentGUID & ".dta", Attachment.AttachmentBytes)
            If WriteSuccess = False Then
                Return False
            ElseIf WriteSuccess = Success Then
                Return TheattachmentGUID
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function Attachment_GetFile(ByVal AttachmentGUID As String) As Byte()
        Try
            Dim FileName As String = Attachment_GetFileName(AttachmentGUID)
            If FileName Is Nothing Then Return Nothing
            Return dtFunctions.ConvertToBytes(FileName)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function Attachment_GetFileName(ByVal AttachmentGUID As String) As String
        Try
            Dim FolderPath As String = Attachment_GetFolderPath()
            Dim FileName As String = FolderPath & "\" & AttachmentGUID & ".dta"
            ' The path is resolved to its full form before the check, so a GUID such as "..\x"
            ' gives Attachments\..\x.dta, which resolves to a file beside the folder and is
            ' refused.
            If Not IsInsideFolder(FileName, FolderPath) Then Return Nothing
            Return FileName
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Shared Function IsInsideFolder(ByVal FilePath As String, ByVal FolderPath As String) As Boolean
        ' Trimming and then appending one separator makes the prefix test match only real
        ' children: C:\App\Attachments becomes C:\App\Attachments\, which
        ' C:\App\Attachments2\y.dta does not start with.
        Dim Folder As String = System.IO.Path.GetFullPath(FolderPath).TrimEnd(System.IO.Path.DirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
        Dim FullPath As String = System.IO.Path.GetFullPath(FilePath)
        Return FullPath.StartsWith(Folder, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Shared Function Attachment_Delete(ByVal AttachmentGUID As String)
        Dim Attachment As FileInfo
        Try
            Dim FileName As String = Attachment_GetFileName(AttachmentGUID)
            ' A refused name leaves the Try block quietly, the same as a missing file, so the
            ' caller gets no signal either way.
            If FileName Is Nothing Then Exit Try
            Attachment = New FileInfo(FileName)
            If Attachment.Exists Then Attachment.Delete()
        Catch ex As Exception

        End Try
    End Function
    Public Shared Function Attachment_GetFolderPath() As String
        Try
            Dim Path As String = Application.StartupPath & "\Attachments"
            If Directory.Exists(Path) Then
                Return Path
            Else
                Directory.CreateDirectory(Path)
                Return Path
            End If
        Catch ex As Exception

        End Try
    End Function

End Class
End Namespace
