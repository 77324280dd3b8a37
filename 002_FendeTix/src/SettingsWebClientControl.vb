' Builds the web-client page of the settings editor. On Load it fills its controls from the
' current server session and the default security policy table, and SaveSettings writes the
' control values back to the same places. Nearly every change handler calls UpdateApplyChanges so
' the owning settings window's Apply button lights up. Two edits skip the Apply step: the logo is
' written straight to its file on disk through LoadImage and SetImage, and the forgotten-password
' notification box writes its session setting as soon as it changes.
Imports FendeTix.DranoTro.Session
Imports FendeTix.DranoTro.Session.NotificationSystem

Public Class SettingsWebClientControl

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Public Properties"

    ''' <summary>
    ''' Set by the owning settings control. UpdateApplyChanges reaches the Apply button only through
    ''' this control's CurrentParent, so nothing is enabled until the field is set.
    ''' </summary>
    Private varCurrentParentControl As ctrlSettings
    Public Property CurrentParentControl() As ctrlSettings
        Get
            Return varCurrentParentControl
        End Get
        Set(ByVal Value As ctrlSettings)
            varCurrentParentControl = Value
        End Set
    End Property

#End Region

#Region "Public Sub: Update Apply Changes"

    ''' <summary>
    ''' Each change handler below calls this. The parent and grandparent are both checked for
    ''' Nothing, so a change made before the control is attached to a settings window is simply
    ''' ignored.
    ''' </summary>
    Public Sub UpdateApplyChanges()
        ' Now we can enable the "Apply" button because changes have been made to the settings!
        If Not (CurrentParentControl Is Nothing) Then
            If Not (CurrentParentControl.CurrentParent Is Nothing) Then
                CurrentParentControl.CurrentParent.btnApply.Enabled = True
            End If
        End If
    End Sub

#End Region

#Region "Public Functions: Logo Settings"

    ''' <summary>
    ''' The one logo file on disk, inside the web client's Images folder. LoadImage reads it and
    ''' SetImage overwrites it, and a theme copy in SaveSettings can replace it as well.
    ''' </summary>
    Private CurrentLogoPath As String = Application.StartupPath + "\Web Client\Images\imgLogo.gif"

    ''' <summary>
    ''' Returns an in-memory GIF bitmap read from Path, or Nothing when any step fails, because the
    ''' empty Catch falls through and a VB function then returns its default value. The browse
    ''' handler relies on that Nothing to report a file it could not open.
    ''' </summary>
    Public Function LoadImage(ByVal Path As String) As Drawing.Image

        Try

            ' The file is copied to the temporary folder under a fresh GUID name and read from that copy,
            ' not from Path. A Bitmap built from a file keeps that file locked while it lives, so
            ' loading from a copy leaves Path free for SetImage to overwrite CurrentLogoPath
            ' later. The unique name also keeps a new copy from colliding with an earlier one.
            Me.CurrentImageGUID = System.Guid.NewGuid.ToString + ".gif"

            Dim strPath As String = System.IO.Path.Combine(System.IO.Path.GetTempPath, Me.CurrentImageGUID)
            System.IO.File.Copy(Path, strPath)

            Dim DiskBitmap As New Drawing.Bitmap(strPath)
            ' Constructing a second Bitmap from the first draws the pixels into memory. That lets
            ' DiskBitmap be disposed, releasing its file lock, so the temporary copy can be
            ' deleted on the next two lines.
            Dim MemoryBitmap As New Drawing.Bitmap(DiskBitmap)
            DiskBitmap.Dispose()
            System.IO.File.Delete(strPath)

            Return MemoryBitmap

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Holds the file name of the latest temporary copy. Each LoadImage call overwrites it, and it
    ''' is used only inside LoadImage.
    ''' </summary>
    Private CurrentImageGUID As String

    ''' <summary>
    ''' Saves Image as a GIF at Path, creating the file or truncating an existing one. It returns
    ''' True on success and False on any exception, and callers show a warning on False. Because
    ''' LoadImage never keeps a file open, Path can be the same file the image was loaded from.
    ''' </summary>
    Public Function SetImage(ByVal Image As Drawing.Image, ByVal Path As String) As Boolean

        Try

            Using m_FileSystem As New System.IO.FileStream(Path, IO.FileMode.Create)
                Image.Save(m_FileSystem, System.Drawing.Imaging.ImageFormat.Gif)
                m_FileSystem.Close()
            End Using
            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

#End Region

#Region "Public Sub: Loading Settings"

    Private Sub frmConfigWebClient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Gives the scope list a selection before the settings are read, so it is never empty when
        ' history is switched on. LoadSettings replaces this choice whenever a history scope is
        ' stored.
        lstScope.SelectedIndex = 0

        Call LoadSettings()

    End Sub

    Public Sub LoadSettings()

        ' If any line fails, that line is skipped and the rest still run, so one unreadable
        ' setting leaves only its own control at the designer default. Setting Checked or
        ' SelectedIndex here also fires the change handlers below.
        On Error Resume Next

        ' Set up the fields
        WebClientFieldEditor.CurrentParentControl = Me

        ' Set up the custom logo
        imgCustomLogo.Image = Me.LoadImage(CurrentLogoPath)

        chkAllowUsersEditWorkOrders.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersEditWorkOrders
        chkAllowUsersViewWorkOrders.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersViewWorkOrderDetails
        chkShowCompanyAsLookup.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientShowCompanyAsLookup
        chkTechsModifyWorkOrders.Checked = DranoTro.Session.Server.CurrentSession.settings_WebClientAllowTechsEditWorkOrders
        chkUsersAllowModifyContactInfo.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersModifyContactInformation
        chkUsersAllowRegister.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersToRegisterAccounts
        txtDefaultIncomingFolder.Text = DranoTro.Session.Server.CurrentSession.Settings_DefaultIncomingWorkOrder
        chkAllowUsersTraverseWorkOrders.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersTraverseFileSystem
        ' The list's item order must match the TheUserType values, because SaveSettings converts
        ' SelectedIndex straight back into that enum.
        lstDefaultRegistrationUserType.SelectedIndex = DranoTro.Session.Server.CurrentSession.Settings_WebClientDefaultRegistrationAccountType
        chkUsePassthroughAuthentication.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientDomainPassthroughAuthentication

        ' Set up the policy
        chkForgottenPasswordNotificationEnabled.Checked = DranoTro.Session.Server.CurrentSession.Settings_ForgottenPasswordNotificationEnabled

        ' In VB, a String compared with Nothing treats Nothing as an empty string, so both a
        ' missing and an empty policy name leave inheritance unchecked. SaveSettings stores "" to
        ' mean off.
        If DranoTro.Components.Data.DataManagement.Session.Settings_DefaultSecurityPolicies("DefaultPolicy_WebClientRegistration") <> Nothing Then
            chkUsersDefaultPolicyInherit.Checked = True
            txtUsersDefaultRegistrationPolicy.Text = DranoTro.Components.Data.DataManagement.Session.Settings_DefaultSecurityPolicies("DefaultPolicy_WebClientRegistration")
        End If

        ' Set up the web server activation
        chkWebServerEnable.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebServerEnabled

        ' Set up the main page
        chkShowHistoryLink.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientShowHistoryLink
        chkShowKnowledgeBaseLink.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientShowKnowledgeBaseLink
        chkShowBulletinsLink.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientShowBulletinsLink
        chkShowAccountSettingsLink.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientShowAccountSettingsLink
        chkShowAboutLink.Checked = DranoTro.Session.Server.CurrentSession.Settings_WebClientShowAboutLink

        ' Set up the theme
        Dim ImagesFolder As System.IO.DirectoryInfo

        ImagesFolder = New System.IO.DirectoryInfo(Application.StartupPath + "\Web Client\Images")

        If Not ImagesFolder Is Nothing Then

            Dim ThemeFolder As System.IO.DirectoryInfo
            ' Every subfolder of the Images folder counts as a theme and is listed by its folder
            ' name.
            For Each ThemeFolder In ImagesFolder.GetDirectories

                lstThemes.Items.Add(ThemeFolder.Name)

            Next
        End If

        ' A theme is selected only when the stored name exactly equals a listed folder name. For
        ' example, with "Blue" stored and the folders Blue and Green, index 0 is chosen. With no
        ' match, the list keeps no selection.
        If lstThemes.Items.IndexOf(DranoTro.Session.Server.CurrentSession.Settings_WebClientCurrentTheme) > -1 Then
            lstThemes.SelectedIndex = lstThemes.Items.IndexOf(DranoTro.Session.Server.CurrentSession.Settings_WebClientCurrentTheme)
        End If

        ' A non-empty stored scope means history is on. Checking the box fires
        ' chkHistory_CheckedChanged, which enables the scope list, and the stored text is then
        ' selected by value.
        If DranoTro.Session.Server.CurrentSession.Settings_WebClientHistoryScope <> "" Then
            chkHistory.Checked = True
            lstScope.SelectedItem = DranoTro.Session.Server.CurrentSession.Settings_WebClientHistoryScope
        End If

    End Sub

#End Region

#Region "Public Sub: Saving Settings"

    Public Sub SaveSettings()

        ' As in LoadSettings, a failing assignment is skipped and the remaining settings are still
        ' written.
        On Error Resume Next

        ' Submit Task Settings
        DranoTro.Session.Server.CurrentSession.Settings_DefaultIncomingWorkOrder = txtDefaultIncomingFolder.Text

        ' General Permissions Settings
        DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersEditWorkOrders = chkAllowUsersEditWorkOrders.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersViewWorkOrderDetails = chkAllowUsersViewWorkOrders.Checked
        DranoTro.Session.Server.CurrentSession.settings_WebClientAllowTechsEditWorkOrders = chkTechsModifyWorkOrders.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersModifyContactInformation = chkUsersAllowModifyContactInfo.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersToRegisterAccounts = chkUsersAllowRegister.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientAllowUsersTraverseFileSystem = chkAllowUsersTraverseWorkOrders.Checked
        ' SelectedIndex maps position for position onto TheUserType. For example, the second
        ' entry, index 1, is stored as the enum value 1.
        DranoTro.Session.Server.CurrentSession.Settings_WebClientDefaultRegistrationAccountType = CType(lstDefaultRegistrationUserType.SelectedIndex, TheUserType)
        ' The policy name is saved only while the inherit box is checked; otherwise an empty name
        ' is stored. LoadSettings treats any non-empty stored name as inheritance switched on.
        If chkUsersDefaultPolicyInherit.Checked Then
            DranoTro.Components.Data.DataManagement.Session.Settings_DefaultSecurityPolicies("DefaultPolicy_WebClientRegistration") = txtUsersDefaultRegistrationPolicy.Text
        Else
            DranoTro.Components.Data.DataManagement.Session.Settings_DefaultSecurityPolicies("DefaultPolicy_WebClientRegistration") = ""
        End If
        DranoTro.Session.Server.CurrentSession.Settings_WebClientDomainPassthroughAuthentication = chkUsePassthroughAuthentication.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientShowCompanyAsLookup = chkShowCompanyAsLookup.Checked

        ' Set up the main page
        DranoTro.Session.Server.CurrentSession.Settings_WebClientShowHistoryLink = chkShowHistoryLink.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientShowKnowledgeBaseLink = chkShowKnowledgeBaseLink.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientShowBulletinsLink = chkShowBulletinsLink.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientShowAccountSettingsLink = chkShowAccountSettingsLink.Checked
        DranoTro.Session.Server.CurrentSession.Settings_WebClientShowAboutLink = chkShowAboutLink.Checked

        ' Set up the web server
        DranoTro.Session.Server.CurrentSession.Settings_WebServerEnabled = chkWebServerEnable.Checked

        ' Saving the theme
        If DranoTro.Session.Server.CurrentSession.Settings_WebClientCurrentTheme <> lstThemes.SelectedItem.ToString Then
            ' The dialog is shown modelessly, and DoEvents lets it paint before the file copy
            ' below blocks the UI thread. It is closed once the copy finishes.
            Dim newFrmRestrictionsRenderingDialog As New RestrictionsRenderingDialog
            newFrmRestrictionsRenderingDialog.Show()
            Application.DoEvents()

            If lstThemes.SelectedIndex > -1 Then
                ' Every file directly inside the chosen theme folder is copied one level up into
                ' Images, replacing files of the same name. Subfolders are not copied. For
                ' example, Images\Blue\header.gif overwrites Images\header.gif.
                Dim strSource As String = Application.StartupPath + "\Web Client\Images\" + lstThemes.SelectedItem.ToString
                Dim strDestination As String = Application.StartupPath + "\Web Client\Images\"

                If System.IO.Directory.Exists(strSource) Then

                    Dim NewDirectoryInfo As New System.IO.DirectoryInfo(strSource)
                    Dim arrFiles() As System.IO.FileInfo = NewDirectoryInfo.GetFiles
                    Dim arrFile As System.IO.FileInfo
                    For Each arrFile In arrFiles
                        arrFile.CopyTo(strDestination + arrFile.Name, True)
                    Next

                End If
            End If
            newFrmRestrictionsRenderingDialog.Close()
        End If

        ' Reloaded after the theme copy, because the theme may have brought its own logo file over
        ' CurrentLogoPath.
        imgCustomLogo.Image = Me.LoadImage(CurrentLogoPath)

        ' The new theme is stored only after its files are in place, so the next save compares
        ' against the theme actually applied.
        DranoTro.Session.Server.CurrentSession.Settings_WebClientCurrentTheme = lstThemes.SelectedItem.ToString

        ' History being switched off is stored as an empty scope, which is the same test
        ' LoadSettings uses to uncheck the box.
        If chkHistory.Checked Then
            DranoTro.Session.Server.CurrentSession.Settings_WebClientHistoryScope = CStr(lstScope.SelectedItem)
        Else
            DranoTro.Session.Server.CurrentSession.Settings_WebClientHistoryScope = ""
        End If

    End Sub

#End Region

#Region "Public Function: Convert Fields to Settings String Value"

    ''' <summary>
    ''' Joins the text of the unchecked items, each followed by "|". For items A (checked), B and C,
    ''' the result is "B|C|". An empty list, or any exception, gives "".
    ''' </summary>
    Public Function ConvertFieldsToString(ByVal ListView As ListView) As String

        Try

            Dim tmpVal As String = ""

            For Each itmItem As ListViewItem In ListView.Items

                If itmItem.Checked = False Then
                    tmpVal += itmItem.Text + "|"
                End If

            Next

            Return tmpVal

        Catch ex As Exception

            Return ""

        End Try

    End Function

#End Region

#Region "Advanced Information: Knowledge Base Link"

    ''' <summary>
    ''' Opens a vendor knowledge-base article in the default browser, showing the wait cursor while
    ''' the process starts.
    ''' </summary>
    Private Sub lblAdvancedWebClient_LinkClicked(ByVal Sender As Object)

        Cursor.Current = Cursors.WaitCursor
        Process.Start("http://www.vendor-support.example/Default.aspx?CurrentPage=11&KB=76")
        Cursor.Current = Cursors.Default

    End Sub

#End Region

    ''' <summary>
    ''' After confirmation, the built-in default logo is shown and written over the logo file. The
    ''' picture box is set before the write, so if SetImage fails the page shows the default while
    ''' the file on disk is unchanged.
    ''' </summary>
    Private Sub btnCustomLogoRevert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomLogoRevert.Click

        Cursor.Current = Cursors.WaitCursor

        Dim result As DialogResult = MessageBox.Show("Are you sure you'd like to revert to the default image?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = DialogResult.Yes Then

            ' Set the default
            imgCustomLogo.Image = imgDefaultLogo.Image

            If Not Me.SetImage(imgCustomLogo.Image, Me.CurrentLogoPath) Then
                MessageBox.Show("Unable to set the selected image.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If


        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Only GIF files are offered, matching the GIF format that SetImage writes. The file takes
    ''' effect at once and does not wait for Apply.
    ''' </summary>
    Private Sub btnCustomLogoBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomLogoBrowse.Click

        Cursor.Current = Cursors.WaitCursor

        Dim newFileSelection As New OpenFileDialog
        newFileSelection.Filter = "Image Files|*.gif"
        Dim Result As DialogResult = newFileSelection.ShowDialog


        If Result = DialogResult.OK Then

            ' LoadImage reads from a temporary copy, so even the current logo file itself can be
            ' picked and then overwritten below.
            Dim newImage As Drawing.Image = Me.LoadImage(newFileSelection.FileName)

            If Not newImage Is Nothing Then
                imgCustomLogo.Image = newImage

                If Me.SetImage(imgCustomLogo.Image, Me.CurrentLogoPath) Then
                    imgCustomLogo.Image = newImage
                Else
                    MessageBox.Show("Unable to set the selected image.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            Else
                MessageBox.Show("Unable to open the selected image.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lstScope_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstScope.SelectedIndexChanged
        Call UpdateApplyChanges()
    End Sub

    ''' <summary>
    ''' The scope list is usable only while history is checked, which mirrors how SaveSettings
    ''' stores the scope.
    ''' </summary>
    Private Sub chkHistory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHistory.CheckedChanged

        lstScope.Enabled = chkHistory.Checked

        ' Update Apply Buttons
        Call UpdateApplyChanges()

    End Sub

    Private Sub btnChange2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange2.Click

        Cursor.Current = Cursors.WaitCursor

        ' The folder browser opens at the current folder. The text box changes only on OK, and its
        ' TextChanged handler then enables Apply.
        Dim newSelectFolder As New frmBrowse
        newSelectFolder.ReturnDirectory = txtDefaultIncomingFolder.Text

        Dim Result As DialogResult = newSelectFolder.ShowDialog

        If Result = DialogResult.OK Then

            txtDefaultIncomingFolder.Text = newSelectFolder.ReturnDirectory

        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the notification wizard directly on its configuration step for password-recovery
    ''' notices.
    ''' </summary>
    Private Sub lblConfigPasswordRecoveryNotification_LinkClicked(ByVal Sender As Object) Handles lblConfigPasswordRecoveryNotification.LinkClicked

        Cursor.Current = Cursors.WaitCursor

        ' Set up the password recovery notification
        Dim NotificationWizard As New NotificationSetupWizard
        NotificationWizard.CurrentNotificationType = TheNotificationType.PasswordRecoveryNotification
        NotificationWizard.CurrentStep = TheCurrentStep.Configuration
        NotificationWizard.ShowDialog()

        ' Reflect the changes
        chkForgottenPasswordNotificationEnabled.Checked = DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(TheNotificationType.PasswordRecoveryNotification)

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Written to the session straight away. SaveSettings does not write this setting, so this
    ''' handler is the only path that stores it.
    ''' </summary>
    Private Sub chkForgottenPasswordNotificationEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkForgottenPasswordNotificationEnabled.CheckedChanged

        DranoTro.Session.Server.CurrentSession.Settings_ForgottenPasswordNotificationEnabled = chkForgottenPasswordNotificationEnabled.Checked

        ' Update Apply Buttons
        Call UpdateApplyChanges()

    End Sub

    Private Sub txtDefaultIncomingFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefaultIncomingFolder.TextChanged

        UpdateApplyChanges()

    End Sub

    ''' <summary>
    ''' The registration options apply only while registration is allowed. Changing the inherit
    ''' box's Enabled state fires its EnabledChanged handler, which updates the policy controls in
    ''' turn.
    ''' </summary>
    Private Sub chkUsersAllowRegister_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUsersAllowRegister.CheckedChanged

        ' Update Apply Buttons
        Call UpdateApplyChanges()

        ' Enable other controls
        chkUsersDefaultPolicyInherit.Enabled = chkUsersAllowRegister.Checked
        lblAccountType.Enabled = chkUsersAllowRegister.Checked
        lstDefaultRegistrationUserType.Enabled = chkUsersAllowRegister.Checked

    End Sub

    Private Sub chkUsersAllowModifyContactInfo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUsersAllowModifyContactInfo.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkAllowUsersViewWorkOrders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowUsersViewWorkOrders.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkAllowUsersEditWorkOrders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowUsersEditWorkOrders.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkAllowUsersTraverseWorkOrders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowUsersTraverseWorkOrders.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkTechsModifyWorkOrders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTechsModifyWorkOrders.CheckedChanged
        UpdateApplyChanges()
    End Sub

    ''' <summary>
    ''' Handles both CheckedChanged and EnabledChanged, so the policy box and lookup button are
    ''' enabled only when the inherit box is both enabled and checked. Checked but disabled, as when
    ''' registration is off, leaves both disabled.
    ''' </summary>
    Private Sub chkUsersDefaultPolicyInherit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUsersDefaultPolicyInherit.CheckedChanged, chkUsersDefaultPolicyInherit.EnabledChanged
        If chkUsersDefaultPolicyInherit.Enabled Then
            txtUsersDefaultRegistrationPolicy.Enabled = chkUsersDefaultPolicyInherit.Checked
            btnLookupPolicy.Enabled = chkUsersDefaultPolicyInherit.Checked
        Else
            txtUsersDefaultRegistrationPolicy.Enabled = False
            btnLookupPolicy.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Me.Cursor is set on the control itself rather than through Cursor.Current, so the wait
    ''' cursor lasts until it is reset explicitly at the end.
    ''' </summary>
    Private Sub btnLookupPolicy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookupPolicy.Click

        Me.Cursor = Cursors.WaitCursor

        Dim newSelectPolicy As New GroupPolicyEditor
        newSelectPolicy.CurrentSelectionMode = TheCurrentSelectionMode.SelectPolicy
        Dim Result As DialogResult = newSelectPolicy.ShowDialog()

        If Result = DialogResult.OK Then

            ' The text is filled only when the editor returns OK with a policy selected.
            ' Cancelling keeps the previous name.
            If Not newSelectPolicy.CurrentSelectedPolicy Is Nothing Then

                txtUsersDefaultRegistrationPolicy.Text = newSelectPolicy.CurrentSelectedPolicy.PolicyName

            End If

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub chkUsePassthroughAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUsePassthroughAuthentication.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkShowHistoryLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowHistoryLink.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkShowKnowledgeBaseLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowKnowledgeBaseLink.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkShowBulletinsLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowBulletinsLink.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkShowAccountSettingsLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAccountSettingsLink.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkShowAboutLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAboutLink.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub lstDefaultRegistrationUserType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDefaultRegistrationUserType.SelectedIndexChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkShowCompanyAsLookup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowCompanyAsLookup.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub chkWebServerEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWebServerEnable.CheckedChanged
        Call UpdateApplyChanges()
    End Sub

    Private Sub lstThemes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstThemes.SelectedIndexChanged
        Call UpdateApplyChanges()
    End Sub

    ''' <summary>
    ''' Opens the web client's Images folder, which holds the logo and the theme subfolders, in
    ''' Windows Explorer.
    ''' </summary>
    Private Sub btnWebClientOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebClientOpenFolder.Click

        Cursor.Current = Cursors.WaitCursor
        System.Diagnostics.Process.Start("explorer.exe", Application.StartupPath + "\Web Client\Images\")
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub tbAppearanceLogo_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbAppearanceLogo.Closing

    End Sub
End Class
