' A modal dialog that creates or edits one folder permission entry: a grantee name, its kind
' (company, department, location or user) and a set of access flags. A caller may assign
' FolderPermissionEntry to prefill the controls, then read the same property after an OK result.
' Browse opens frmCollection filtered by the chosen kind. OK copies the controls back into the
' entry only when a name is present. The Delete, Modify, Read, Write and ListContents flags are
' loaded from the current session on construction and saved back on closing, so each new dialog
' starts with the last choices.
Imports FendeTix.DranoTro.Components

Public Class frmPermissionAddEdit
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ' Defaults to the last kind in the list; assigning FolderPermissionEntry afterwards
        ' overrides this selection.
        lstType.SelectedIndex = lstType.Items.Count - 1

        ' These remembered flags only seed a new entry; the FolderPermissionEntry setter replaces
        ' them with the entry's own values.
        chkDelete.Checked = DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastDelete
        chkModify.Checked = DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastModify
        chkRead.Checked = DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastRead
        chkWrite.Checked = DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastWrite
        chkListContents.Checked = DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastListContents

    End Sub

    Private xFolderPermissionEntry As FolderPermissionEntry
    Public Property FolderPermissionEntry() As FolderPermissionEntry

        Get

            ' Created on first use so btnOK_Click can fill in a new entry when the caller never
            ' assigned one.
            If xFolderPermissionEntry Is Nothing Then xFolderPermissionEntry = New FolderPermissionEntry
            Return xFolderPermissionEntry

        End Get

        Set(ByVal Value As FolderPermissionEntry)

            ' Value must not be Nothing, because its fields are read straight away to fill the
            ' controls.
            xFolderPermissionEntry = Value
            txtName.Text = Value.User

            chkDelete.Checked = Value.Delete
            chkRead.Checked = Value.Read
            chkWrite.Checked = Value.Write
            chkModify.Checked = Value.Modify
            chkListContents.Checked = Value.ListContents
            chkViewInHierarchy.Checked = Value.ViewInHierarchy

            ' The order 0 Company, 1 Department, 2 Location, 3 User must match lstType's items and
            ' the same mappings in btnBrowse_Click, btnOK_Click and lstType_SelectedIndexChanged.
            ' Any other type leaves the current selection unchanged.
            Select Case Value.Type

                Case TheObjectType.Company
                    lstType.SelectedIndex = 0

                Case TheObjectType.Department
                    lstType.SelectedIndex = 1

                Case TheObjectType.Location
                    lstType.SelectedIndex = 2

                Case TheObjectType.User
                    lstType.SelectedIndex = 3

            End Select

        End Set

    End Property

    Private Sub frmPermissionAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim _f As frmCollection = New frmCollection

        ' Uses the same index-to-kind order as the property setter; with no selected index the
        ' retrieval mode is left as frmCollection sets it.
        Select Case Me.lstType.SelectedIndex

            Case 0
                _f.CurrentCollectionRetrievalMode = TheObjectType.Company

            Case 1
                _f.CurrentCollectionRetrievalMode = TheObjectType.Department

            Case 2
                _f.CurrentCollectionRetrievalMode = TheObjectType.Location

            Case 3
                _f.CurrentCollectionRetrievalMode = TheObjectType.User

        End Select

        Dim _result As DialogResult = _f.ShowDialog

        ' Only an OK result changes the name; making OK the accept button lets Enter confirm right
        ' after browsing.
        If _result = DialogResult.OK Then
            Me.txtName.Text = _f.CurrentSelectedItem
            Me.AcceptButton = Me.btnOK
        End If

        ' ShowDialog does not dispose the form when it closes, so it is disposed here.
        _f.Dispose()

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' A blank or whitespace-only name keeps the dialog open. The text stored below is not
        ' trimmed.
        If txtName.Text.Trim.Length > 0 Then

            FolderPermissionEntry.Delete = chkDelete.Checked
            FolderPermissionEntry.Modify = chkModify.Checked
            FolderPermissionEntry.Read = chkRead.Checked
            FolderPermissionEntry.Write = chkWrite.Checked
            FolderPermissionEntry.ListContents = chkListContents.Checked
            FolderPermissionEntry.User = txtName.Text
            FolderPermissionEntry.ViewInHierarchy = chkViewInHierarchy.Checked

            Select Case lstType.SelectedIndex

                Case 0
                    FolderPermissionEntry.Type = TheObjectType.Company

                Case 1
                    FolderPermissionEntry.Type = TheObjectType.Department

                Case 2
                    FolderPermissionEntry.Type = TheObjectType.Location

                Case 3
                    FolderPermissionEntry.Type = TheObjectType.User

            End Select

            ' Setting DialogResult closes the modal dialog, which raises Closing and saves the
            ' flags.
            Me.DialogResult = DialogResult.OK

        Else

            MessageBox.Show("Please browse for an item with which to create this permission entry.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End If

    End Sub

    ''' <summary>
    ''' Runs on OK, Cancel or the close box alike, so the flags last shown become the next dialog's
    ''' defaults even after a cancel. ViewInHierarchy is not remembered.
    ''' </summary>
    Private Sub frmPermissionAddEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastDelete = chkDelete.Checked
        DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastModify = chkModify.Checked
        DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastRead = chkRead.Checked
        DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastWrite = chkWrite.Checked
        DranoTro.Session.Server.CurrentSession.Settings_PermissionDialogDefaultSet_LastListContents = chkListContents.Checked

        Application.DoEvents()

    End Sub

    Private Sub DraderelPanel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DraderelPanel1.Paint

    End Sub

    ''' <summary>
    ''' Rewords the hierarchy checkbox for the chosen kind. It also fires when the constructor or
    ''' the property setter changes the selection.
    ''' </summary>
    Private Sub lstType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstType.SelectedIndexChanged

        Select Case lstType.SelectedIndex

            Case 0

                chkViewInHierarchy.Text = "Allow this company to view this folder in the hierarchy."

            Case 1

                chkViewInHierarchy.Text = "Allow this department to view this folder in the hierarchy."

            Case 2

                chkViewInHierarchy.Text = "Allow this location to view this folder in the hierarchy."

            Case 3

                chkViewInHierarchy.Text = "Allow this user to view this folder in the hierarchy."

        End Select

    End Sub

End Class
