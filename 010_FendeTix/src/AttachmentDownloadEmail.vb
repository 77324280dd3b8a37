' Gathers a work order's summary, decoded problem description and downloaded attachment files,
' then opens the default mail client with them as a new message. Loading the form shows it and
' runs RetrieveData directly on the UI thread. RetrieveData fetches the work order, calls
' RetrieveFile for each attachment and finally calls GenerateMailMessage. RetrieveFile writes each
' file under the user's application-data folder and appends its path to varCurrentAttachments,
' which GenerateMailMessage passes along with the subject and body fields. UpdateStatus pumps
' messages after each label change so the form repaints during this blocking work.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.WorkOrderManagement

Public Class AttachmentDownloadEmail
    Inherits Form
    Public Delegate Sub GenerateErrorMessage_Delegate(ByVal Message As String)

#Region " Control Initialization "
    Private varCurrentSubject As String
    Private varCurrentBody As String
    ''' <summary>
    ''' Stays Nothing until the first file is saved, then grows by one entry per saved file.
    ''' </summary>
    Private varCurrentAttachments() As String
    Private varCurrentWorkOrderID As Integer
    Private varCurrentThread As Threading.Thread

    Public Property CurrentWorkOrderID() As Integer
        Get
            Return varCurrentWorkOrderID
        End Get
        Set(ByVal value As Integer)
            varCurrentWorkOrderID = value
        End Set
    End Property
#End Region

    Public Sub RetrieveData()
        Try
            UpdateStatus("Retrieving work order information...")

            Dim Response As Response = WorkOrder_Retrieve(CurrentWorkOrderID)
            ' Any response other than True is shown as an error, and a True response that holds no
            ' work order is shown as Unknown.
            If Response.Response = TheRequestResponse.True Then
                Dim CurrentWorkOrder As WorkOrder = Response.ReturnObject
                If CurrentWorkOrder IsNot Nothing Then
                    varCurrentSubject = CurrentWorkOrder.WoSummary
                    varCurrentBody = DecodeString(CurrentWorkOrder.WoProblemDescription)
                    For Each CurrentAttachment As Attachment In CurrentWorkOrder.Attachments
                        ' A failed attachment is skipped so the remaining ones are still fetched.
                        Try
                            UpdateStatus("Retrieving file " & CurrentAttachment.Attachment_FileName & CurrentAttachment.Attachment_FileExtension)
                            RetrieveFile(CurrentAttachment)
                        Catch ex As Exception

                        End Try
                    Next
                Else
                    Me.Invoke(New GenerateErrorMessage_Delegate(AddressOf GenerateErrorMessage), ErrorGenerator(TheRequestResponse.Unknown))
                End If
            Else
                Me.Invoke(New GenerateErrorMessage_Delegate(AddressOf GenerateErrorMessage), ErrorGenerator(Response.Response))
            End If
        Catch ex As Exception

        End Try
        ' Reached on every path, including errors, so the mail client opens with whatever subject,
        ' body and files were gathered, possibly none.
        UpdateStatus("Launching default email client...")
        GenerateMailMessage()

    End Sub
    ''' <summary>
    ''' Same containment check as in AttachmentDownload: the name must resolve inside Folder or an
    ''' IOException is thrown, which the Catch in RetrieveFile swallows, so that attachment is left
    ''' out of the message.
    ''' </summary>
    Private Function ResolveAttachmentPath(ByVal Folder As String, ByVal FileName As String) As String
        Dim BasePath As String = IO.Path.GetFullPath(Folder).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Dim FullPath As String = IO.Path.GetFullPath(IO.Path.Combine(BasePath, FileName))
        If Not FullPath.StartsWith(BasePath, StringComparison.OrdinalIgnoreCase) Then
            Throw New IO.IOException("The attachment file name is not valid: " & FileName)
        End If
        Return FullPath
    End Function
    Public Sub RetrieveFile(ByVal Attachment As Attachment)
        Try
            Dim AttachmentData() As Byte = AttachmentManagement.Attachment_RetrieveData(Attachment)
            If AttachmentData IsNot Nothing Then

                Dim AttachmentPath As String
                Dim AttachmentFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DTS"
                AttachmentPath = ResolveAttachmentPath(AttachmentFolder, Attachment.Attachment_FileName & Attachment.Attachment_FileExtension)

                IO.Directory.CreateDirectory(AttachmentFolder)
                ConvertToFile(AttachmentPath, AttachmentData)
                ' Growth example: the first saved file creates length 1 and writes index 0; the
                ' second ReDim Preserve with 1 gives length 2 and writes index 1.
                If varCurrentAttachments Is Nothing Then
                    ReDim varCurrentAttachments(0)
                Else
                    ReDim Preserve varCurrentAttachments(varCurrentAttachments.Length)
                End If
                varCurrentAttachments(varCurrentAttachments.Length - 1) = AttachmentPath
            End If
        Catch ex As Exception
        End Try
        ' Set after every attempt, whether or not the file was saved.
        Me.DialogResult = DialogResult.Cancel

    End Sub
    Public Sub GenerateMailMessage()

        ' varCurrentAttachments is still Nothing here if no file was saved.
        SendDefaultMailClient.SendMail("", varCurrentSubject, varCurrentBody, varCurrentAttachments)
        Me.Close()

    End Sub
    Public Sub GenerateErrorMessage(ByVal Message As String)
        Windows.Forms.MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    Public Sub UpdateStatus(ByVal Message As String)
        lblStat.Text = Message
        ' Needed because callers run on the UI thread; without it the new text would not appear
        ' until the work had finished.
        Windows.Forms.Application.DoEvents()
    End Sub

#Region " Formhandlers "

    Private Sub frmAttachmentDownloadEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Me.Show()
        Me.Focus()
        ' Pumps messages so the form is drawn before RetrieveData blocks the UI thread.
        Windows.Forms.Application.DoEvents()
        RetrieveData()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

End Class
