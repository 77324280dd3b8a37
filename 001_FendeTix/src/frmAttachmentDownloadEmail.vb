' On load, fetches a work order by ID, downloads its attachments to disk and hands the subject,
' body and saved file paths to the default mail client. All the work runs on the UI thread inside
' the Load handler, with DoEvents calls so the status label keeps repainting. Failures while
' fetching the work order or any single file are swallowed, so the mail is still opened with
' whatever was gathered. The subject, body and attachment path array are shared fields that
' RetrieveData and RetrieveFile fill and GenerateMailMessage reads.
Partial Public Class frmAttachmentDownloadEmail

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Form Interface + Variables"
    Private varCurrentSubject As String
    Private varCurrentBody As String
    ''' <summary>
    ''' Stays Nothing until the first file is saved, then grows by one slot per saved file.
    ''' </summary>
    Private varCurrentAttachments() As String
    Private varCurrentWorkOrderID As Integer
    ''' <summary>
    ''' Must be set before the form is shown, since Load uses it at once to fetch the work order.
    ''' </summary>
    Public Property CurrentWorkOrderID() As Integer
        Get
            Return varCurrentWorkOrderID
        End Get
        Set(ByVal Value As Integer)
            varCurrentWorkOrderID = Value
        End Set
    End Property

    Private varCurrentThread As System.Threading.Thread
#End Region

#Region "Form Methods"
    Public Sub RetrieveData()
        Try
            Dim CurrentWorkOrder As FendeTix.DranoTro.Components.WorkOrder
            UpdateStatus("Retrieving work order information...")
            CurrentWorkOrder = FendeTix.DranoTro.RemoteAccess.Service.modService.WorkOrder_Retrieve(CurrentWorkOrderID, Nothing)
            ' If no work order comes back, subject, body and attachments stay unset, but the mail
            ' client is still launched below.
            If CurrentWorkOrder IsNot Nothing Then
                varCurrentSubject = CurrentWorkOrder.WoSummary
                varCurrentBody = DecodeString(CurrentWorkOrder.WoProblemDescription)
                For Each currentFile As FendeTix.DranoTro.Components.WorkOrderAttachment In CurrentWorkOrder.WoFileAttachments
                    Try
                        UpdateStatus("Retrieving file " & currentFile.AttachmentFileName)
                        RetrieveFile(currentFile.AttachmentGUID, currentFile.AttachmentFileName)
                    Catch ex As Exception
                        'Do nothing...
                    End Try
                Next
            End If
        Catch ex As Exception
            'Do nothing...
        End Try
        ' Runs even when retrieval failed, because every earlier exception is caught and ignored.
        UpdateStatus("Launching default email client...")
        GenerateMailMessage()
    End Sub

    Public Sub RetrieveFile(ByVal AttachmentGUID As String, ByVal AttachmentName As String)
        Try
            Dim CurrentFileData As Byte() = FendeTix.DranoTro.RemoteAccess.Service.modService.Attachment_GetFile(AttachmentGUID)
            If CurrentFileData IsNot Nothing Then
                If Not CurrentFileData Is Nothing Then
                    Dim CurrentTempFilePath As String
                    Dim CurrentTempFolderPath As String
                    CurrentTempFolderPath = System.IO.Path.GetFullPath(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DTS")
                    CurrentTempFilePath = System.IO.Path.GetFullPath(CurrentTempFolderPath & "\" & AttachmentName)
                    ' The name is resolved against the folder and must still lie inside it; a name
                    ' such as "..\x.txt" resolves outside the folder and fails this check, so the
                    ' file is skipped. Adding "\" keeps a sibling folder whose name only starts
                    ' the same way from matching.
                    If Not CurrentTempFilePath.StartsWith(CurrentTempFolderPath.TrimEnd("\"c) & "\", System.StringComparison.OrdinalIgnoreCase) Then
                        Throw New System.IO.IOException("The attachment file name does not refer to a file in the attachment folder.")
                    End If
                    ' Makes sure the folder exists before the file is written, and does nothing if
                    ' it already does.
                    System.IO.Directory.CreateDirectory(CurrentTempFolderPath)
                    ConvertToFile(CurrentTempFilePath, CurrentFileData)
                    If varCurrentAttachments Is Nothing Then
                        ReDim varCurrentAttachments(0)
                    Else
                        ' ReDim takes the upper bound, so a length of 2 gives bound 2 and three
                        ' slots, and the new path goes into index 2.
                        ReDim Preserve varCurrentAttachments(varCurrentAttachments.Length)
                    End If
                    varCurrentAttachments(varCurrentAttachments.Length - 1) = CurrentTempFilePath
                End If
            End If
        Catch ex As Exception
            'Do nothing...
        End Try

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub GenerateMailMessage()
        ' If no file was saved, the attachment array is still Nothing when it is passed here.
        SendDefaultMailClient.SendMail("", varCurrentSubject, varCurrentBody, varCurrentAttachments)
        Me.Close()
    End Sub

    Public Sub GenerateErrorMessage(ByVal Message As String)
        MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub UpdateStatus(ByVal Message As String)
        Me.lblStat.Text = Message
        ' Lets the label repaint, since the work runs on the UI thread and would otherwise block
        ' drawing.
        Application.DoEvents()
    End Sub

#End Region

#Region "Form Events"

    Private Sub frmAttachmentDownloadEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me)
        ' The form is shown before the blocking work so the status messages are visible while
        ' RetrieveData runs.
        Me.Show()
        Me.Focus()
        Application.DoEvents()
        RetrieveData()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
