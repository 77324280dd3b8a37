' Downloads one attachment's bytes on a worker thread while this form stays visible, saves them
' under the user's application-data folder, then hands the saved file to an open/save prompt.
' Loading the form calls RetrieveFile, which starts RetrieveFile_Thread. That thread sends its
' outcome back through Invoke to ProcessCompletion, passing either the saved path with OK or an
' error text with Cancel. The AttachmentThread field is shared across these steps:
' ProcessCompletion clears it, and the Closing handler aborts whatever thread it still holds.
Imports System.Threading
Imports FendeTix.DranoTro.Components.AttachmentManagement
Imports FendeTix.DranoTro.Components
Imports System.ComponentModel

Public Class AttachmentDownload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches ProcessCompletion so the worker thread can call it through Invoke; FilePath carries
    ''' an error text instead of a path when the result is Cancel.
    ''' </summary>
    Public Delegate Sub ProcessCompletion_Thread(ByVal FilePath As String, ByVal DialogResult As DialogResult)

#Region " Control Initialization "

    Private varAttachment As Attachment
    Private varAttachmentThread As Threading.Thread
    Private varAttachmentParentControl As Control
    ''' <summary>
    ''' Set only when a download succeeds, just before the open/save prompt is shown, so callers can
    ''' read where the file was written.
    ''' </summary>
    Private varAttachmentDownloadedPath As String

    Public Property Attachment() As Attachment
        Get
            Return varAttachment
        End Get
        Set(ByVal value As Attachment)
            varAttachment = value
        End Set
    End Property
    Public Property AttachmentThread() As Threading.Thread
        Get
            Return varAttachmentThread
        End Get
        Set(ByVal value As Threading.Thread)
            varAttachmentThread = value
        End Set
    End Property
    Public Property AttachmentParentControl() As Control
        Get
            Return varAttachmentParentControl
        End Get
        Set(ByVal value As Control)
            varAttachmentParentControl = value
        End Set
    End Property
    Public Property AttachmentDownloadedPath() As String
        Get
            Return varAttachmentDownloadedPath
        End Get
        Set(ByVal value As String)
            varAttachmentDownloadedPath = value
        End Set
    End Property

#End Region

    Public Sub RetrieveFile()
        Me.Show()
        ' Lets the newly shown form paint before the download starts; the Attachment property must
        ' already be set because the thread reads it.
        Application.DoEvents()
        AttachmentThread = New Threading.Thread(AddressOf Me.RetrieveFile_Thread)
        AttachmentThread.Start()
    End Sub
    ''' <summary>
    ''' Builds the full path for FileName inside Folder and rejects any name that resolves outside
    ''' it; for example Folder C:\Data\DTS with FileName ..\x.txt resolves to C:\Data\x.txt, which
    ''' does not start with C:\Data\DTS\ and so throws an IOException.
    ''' </summary>
    Private Function ResolveAttachmentPath(ByVal Folder As String, ByVal FileName As String) As String
        ' The trailing separator keeps a sibling folder such as C:\Data\DTS2 from passing the
        ' prefix test.
        Dim BasePath As String = IO.Path.GetFullPath(Folder).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Dim FullPath As String = IO.Path.GetFullPath(IO.Path.Combine(BasePath, FileName))
        If Not FullPath.StartsWith(BasePath, StringComparison.OrdinalIgnoreCase) Then
            Throw New IO.IOException("The attachment file name is not valid: " & FileName)
        End If
        Return FullPath
    End Function
    Public Sub RetrieveFile_Thread()
        Try
            ' A Nothing result is reported as not found using GenerateErrorString, while any
            ' exception, including a rejected file name, is reported with its own message.
            Dim AttachmentData() As Byte = Attachment_RetrieveData(Attachment)
            If AttachmentData IsNot Nothing Then

                Dim AttachmentPath As String
                Dim AttachmentFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DTS"
                AttachmentPath = ResolveAttachmentPath(AttachmentFolder, Attachment.Attachment_FileName & Attachment.Attachment_FileExtension)

                ' The folder is created only after the name has passed the check; an existing
                ' folder is left as it is.
                IO.Directory.CreateDirectory(AttachmentFolder)
                ConvertToFile(AttachmentPath, AttachmentData)
                Me.Invoke(New ProcessCompletion_Thread(AddressOf ProcessCompletion), AttachmentPath, Windows.Forms.DialogResult.OK)
            Else : Me.Invoke(New ProcessCompletion_Thread(AddressOf ProcessCompletion), GenerateErrorString, Windows.Forms.DialogResult.Cancel)
            End If
        Catch ex As Exception
            Me.Invoke(New ProcessCompletion_Thread(AddressOf ProcessCompletion), ex.Message, Windows.Forms.DialogResult.Cancel)
        End Try
    End Sub
    Public Sub ProcessCompletion(ByVal FilePath As String, ByVal DialogResult As DialogResult)
        Try
            ' Clearing the reference first keeps the Closing handler from aborting the worker,
            ' which is still blocked in Invoke until this method returns.
            If AttachmentThread IsNot Nothing Then
                AttachmentThread = Nothing
            End If
        Catch ex As Exception

        End Try
        Try
            Select Case DialogResult
                Case Windows.Forms.DialogResult.OK

                    Application.DoEvents()
                    Dim frmAttach As New AttachmentOpenSave
                    frmAttach.CurrentFileName = New System.IO.FileInfo(FilePath).Name
                    frmAttach.CancelButton = frmAttach.btnCancel
                    ' Both Enter and Escape trigger btnCancel on the prompt.
                    frmAttach.AcceptButton = frmAttach.btnCancel
                    AttachmentDownloadedPath = FilePath
                    ' The prompt's result becomes this form's result.
                    Me.DialogResult = frmAttach.ShowDialog()

                Case Windows.Forms.DialogResult.Cancel
                    ' FilePath holds the error text in this case, not a path.
                    MessageBox.Show("The specified attachment could not be found on the DranoTro Server." & vbNewLine & vbNewLine & FilePath, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
            End Select
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a two-line description of the attachment, its GUID and file system name, for the
    ''' not-found message.
    ''' </summary>
    Public Function GenerateErrorString()
        Dim ReturnString As String
        ReturnString = "Attachment ID:    " & Attachment.Attachment_GUID & vbCrLf
        ReturnString &= "Attachment Name:  " & Attachment.GetFileSystemName
        Return ReturnString
    End Function

    Private Sub frmDownloadAttachment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        RetrieveFile()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub frmAttachmentDownload_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A thread still held here has not yet reached ProcessCompletion, so closing the form
        ' early stops the download.
        If AttachmentThread IsNot Nothing Then
            AttachmentThread.Abort()
            AttachmentThread = Nothing
        End If
    End Sub

End Class
