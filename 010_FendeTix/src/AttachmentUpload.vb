' Once loaded, this form uploads a list of file paths on a low-priority background thread. For
' each file it builds an Attachment from the file's name, extension and bytes and sends it through
' AttachmentManagement.Attachment_Upload. Status text and the final result reach the UI thread
' through Invoke with the two delegates. Successful uploads, stamped with their returned GUID,
' collect in Attachments, and each failure is appended to ErrorProvider as "path|message". Closing
' the form raises a flag the worker checks before each file, and AttachmentFileNames must be set
' before the form loads.
Imports FendeTix.DranoTro.Components
Imports System.IO
Imports System.Threading

Public Class AttachmentUpload

    Public Delegate Sub RenderStatus_Delegate(ByVal Filename As String, ByVal Status As String)
    Public Delegate Sub RenderCompletion_Delegate()
    Private varAttachmentFileNames As String()
    Private varAttachmentThread As Thread
    Private varAttachments As New AttachmentCollection
    Private varAttachmentObjectType As TheObjectType
    Private varErrorProvider As New ArrayList
    ''' <summary>
    ''' Set only by the Closing handler and read by the worker at the start of each file, so an
    ''' abort skips the remaining files but lets the current one finish.
    ''' </summary>
    Private varAbortThread As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property AttachmentFileNames() As String()
        Get
            Return varAttachmentFileNames
        End Get
        Set(ByVal value As String())
            varAttachmentFileNames = value
        End Set
    End Property

    Public Property AttachmentThread() As Thread
        Get
            Return varAttachmentThread
        End Get
        Set(ByVal value As Thread)
            varAttachmentThread = value
        End Set
    End Property

    Public Property Attachments() As AttachmentCollection
        Get
            Return varAttachments
        End Get
        Set(ByVal value As AttachmentCollection)
            varAttachments = value
        End Set
    End Property

    Public Property AttachmentObjectType() As TheObjectType
        Get
            Return varAttachmentObjectType
        End Get
        Set(ByVal value As TheObjectType)
            varAttachmentObjectType = value
        End Set
    End Property

    Public Property ErrorProvider() As ArrayList
        Get
            Return varErrorProvider
        End Get
        Set(ByVal value As ArrayList)
            varErrorProvider = value
        End Set
    End Property

    Public Sub BeginUpload()
        TaskBarProgressController.SetIntermediate(Me.Handle)
        Me.AttachmentThread = New Thread(AddressOf BeginUpload_Thread)
        ' Lowest priority keeps file reading and uploading from competing with the UI thread.
        Me.AttachmentThread.Priority = ThreadPriority.Lowest
        Me.AttachmentThread.Start()

    End Sub

    Public Sub BeginUpload_Thread()
        Dim varAttachment As String
        For Each varAttachment In Me.AttachmentFileNames 'loop each attachment
            If varAbortThread = False Then

                'show the file being processed
                Dim varFileInfo As New FileInfo(varAttachment)
                ' Array.IndexOf returns the first match, so for paths {a, b, a} the third item
                ' also shows "Processing 1 of 3".
                Me.Invoke(New RenderStatus_Delegate(AddressOf RenderStatus), New Object() {varFileInfo.Name, "Processing " & Array.IndexOf(AttachmentFileNames, varAttachment) + 1 & " of " & AttachmentFileNames.Length})

                Try
                    If File.Exists(varAttachment) Then
                        ' The in-use test relies on FileInUse opening the file for writing, so a
                        ' read-only file is also rejected here.
                        If FileInUse(varAttachment) = False Then

                            Dim varNewAttachment As New Attachment
                            varNewAttachment.Attachment_ObjectType = Me.AttachmentObjectType
                            varNewAttachment.Attachment_Type = TheAttachmentType.File
                            varNewAttachment.Attachment_FileExtension = varFileInfo.Extension
                            ' Strips the last occurrence of the extension from the name, e.g.
                            ' "report.pdf" with extension ".pdf" gives index 6, and removing 4
                            ' characters leaves "report".
                            varNewAttachment.Attachment_FileName = varFileInfo.Name.Remove(varFileInfo.Name.LastIndexOf(varFileInfo.Extension), varFileInfo.Extension.Length)
                            varNewAttachment.Attachment_ByteData = ConvertToBytes(varAttachment)

                            'upload
                            Dim varReturn As Response = AttachmentManagement.Attachment_Upload(varNewAttachment)
                            ' The GUID is assigned and the attachment kept only when the server
                            ' answers True; otherwise nothing is added to Attachments.
                            If varReturn.Response = TheRequestResponse.True Then
                                varNewAttachment.Attachment_GUID = varReturn.ReturnGUID 'get back guid
                                Me.Attachments.Add(varNewAttachment)
                            Else
                                ErrorProvider.Add(varAttachment & "|" & varReturn.ToErrorMessage)

                            End If
                        Else
                            ErrorProvider.Add(varAttachment & "|File is currently in use.")
                        End If
                    Else
                        ' File.Exists is False for folders, so this separates a directory path
                        ' from a missing one.
                        If Directory.Exists(varAttachment) = True Then
                            ErrorProvider.Add(varAttachment & "|Directories cannot be attached.  Please link to this item.")
                        Else
                            ErrorProvider.Add(varAttachment & "|File does not exist or is in use.")
                        End If
                    End If

                Catch ex As Exception
                    ' Any exception is recorded per file, so one bad file never stops the loop.
                    ErrorProvider.Add(varAttachment & "|" & ex.Message)
                End Try
            End If
        Next

        Me.Invoke(New RenderCompletion_Delegate(AddressOf RenderCompletion))
    End Sub

    Public Sub RenderCompletion()
        TaskBarProgressController.SetNone(Me.Handle)

        ' DialogResult ends as OK whether or not errors occurred; errors are only shown first in a
        ' modal list.
        If ErrorProvider.Count = 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else

            Dim frmError As New frmErrorProvider

            frmError.lstErrors.BeginUpdate()
            For Each e As String In ErrorProvider
                frmError.lstErrors.Items.Add(e)
            Next
            frmError.lstErrors.EndUpdate()
            ' Safe here because this branch runs only when ErrorProvider holds at least one entry.
            frmError.lstErrors.SelectedIndex = 0
            frmError.ShowDialog()
            frmError.Dispose()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Public Sub RenderStatus(ByVal FileName As String, ByVal Status As String)
        Me.lblFileName.Text = FileName
        Me.lblStatus.Text = Status
    End Sub

    ''' <summary>
    ''' Returns False only when the file can be opened for binary write and closed again; any
    ''' failure, including a locked or read-only file, counts as in use.
    ''' </summary>
    Public Function FileInUse(ByVal FileName As String) As Boolean
        Try
            Dim intSourceFile As Integer = FreeFile()
            Try
                FileOpen(intSourceFile, FileName, OpenMode.Binary, OpenAccess.Write)
                FileClose(intSourceFile)
                Return False
            Catch
                Return True
            End Try
        Catch ex As Exception
            ' The outer handler covers failures outside the inner open, such as getting a free
            ' file number, and also reports them as in use.
            Return True
        End Try
    End Function


    Private Sub AttachmentUpload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        BeginUpload()

    End Sub

    Private Sub AttachmentUpload_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        varAbortThread = True
        ' Setting DialogResult lets the caller treat a user-closed dialog the same way as a
        ' finished upload.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
