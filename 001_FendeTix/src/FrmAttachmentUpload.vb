' Uploads each pending attachment of the parent work order control on a background thread that
' starts when the form loads, while the UI thread shows progress and handles closing. The worker
' reads each file into bytes and sends it to the service, treating a returned "False" as failure
' and any other value as the new attachment GUID. Successful attachments are added to the work
' order's file list and queued for removal, and failures are queued as error text. Both lists are
' only applied when the form really closes, so the pending collection being looped over is not
' changed during the upload.
Partial Public Class frmAttachmentUpload

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Form Interfaces"

    ''' <summary>
    ''' Set by the caller before the form loads, because the worker thread reads its attachment list
    ''' and work order straight away.
    ''' </summary>
    Private xCurrentWorkOrderParent As ctrlWorkOrder
    Public Property CurrentWorkOrderParent() As ctrlWorkOrder
        Get
            Return xCurrentWorkOrderParent
        End Get
        Set(ByVal Value As ctrlWorkOrder)
            xCurrentWorkOrderParent = Value
        End Set
    End Property

#End Region

#Region "Form Variables"

    Private CurrentUploadThread As System.Threading.Thread
    ''' <summary>
    ''' Filled by the worker with each attachment that uploaded, and read by ProcessRemoval only
    ''' after the worker has finished.
    ''' </summary>
    Private CurrentAttachmentsToRemove As New ArrayList

    ''' <summary>
    ''' Each entry is "fileName|message", the form in which the error dialog lists it.
    ''' </summary>
    Private CurrentUploadErrorEncounters As New ArrayList
    ''' <summary>
    ''' Written by the worker and read by the Closing handler on the UI thread, to tell a finished
    ''' upload from one still running.
    ''' </summary>
    Private CurrentUploadComplete As Boolean = False
    Private CurrentUploadCancelled As Boolean = False

#End Region

#Region "Form Functions"

    Public Sub ProcessUpload()

#Region "Update Files / Attachments"
        For Each currentAttachment As FendeTix.DranoTro.Components.WorkOrderAttachment In CurrentWorkOrderParent.WorkOrderAttachments
            If CurrentUploadCancelled Then Exit For
            Try
                ' In VB, + binds tighter than &, so the 1-based position is computed before
                ' joining; the second of five files gives "Processing 2 of 5".
                Dim CurrentStatusPhase As String = "Processing " & CurrentWorkOrderParent.WorkOrderAttachments.IndexOf(currentAttachment) + 1 & " of " & CurrentWorkOrderParent.WorkOrderAttachments.Count
                ' Labels can only be touched on the UI thread, so the update is marshalled there,
                ' and the worker waits until it has run.
                Me.Invoke(New del_ProcessStatus(AddressOf ProcessStatus), New Object() {currentAttachment, CurrentStatusPhase})

                currentAttachment.AttachmentBytes = ConvertToBytes(currentAttachment.AttachmentFilePath)
                Dim objTempGUID As Object = FendeTix.DranoTro.RemoteAccess.Service.modService.Attachment_Add(currentAttachment)
                ' The service result is compared as text, so only the exact string "False" counts
                ' as a failed upload.
                Select Case objTempGUID
                    Case "False"
                        'Log it and add it to the listing of error messages that will be
                        'presented back to the user.
                        CurrentUploadErrorEncounters.Add(currentAttachment.AttachmentFileName & "|" & ErrorGenerator(TheRequestResponse.File_NotAdded))
                    Case Else
                        currentAttachment.AttachmentGUID = CStr(objTempGUID)
                        ' The bytes are only needed for the upload call, so they are dropped
                        ' before the attachment is kept on the work order.
                        currentAttachment.AttachmentBytes = Nothing
                        CurrentWorkOrderParent.CurrentWorkOrder.WoFileAttachments.Add(currentAttachment)
                        CurrentAttachmentsToRemove.Add(currentAttachment)
                End Select
                System.Threading.Thread.Sleep(500)
            Catch ex As Exception
                'Log it and add it to the listing of error messages that will be
                'presented back to the user.
                CurrentUploadErrorEncounters.Add(currentAttachment.AttachmentFileName & "|" & ErrorGenerator(TheRequestResponse.File_NotAdded))
                ' The failure is logged and the loop moves on, so one bad file does not stop the
                ' remaining uploads.
                GenerateSystemLogEntry(ex)
            End Try
        Next

        ' Set before closing, so the Closing handler lets the close go ahead instead of cancelling
        ' it again.
        CurrentUploadComplete = True
        ' Close is run on the UI thread, which raises Closing there and in turn applies the
        ' removals and shows any errors.
        Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
#End Region

    End Sub

    Public Sub ProcessRemoval()
        For Each currentAttachment As FendeTix.DranoTro.Components.WorkOrderAttachment In CurrentAttachmentsToRemove
            CurrentWorkOrderParent.WorkOrderAttachments.Remove(currentAttachment)
        Next
    End Sub

    Public Delegate Sub del_ProcessStatus(ByVal Attachment As FendeTix.DranoTro.Components.WorkOrderAttachment, ByVal StatusPhase As String)
    Public Sub ProcessStatus(ByVal Attachment As FendeTix.DranoTro.Components.WorkOrderAttachment, ByVal StatusPhase As String)
        lblFileName.Text = Attachment.AttachmentFileName
        lblStatus.Text = StatusPhase
    End Sub

    ''' <summary>
    ''' The dialog only opens when at least one file failed, which is also what makes selecting
    ''' index 0 below valid.
    ''' </summary>
    Public Sub ProcessErrors()
        If CurrentUploadErrorEncounters.Count > 0 Then
            Dim ErrorLogDialog As New frmErrorProvider()
            With ErrorLogDialog
                .lstErrors.BeginUpdate()
                For Each varMessage As String In CurrentUploadErrorEncounters
                    .lstErrors.Items.Add(varMessage)
                Next
                .lstErrors.EndUpdate()
                .lstErrors.SelectedIndex = 0
                .ShowDialog()
            End With
        End If
    End Sub

#End Region

#Region "Form Events"

    Private Sub frmAttachmentUpload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me)
        magnoProgress.Animated = True
        CurrentUploadThread = New System.Threading.Thread(AddressOf ProcessUpload)
        CurrentUploadThread.Start()
    End Sub

    Private Sub frmAttachmentUpload_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancel while the upload runs stops it after the current file; the worker then closes
        ' the form.
        If Not CurrentUploadComplete AndAlso CurrentUploadThread IsNot Nothing AndAlso CurrentUploadThread.IsAlive Then
            CurrentUploadCancelled = True
            e.Cancel = True
            Return
        End If
        ' Reached only once the worker has finished or never ran, so removing uploaded items
        ' cannot overlap its loop over the same collection.
        ProcessRemoval()
        ProcessErrors()
    End Sub

#End Region

End Class
