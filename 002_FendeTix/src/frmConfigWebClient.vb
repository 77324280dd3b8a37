' A settings dialog that copies web-client options out of modOrganization.Collection into its
' controls on Load and writes them back only when OK is pressed. In the three field lists, a
' checked item means the field is allowed and an unchecked item means it is restricted.
' SaveSettings rebuilds each restricted list from the unchecked items. The logo is different:
' browsing or reverting writes the GIF to disk at once, and the forgotten-password checkbox writes
' its setting on every change. Cancel therefore undoes neither of those two.
Imports System.Drawing.Imaging.ImageFormat
Imports FendeTix.DranoTro.Organization

Public Class frmConfigWebClient
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The logo file lives under the program's startup folder. LoadSettings reads it, and the
    ''' browse and revert handlers overwrite it.
    ''' </summary>
    Dim CurrentLogoPath As String = Application.StartupPath & "\Web Client\Images\imgLogo.gif"
    ''' <summary>
    ''' Holds the temporary file name made by the most recent LoadImage call.
    ''' </summary>
    Dim CurrentImageGUID As String


    'Function to load the logo file 
    Function LoadImage(ByVal Path As String) As Image
        Try
            ' The bitmap is read into memory from a GUID-named temporary copy rather than opened
            ' from Path. A Bitmap keeps its source open, so this lets SetImage overwrite CurrentLogoPath while the
            ' image is shown. On any failure the function returns Nothing, which callers treat as
            ' "could not open".
            CurrentImageGUID = Guid.NewGuid.ToString & ".gif"
            ' A new GUID name for each call keeps File.Copy, which does not overwrite, from
            ' failing on a leftover copy from an earlier load.
            Dim AppDataPath As String = System.IO.Path.Combine(System.IO.Path.GetTempPath, CurrentImageGUID)
            System.IO.File.Copy(Path, AppDataPath)
            Dim ImageBytes As Byte()
            ' The Finally removes the temporary copy even when reading it throws; the outer Catch
            ' then makes the function return Nothing.
            Try
                ImageBytes = System.IO.File.ReadAllBytes(AppDataPath)
            Finally
                System.IO.File.Delete(AppDataPath)
            End Try
            Dim NewBitmap As Bitmap = New Bitmap(New System.IO.MemoryStream(ImageBytes))
            LoadImage = NewBitmap
        Catch Ex As Exception

        End Try
    End Function

    'Function to save the logo file
    Function SetImage(ByVal Image As Image, ByVal Path As String) As Boolean
        ' The image is always re-encoded as GIF, whatever format it came from. Any exception turns
        ' into False, which callers report with a warning box.
        Try
            ' FileMode.Create truncates an existing logo file, so the old image is replaced rather
            ' than appended to.
            Dim Writer As New IO.FileStream(Path, IO.FileMode.Create)
            Image.Save(Writer, Gif)
            Writer.Close()
            SetImage = True
        Catch Ex As Exception
            SetImage = False
        End Try
    End Function

    ''' <summary>
    ''' Items are appended without clearing lstUserFields, so each call adds a full new set of rows.
    ''' </summary>
    Sub PopulateUserFieldChecks()
        Dim FieldCollection As String() = DranoTro.Components.User.GenerateFieldList_WebClient

        For Each FieldName As String In FieldCollection
            Dim NewItem As New ListViewItem
            NewItem.Text = FieldName

            ' A field starts unchecked only if its exact name is in the restricted list. For
            ' example, if that list holds "Phone", the row "Phone" is unchecked and every other
            ' row is checked.
            If modOrganization.Collection.Settings_WebClientUserRestrictedFields.IndexOf(FieldName) > -1 Then
                NewItem.Checked = False
            Else
                NewItem.Checked = True
            End If

            lstUserFields.Items.Add(NewItem)
        Next
    End Sub

    ''' <summary>
    ''' The same list view is built for both the view and the submit settings; only the target
    ''' ListView and the restricted list passed in differ.
    ''' </summary>
    Public Sub PopulateWorkOrderFieldChecks(ByVal ListView As ListView, ByVal FieldCollection As String(), ByVal CurrentlyRestrictedFields As ArrayList)
        For Each FieldName As String In FieldCollection
            Dim NewItem As New ListViewItem
            NewItem.Text = FieldName
            If CurrentlyRestrictedFields.IndexOf(FieldName) > -1 Then
                NewItem.Checked = False
            Else
                NewItem.Checked = True
            End If

            ListView.Items.Add(NewItem)
        Next

        ' The user-defined fields from the organization settings come after the built-in work
        ' order fields and follow the same checked-unless-restricted rule.
        For Each UserDefinedField As DranoTro.Components.UserDefinedField In modOrganization.Collection.Settings_UserDefinedFields
            Dim NewItem As New ListViewItem
            NewItem.Text = UserDefinedField.Field_Name
            If CurrentlyRestrictedFields.IndexOf(UserDefinedField.Field_Name) > -1 Then
                NewItem.Checked = False
            Else
                NewItem.Checked = True
            End If

            ListView.Items.Add(NewItem)
        Next
    End Sub

    Private Sub frmConfigWebClient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first scope sets a default; LoadSettings replaces it only when a saved
        ' scope exists.
        lstScope.SelectedIndex = 0
        SetFormLocation(Me)
        LoadSettings()
    End Sub

    Public Sub LoadSettings()

        'Web Client Logo
        imgCustomLogo.Image = LoadImage(CurrentLogoPath)

        PopulateUserFieldChecks()
        ' The view list and the submit list get the same field names but start from separate
        ' restricted lists, so one field can be allowed in one and restricted in the other.
        PopulateWorkOrderFieldChecks(lstWorkOrderViewFields, DranoTro.Components.WorkOrder.GenerateFieldList_WebClient, modOrganization.Collection.Settings_WebClientWorkOrderRestrictedFields_View)
        PopulateWorkOrderFieldChecks(lstWorkOrderFields, DranoTro.Components.WorkOrder.GenerateFieldList_WebClient, modOrganization.Collection.Settings_WebClientWorkOrderRestrictedFields_Submit)

        ' Assigning the forgotten-password checkbox further down can raise its CheckedChanged
        ' handler, which writes the same value straight back to the settings.
        chkAllowUsersEditWorkOrders.Checked = modOrganization.Collection.Settings_WebClientAllowUsersEditWorkOrders
        chkAllowUsersViewWorkOrders.Checked = modOrganization.Collection.Settings_WebClientAllowUsersViewWorkOrderDetails
        chkTechsModifyWorkOrders.Checked = modOrganization.Collection.settings_WebClientAllowTechsEditWorkOrders
        chkUsersAllowModifyContactInfo.Checked = modOrganization.Collection.Settings_WebClientAllowUsersModifyContactInformation
        chkUsersAllowRegister.Checked = modOrganization.Collection.Settings_WebClientAllowUsersToRegisterAccounts
        txtDefaultIncomingFolder.Text = modOrganization.Collection.Settings_DefaultIncomingWorkOrder
        chkAllowUsersTraverseWorkOrders.Checked = modOrganization.Collection.Settings_WebClientAllowUsersTraverseFileSystem

        chkForgottenPasswordNotificationEnabled.Checked = modOrganization.Collection.Settings_ForgottenPasswordNotificationEnabled

        ' An empty scope string means history is off. SaveSettings writes "" when chkHistory is
        ' unchecked, so the two round-trip.
        If modOrganization.Collection.Settings_WebClientHistoryScope <> "" Then
            chkHistory.Checked = True
            lstScope.SelectedItem = modOrganization.Collection.Settings_WebClientHistoryScope
        End If

    End Sub

    Public Sub SaveSettings()
        modOrganization.Collection.Settings_DefaultIncomingWorkOrder = txtDefaultIncomingFolder.Text
        modOrganization.Collection.Settings_WebClientAllowUsersEditWorkOrders = chkAllowUsersEditWorkOrders.Checked
        modOrganization.Collection.Settings_WebClientAllowUsersViewWorkOrderDetails = chkAllowUsersViewWorkOrders.Checked
        modOrganization.Collection.settings_WebClientAllowTechsEditWorkOrders = chkTechsModifyWorkOrders.Checked
        modOrganization.Collection.Settings_WebClientAllowUsersModifyContactInformation = chkUsersAllowModifyContactInfo.Checked
        modOrganization.Collection.Settings_WebClientAllowUsersToRegisterAccounts = chkUsersAllowRegister.Checked
        modOrganization.Collection.Settings_WebClientAllowUsersTraverseFileSystem = chkAllowUsersTraverseWorkOrders.Checked

        If chkHistory.Checked Then
            modOrganization.Collection.Settings_WebClientHistoryScope = lstScope.SelectedItem
        Else
            modOrganization.Collection.Settings_WebClientHistoryScope = ""
        End If

        ' Clearing before re-adding leaves each restricted list holding exactly the unchecked
        ' rows. For example, a name stored earlier but no longer shown in the list is dropped on
        ' save.
        modOrganization.Collection.Settings_WebClientWorkOrderRestrictedFields_Submit.Clear()
        modOrganization.Collection.Settings_WebClientWorkOrderRestrictedFields_View.Clear()
        modOrganization.Collection.Settings_WebClientUserRestrictedFields.Clear()

        For Each WorkOrderItem As ListViewItem In lstWorkOrderFields.Items
            If WorkOrderItem.Checked = False Then
                modOrganization.Collection.Settings_WebClientWorkOrderRestrictedFields_Submit.Add(WorkOrderItem.Text)
            End If
        Next

        For Each WorkOrderItem As ListViewItem In lstWorkOrderViewFields.Items
            If WorkOrderItem.Checked = False Then
                modOrganization.Collection.Settings_WebClientWorkOrderRestrictedFields_View.Add(WorkOrderItem.Text)
            End If
        Next

        ' The forgotten-password flag is not saved here, because its checkbox handler has already
        ' stored it.
        For Each User As ListViewItem In lstUserFields.Items
            If User.Checked = False Then
                modOrganization.Collection.Settings_WebClientUserRestrictedFields.Add(User.Text)
            End If
        Next

    End Sub

    Private Sub lblAdvancedWebClient_LinkClicked(ByVal Sender As Object)
        Cursor.Current = Cursors.WaitCursor
        System.Diagnostics.Process.Start("http://www.vendor.example/Default.aspx?CurrentPage=11&KB=76")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCustomLogoRevert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomLogoRevert.Click
        Cursor.Current = Cursors.WaitCursor
        Dim Answer As DialogResult = MessageBox.Show("Are you sure you'd like to revert to the default image?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Answer = Windows.Forms.DialogResult.Yes Then
            imgCustomLogo.Image = imgDefaultLogo.Image
            ' The default picture box image is written over the logo file right away, before OK or
            ' Cancel is chosen.
            If Not SetImage(imgCustomLogo.Image, CurrentLogoPath) Then
                MessageBox.Show("Unable to set the selected image.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCustomLogoBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomLogoBrowse.Click
        Cursor.Current = Cursors.WaitCursor
        Dim BrowseForFile As New OpenFileDialog
        BrowseForFile.Filter = "Image Files|*.gif"
        Dim Answer As DialogResult = BrowseForFile.ShowDialog
        If Answer = Windows.Forms.DialogResult.OK Then
            Dim NewImage As Image = LoadImage(BrowseForFile.FileName)
            ' LoadImage returns Nothing on any failure, so a null result is reported as "unable to
            ' open" and the displayed logo is left as it was.
            If Not IsNothing(NewImage) Then
                imgCustomLogo.Image = NewImage
                ' The new image is written to the logo path at once; if that fails, the picture
                ' box still shows the new image even though the file on disk did not change.
                If SetImage(imgCustomLogo.Image, CurrentLogoPath) Then
                    imgCustomLogo.Image = NewImage
                Else
                    MessageBox.Show("Unable to set the selected image.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                MessageBox.Show("Unable to open the selected image.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the modal form without calling SaveSettings. Logo and
        ' forgotten-password changes made before this stay in effect.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor

        ' Settings are saved before DialogResult is set, because setting it closes the form.
        SaveSettings()
        Me.DialogResult = DialogResult.OK

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstScope_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstScope.SelectedIndexChanged

    End Sub

    Private Sub chkHistory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHistory.CheckedChanged
        ' The scope list can only be changed while history is turned on. Its selection is ignored
        ' on save when history is off.
        lstScope.Enabled = chkHistory.Checked
    End Sub

    Private Sub btnChange2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange2.Click
        Cursor.Current = Cursors.WaitCursor
        Dim Browse As New frmBrowse
        ' The browse form opens at the current folder, and its choice is read back only if the
        ' user confirms with OK.
        Browse.ReturnDirectory = txtDefaultIncomingFolder.Text
        Dim ShowBrowse As DialogResult = Browse.ShowDialog

        If ShowBrowse = Windows.Forms.DialogResult.OK Then
            txtDefaultIncomingFolder.Text = Browse.ReturnDirectory
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblConfigPasswordRecoveryNotification_LinkClicked(ByVal Sender As Object) Handles lblConfigPasswordRecoveryNotification.LinkClicked
        Cursor.Current = Cursors.WaitCursor

        Dim Config As New frmConfigFPN
        Config.ShowDialog()
        ' After the notification dialog closes, the checkbox is refreshed from the stored setting
        ' so it matches whatever that dialog left there.
        chkForgottenPasswordNotificationEnabled.Checked = modOrganization.Collection.Settings_ForgottenPasswordNotificationEnabled

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkForgottenPasswordNotificationEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkForgottenPasswordNotificationEnabled.CheckedChanged
        ' The value is written on every change, including changes made while loading, which is why
        ' Cancel does not undo it.
        modOrganization.Collection.Settings_ForgottenPasswordNotificationEnabled = chkForgottenPasswordNotificationEnabled.Checked
    End Sub
End Class
