' Shows a list of attachments (server files, file links and folder links) for one owning object,
' and lets the user add, open and delete them. Adding goes through dialogs or drag and drop and
' appends to the backing collection, one list item per attachment, each item carrying its
' attachment in Tag. Opening and deleting read attachments back from the selected items. Switching
' between detail and icon view clears and rebuilds the list from the collection and stores the
' choice in settings. The parent control's caption shows the attachment count, so most operations
' need the control to be parented.
Imports FendeTix.Components
Imports FendeTix.DranoTro.Components

''' <summary>
''' Marks OnAttachmentUploadCompleted as the default event, so the forms designer creates a handler
''' for it when the control is double-clicked.
''' </summary>
<System.ComponentModel.DefaultEvent("OnAttachmentUploadCompleted")> _
Public Class AttachmentsControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised only after an upload dialog returns at least one attachment.
    ''' </summary>
    Public Event OnAttachmentUploadCompleted()
    ''' <summary>
    ''' Raised after a link or uploaded files are added, and after any delete.
    ''' </summary>
    Public Event OnAttachmentUpdateMade()
    Public WithEvents SystemBar As New Components.Toolbar.SystemBar

    ''' <summary>
    ''' Backing store. It starts as an empty collection, but the property setter can replace it with
    ''' Nothing, and the add paths then fail on Add.
    ''' </summary>
    Private varAttachmentCollection As New AttachmentCollection

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property AttachmentCollection() As AttachmentCollection
        Get
            Return varAttachmentCollection
        End Get
        Set(ByVal value As AttachmentCollection)
            ' Assigning the collection also redraws the list at once.
            varAttachmentCollection = value
            ' The list is redrawn in full, so assigning a new collection replaces what is shown.
            RenderAttachmentCollection(value)
        End Set
    End Property


    Private varAttachmentObjectType As TheObjectType
    Public Property AttachmentObjectType() As TheObjectType
        Get
            Return varAttachmentObjectType
        End Get
        Set(ByVal value As TheObjectType)
            varAttachmentObjectType = value
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the list from a collection. Open and Delete are disabled because clearing the items
    ''' drops any selection. Both image lists are refilled on every call, so the icons that
    ''' RenderAttachment appends are indexed after the container's own images.
    ''' </summary>
    Public Sub RenderAttachmentCollection(ByVal AttachmentCollection As AttachmentCollection)
        Cursor.Current = Cursors.WaitCursor
        lblDelete.Enabled = False
        lblOpen.Enabled = False
        ImageContainerFolders.ConvertItemsToImageList(Me.lstImagesAttachmentsSmall, True)
        ImageContainerFolders.ConvertItemsToImageList(Me.lstImagesAttachmentsLarge, True)

        ' Only the image list for the current view is attached. Change the view before calling
        ' this method, as ShowDetails and ShowIcons do.
        Select Case lstFileAttachments.View
            Case View.Details
                lstFileAttachments.SmallImageList = Me.lstImagesAttachmentsSmall
            Case View.LargeIcon
                lstFileAttachments.LargeImageList = Me.lstImagesAttachmentsLarge
        End Select

        ' Processes pending window messages before the loop, which can run other handlers first.
        Application.DoEvents()
        ' A Nothing collection leaves the existing items in place and only refreshes the caption.
        If AttachmentCollection IsNot Nothing Then
            lstFileAttachments.Items.Clear()
            For Each io As Attachment In AttachmentCollection
                RenderAttachment(io)
            Next
        End If
        UpdateStatus()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Appends one list item for an attachment, using whichever view is active. On Error Resume
    ''' Next skips any failing statement, for example an icon lookup, and still adds the item,
    ''' possibly without an icon.
    ''' </summary>
    Public Sub RenderAttachment(ByVal Attachment As Attachment)
        On Error Resume Next
        Dim TheIcon As System.Drawing.Icon
        Dim newItem As New ListViewItem
        Select Case lstFileAttachments.View
            Case View.LargeIcon
                TheIcon = dtFunctions.FileIcon.GetFileTypeIcon(Attachment.Attachment_FileExtension, dtFunctions.FileIcon.TheIconSizeType.Large)
                lstImagesAttachmentsLarge.ImageSize = New System.Drawing.Size(32, 32)
                lstImagesAttachmentsLarge.Images.Add(TheIcon)
                ' The new icon is the last one in the list. If the list holds 2 images after
                ' conversion, the first attachment gets index 2, the next one 3, and so on.
                newItem.ImageIndex = lstImagesAttachmentsLarge.Images.Count - 1
            Case View.Details
                TheIcon = dtFunctions.FileIcon.GetFileTypeIcon(Attachment.Attachment_FileExtension, dtFunctions.FileIcon.TheIconSizeType.Small)
                lstImagesAttachmentsSmall.ImageSize = New System.Drawing.Size(16, 16)
                lstImagesAttachmentsSmall.Images.Add(TheIcon)
                newItem.ImageIndex = lstImagesAttachmentsSmall.Images.Count - 1
        End Select
        ' The stored name has no extension (AddAttachment_Link strips it), so the two parts are
        ' joined here. For example, "report" and ".pdf" give "report.pdf".
        newItem.Text = Attachment.Attachment_FileName & Attachment.Attachment_FileExtension
        Select Case Attachment.Attachment_Type
            Case TheAttachmentType.File
                newItem.SubItems.Add("DranoTro Server")
            Case TheAttachmentType.Link
                newItem.SubItems.Add("Link to file: " & Attachment.Attachment_Tag)
            ' Folder links drop the icon just added and use fixed index 1 in icon view and 0 in
            ' details view.
            Case TheAttachmentType.LinkToFolder
                Select Case lstFileAttachments.View
                    Case View.LargeIcon
                        newItem.ImageIndex = 1
                    Case View.Details
                        newItem.ImageIndex = 0
                End Select
                newItem.SubItems.Add("Link to directory: " & Attachment.Attachment_Tag)
        End Select
        ' Open and Delete use Tag to map a list item back to its Attachment.
        newItem.Tag = Attachment

        lstFileAttachments.Items.Add(newItem)
    End Sub
    ''' <summary>
    ''' Unlike RenderAttachmentCollection, this appends without clearing. Each attachment goes into
    ''' the backing collection and into the list.
    ''' </summary>
    Public Sub RenderAttachments(ByVal Attachments As AttachmentCollection)
        If Attachments IsNot Nothing Then
            For Each itemAtt As Attachment In Attachments
                Me.AttachmentCollection.Add(itemAtt)
                RenderAttachment(itemAtt)
            Next
            UpdateStatus()
        End If
    End Sub
    ''' <summary>
    ''' Acts only when exactly one item is selected, which matches when lblOpen is enabled.
    ''' </summary>
    Public Sub OpenAttachment()
        If lstFileAttachments.SelectedItems.Count = 1 Then
            Dim TheAttachment As Attachment = lstFileAttachments.SelectedItems(0).Tag


            Select Case TheAttachment.Attachment_Type
                Case TheAttachmentType.File
                    Dim Download As New AttachmentDownload
                    Download.Attachment = TheAttachment
                    Download.AttachmentParentControl = Me

                    ' The download dialog's result picks the action. OK opens the downloaded copy
                    ' with its associated program, Yes offers Save As, and any other result does
                    ' nothing.
                    Select Case Download.ShowDialog()
                        Case Windows.Forms.DialogResult.OK

                            Process.Start(Download.AttachmentDownloadedPath)
                        Case Windows.Forms.DialogResult.Yes
                            Dim save As New SaveFileDialog
                            save.Title = "Save Attachment"
                            ' The filter keeps the attachment's extension. For example, ".pdf"
                            ' gives "All Files|*.pdf".
                            save.Filter = "All Files|*" & Download.Attachment.Attachment_FileExtension
                            save.FileName = Download.Attachment.Attachment_FileName
                            Dim result As DialogResult = save.ShowDialog()
                            If result = Windows.Forms.DialogResult.OK Then
                                ' The downloaded file is copied to the chosen path, overwriting a
                                ' file already there.
                                IO.File.Copy(Download.AttachmentDownloadedPath, save.FileName, True)
                            End If

                    End Select

                Case TheAttachmentType.Link
                    Try
                        ' A link target that cannot be started is reported in a message box and
                        ' does not propagate.
                        Process.Start(TheAttachment.Attachment_Tag)
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                Case TheAttachmentType.LinkToFolder
                    ' The folder's existence is checked before starting it, so a missing folder
                    ' gives a message instead of an exception.
                    If IO.Directory.Exists(TheAttachment.Attachment_Tag) Then
                        Process.Start(TheAttachment.Attachment_Tag)
                    Else
                        Windows.Forms.MessageBox.Show("The selected resource could not be located.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes the count into the parent's caption. For example, 3 attachments give "Attachments
    ''' (3)", and an empty or Nothing collection gives "Attachments". Me.Parent must be set.
    ''' </summary>
    Public Sub UpdateStatus()
        If Me.AttachmentCollection IsNot Nothing Then
            If AttachmentCollection.Count > 0 Then
                Me.Parent.Text = "Attachments (" & AttachmentCollection.Count & ")"
            Else
                Me.Parent.Text = "Attachments"
            End If
        Else
            Me.Parent.Text = "Attachments"
        End If
    End Sub

    ''' <summary>
    ''' Multi-select file picker that passes the chosen paths to the upload overload. The caption is
    ''' refreshed even on cancel.
    ''' </summary>
    Public Sub AddAttachment_File()
        Dim iDialog As New OpenFileDialog
        iDialog.Filter = "All Files|*.*"
        iDialog.Title = "Insert File(s)"
        iDialog.Multiselect = True
        Dim Result As DialogResult = iDialog.ShowDialog
        If Result = Windows.Forms.DialogResult.OK Then
            Application.DoEvents()
            AddAttachment_File(iDialog.FileNames)
        End If
        UpdateStatus()
    End Sub
    Public Sub AddAttachment_Link()
        Dim iDialog As New AttachmentLinkDialog
        Dim Result As DialogResult = iDialog.ShowDialog
        If Result = Windows.Forms.DialogResult.OK Then

            ' The type defaults to Link here, so a link type index other than 0, 1 or 2 leaves a
            ' Link with no name or extension.
            Dim TheNewAttachment As New Attachment
            TheNewAttachment.Attachment_Tag = iDialog.CurrentLink
            TheNewAttachment.Attachment_Type = TheAttachmentType.Link
            Select Case iDialog.lstLinkType.SelectedIndex
                Case 0
                    Dim TheFileInfo As New IO.FileInfo(iDialog.CurrentLink)
                    ' Removes the extension from the name: "report.pdf" becomes "report".
                    TheNewAttachment.Attachment_FileName = TheFileInfo.Name.Remove(TheFileInfo.Name.LastIndexOf(TheFileInfo.Extension), TheFileInfo.Extension.Length)
                    TheNewAttachment.Attachment_Type = TheAttachmentType.Link
                    TheNewAttachment.Attachment_FileExtension = TheFileInfo.Extension
                Case 1
                    Dim TheFileInfo As New IO.FileInfo(iDialog.CurrentLink)
                    TheNewAttachment.Attachment_FileName = TheFileInfo.Name.Remove(TheFileInfo.Name.LastIndexOf(TheFileInfo.Extension), TheFileInfo.Extension.Length)
                    TheNewAttachment.Attachment_Type = TheAttachmentType.LinkToFolder
                    TheNewAttachment.Attachment_FileExtension = TheFileInfo.Extension
                ' Index 2 keeps the whole link as the name and uses ".html" as the extension, so
                ' it gets that file type's icon.
                Case 2
                    TheNewAttachment.Attachment_FileName = iDialog.CurrentLink
                    TheNewAttachment.Attachment_Type = TheAttachmentType.Link
                    TheNewAttachment.Attachment_FileExtension = ".html"
            End Select
            ' Stamps the control's object type on the attachment, as the upload and drop paths
            ' also do.
            TheNewAttachment.Attachment_ObjectType = AttachmentObjectType
            Me.AttachmentCollection.Add(TheNewAttachment)
            RenderAttachment(TheNewAttachment)
            RaiseEvent OnAttachmentUpdateMade()
        End If
        UpdateStatus()
    End Sub
    ''' <summary>
    ''' Passes the paths and object type to the upload dialog. After it closes, only the attachments
    ''' the dialog returns are added, and the events fire only when at least one came back.
    ''' </summary>
    Public Sub AddAttachment_File(ByVal FileNames As String())
        Application.DoEvents()
        Dim AttDiaLog As New AttachmentUpload
        AttDiaLog.AttachmentFileNames = FileNames
        AttDiaLog.AttachmentObjectType = AttachmentObjectType
        AttDiaLog.ShowDialog()
        If AttDiaLog.Attachments.Count > 0 Then
            RenderAttachments(AttDiaLog.Attachments)
            RaiseEvent OnAttachmentUploadCompleted()
            RaiseEvent OnAttachmentUpdateMade()
        End If
        UpdateStatus()

    End Sub
    ''' <summary>
    ''' Adds each dropped path as a link without uploading. A path that exists as a file becomes
    ''' Link, one that exists as a folder becomes LinkToFolder, and otherwise the type is left as
    ''' the Attachment default.
    ''' </summary>
    Public Sub AddAttachment_Link(ByVal FileNames As String())
        Application.DoEvents()
        If FileNames IsNot Nothing Then
            For Each s As String In FileNames
                ' An exception on one path is swallowed, so the path is skipped and the loop moves
                ' to the next one.
                Try
                    Dim TheFileInfo As New IO.FileInfo(s)
                    Dim newAttachment As New Attachment
                    ' A folder such as "C:\Docs" has an empty extension, so its name is kept.
                    newAttachment.Attachment_FileName = TheFileInfo.Name.Remove(TheFileInfo.Name.LastIndexOf(TheFileInfo.Extension), TheFileInfo.Extension.Length)
                    newAttachment.Attachment_Tag = s
                    If IO.File.Exists(s) Then
                        newAttachment.Attachment_Type = TheAttachmentType.Link
                    ElseIf IO.Directory.Exists(s) Then
                        newAttachment.Attachment_Type = TheAttachmentType.LinkToFolder
                    End If
                    newAttachment.Attachment_FileExtension = TheFileInfo.Extension
                    newAttachment.Attachment_ObjectType = AttachmentObjectType
                    Me.AttachmentCollection.Add(newAttachment)
                    RenderAttachment(newAttachment)
                    ' Listeners get one update event per added link.
                    RaiseEvent OnAttachmentUpdateMade()
                Catch ex As Exception

                End Try
            Next
            UpdateStatus()
        End If
    End Sub

    ''' <summary>
    ''' Open needs exactly one selected item. Delete works for any non-zero selection.
    ''' </summary>
    Private Sub lstFileAttachments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFileAttachments.SelectedIndexChanged
        Select Case lstFileAttachments.SelectedItems.Count
            Case 0
                lblOpen.Enabled = False
                lblDelete.Enabled = False
            Case 1
                Me.lblOpen.Enabled = True
                lblDelete.Enabled = True
            Case Else
                lblOpen.Enabled = False
                Me.lblDelete.Enabled = True
        End Select

    End Sub

    Private Sub lstFileAttachments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFileAttachments.DoubleClick
        Cursor.Current = Cursors.WaitCursor
        OpenAttachment()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Draws the list, fills lstImages, then applies the saved view preference. ShowIcons and
    ''' ShowDetails clear and redraw again. A missing setting defaults to details.
    ''' </summary>
    Private Sub AttachmentsControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RenderAttachmentCollection(Me.AttachmentCollection)
        ImageContainer.ConvertItemsToImageList(Me.lstImages, True)
        ' A failure reading the setting is swallowed, which leaves the view set at design time.
        Try
            Select Case True
                Case CBool(dtFunctions.Settings("ShowAttachmentsAsIcons", False))
                    ShowIcons()
                Case Else
                    ShowDetails()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Toolbar_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Dim Mode As String = e.Button.Text.ToLower
        Select Case Mode
            Case "attach"
            Case "open"
            Case "remove"
        End Select
        ' Only the button Tag changes anything here: "details" or "icons" switches the view.
        Select Case e.Button.Tag
            Case "details"
                ShowDetails()
            Case "icons"
                ShowIcons()
        End Select
        UpdateStatus()
    End Sub
    ''' <summary>
    ''' The view is set before redrawing so RenderAttachment picks the small icons and list. The
    ''' choice is saved for the next Load.
    ''' </summary>
    Public Sub ShowDetails()
        lstFileAttachments.Items.Clear()
        lstFileAttachments.View = View.Details
        RenderAttachmentCollection(AttachmentCollection)
        dtFunctions.Settings("ShowAttachmentsAsIcons") = False
    End Sub
    ''' <summary>
    ''' Same as ShowDetails, but for large icons. It saves True so Load restores icon view.
    ''' </summary>
    Public Sub ShowIcons()
        lstFileAttachments.Items.Clear()
        lstFileAttachments.View = View.LargeIcon
        RenderAttachmentCollection(AttachmentCollection)
        dtFunctions.Settings("ShowAttachmentsAsIcons") = True
    End Sub

    Private Sub lstFileAttachments_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFileAttachments.DragEnter
        ' Only file drops are accepted, so other dragged data shows the no-drop cursor.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub lstFileAttachments_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFileAttachments.DragDrop
        Cursor.Current = Cursors.WaitCursor
        ' Gets the dropped paths as a string array. Other data yields Nothing and is ignored.
        Dim FileNames As String() = e.Data.GetData("FileDrop", False)
        If FileNames IsNot Nothing Then
            Dim InsertDialog As New AttachmentInsertDialog
            ' OK uploads the dropped files, Yes adds them as links, and any other result discards
            ' the drop.
            Select Case InsertDialog.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    AddAttachment_File(FileNames)
                Case Windows.Forms.DialogResult.Yes
                    AddAttachment_Link(FileNames)
            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuInsertFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertFile.Click
        Cursor.Current = Cursors.WaitCursor
        AddAttachment_File()
        Cursor.Current = Cursors.Default
    End Sub


    Private Sub lblOpen_LinkClicked(ByVal Sender As Object) Handles lblOpen.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        OpenAttachment()
        Cursor.Current = Cursors.Default
    End Sub


    Private Sub lblLinkFile_LinkClicked(ByVal Sender As Object) Handles lblLinkFile.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        AddAttachment_Link()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lblAttach_LinkClicked(ByVal Sender As Object) Handles lblAttach.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        AddAttachment_File()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes each selected item from the list and its Tag attachment from the collection.
    ''' </summary>
    Private Sub lblDelete_LinkClicked(ByVal Sender As Object) Handles lblDelete.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        If lstFileAttachments.SelectedItems.Count > 0 Then
            For Each item As ListViewItem In lstFileAttachments.SelectedItems
                item.Remove()
                AttachmentCollection.Remove(item.Tag)
            Next
        End If
        UpdateStatus()
        ' Raised after the caption update even when nothing was selected.
        RaiseEvent OnAttachmentUpdateMade()
        Cursor.Current = Cursors.Default
    End Sub
End Class
