' Downloads one work order attachment on a background thread when the form loads, saves it in a
' DTS folder under the user's application data, and opens it with its associated program. Load
' starts RetrieveFile, which reads CurrentAttachment, so that property must be set before the form
' is shown. Closing the form aborts the thread.
Imports FendeTix.DranoTro.BusinessLogic
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.DataAccess
Imports FendeTix.DranoTro.RemoteAccess
Imports FendeTix.DranoTro.RemoteAccess.Service
Imports System.Threading

Partial Public Class frmAttachmentDownload

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private xCurrentAttachment As WorkOrderAttachment
    Property CurrentAttachment() As WorkOrderAttachment
        Get
            Return xCurrentAttachment
        End Get
        Set(ByVal Value As WorkOrderAttachment)
            xCurrentAttachment = Value
        End Set
    End Property

    Dim CurrentAttachmentThread As Thread
    Sub RetrieveFile()
        Try
            ' A Nothing result means the server has no such file; an exception instead goes to the
            ' same warning through the general Catch.
            Dim xBytes() As Byte = modService.Attachment_GetFile(Me.CurrentAttachment.AttachmentGUID)
            If Not xBytes Is Nothing Then
                Dim xPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DTS"
                ' GetFileName drops any folder part of the stored name, so "..\x\report.pdf"
                ' becomes "report.pdf"; the check below then rejects any name whose full path does
                ' not sit directly in the DTS folder.
                Dim xFileName As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(xPath, System.IO.Path.GetFileName(Me.CurrentAttachment.AttachmentFileName)))
                If Not String.Equals(System.IO.Path.GetDirectoryName(xFileName), System.IO.Path.GetFullPath(xPath), StringComparison.OrdinalIgnoreCase) Then
                    Throw New System.IO.IOException("The attachment file name is not valid.")
                End If
                System.IO.Directory.CreateDirectory(xPath)
                ConvertToFile(xFileName, xBytes)
                Process.Start(xFileName)
            Else
                MessageBox.Show("The specified attachment could not be found on the DranoTro Server." & ControlChars.CrLf & ControlChars.CrLf & GenerateErrorString(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As ThreadAbortException
            ' The dialog is closing, so no message is shown.
        Catch ex As Exception
            MessageBox.Show("The specified attachment could not be found on the DranoTro Server." & ControlChars.CrLf & ControlChars.CrLf & GenerateErrorString(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' Runs after a success and after either warning, but not after an abort, because a
        ' ThreadAbortException is raised again at the end of its Catch.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Builds the two-line ID and name text added to both warning messages.
    ''' </summary>
    Function GenerateErrorString()
        Dim xLogEntry As String
        xLogEntry = "Attachment ID:    " & Me.CurrentAttachment.AttachmentGUID & ControlChars.CrLf
        xLogEntry &= "Attachment Name:  " & Me.CurrentAttachment.AttachmentFileName
        Return xLogEntry
    End Function

    Private Sub frmDownloadAttachment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me)
        CurrentAttachmentThread = New Thread(AddressOf RetrieveFile)
        CurrentAttachmentThread.Start()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmAttachmentDownload_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If CurrentAttachmentThread IsNot Nothing Then
            ' The abort surfaces in RetrieveFile as a ThreadAbortException, which that method
            ' catches without showing a message.
            CurrentAttachmentThread.Abort()
            CurrentAttachmentThread = Nothing
        End If
    End Sub

End Class
