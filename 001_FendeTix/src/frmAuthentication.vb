''' <summary>
''' Runs a login dialog that checks the typed credentials through a remote service call. On success
''' it keeps the returned user, that user's security policy and the typed password for callers to
''' read through read-only properties, then closes with OK. On load, a persisted remember flag
''' decides whether stored credentials prefill the fields. Ticking or unticking the checkbox writes
''' that flag back at once. Callers should read the properties only after the dialog returns OK,
''' because a failed attempt resets them to Nothing and keeps the form open.
''' </summary>
Public Class frmAuthentication

#Region "Routines"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtUserName.Select()
        txtPassword.PasswordChar = "•"
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Only btnLogin_Click sets this field, xCurrentUser and xCurrentPassword, always together, and
    ''' all three stay Nothing until a login succeeds.
    ''' </summary>
    Private xCurrentUserSecurityRestrictions As DranoTro.Components.UserSecurityPolicy

    Public ReadOnly Property CurrentUserSecurityRestrictions() As DranoTro.Components.UserSecurityPolicy
        Get
            Return xCurrentUserSecurityRestrictions
        End Get
    End Property

    Private xCurrentUser As DranoTro.Components.User

    Public ReadOnly Property CurrentUser() As DranoTro.Components.User
        Get
            Return xCurrentUser
        End Get
    End Property

    Private xCurrentPassword As String

    Public ReadOnly Property CurrentPassword() As String
        Get
            Return xCurrentPassword
        End Get
    End Property

#End Region

#Region "Events"

    '--------------------------------------------------------------------
    'Sub frmAuthentication_Load()
    '
    'Purpose:
    '   Initialize form  
    '
    'Inputs:  sender - control that initiated the event
    '         e - information on the event
    '
    'Outputs: none
    '
    '
    '--------------------------------------------------------------------


    Private Sub frmAuthentication_Load(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles MyBase.Load

        'Initialize form
        chkRemember.Checked = DranoTro.Settings.ModSettings.AuthenticationRemember

        ' Both text boxes are filled only while the flag is true. Assigning chkRemember.Checked
        ' just above may raise CheckedChanged, which writes the same flag value back to settings.
        If DranoTro.Settings.ModSettings.AuthenticationRemember Then
            txtPassword.Text = DranoTro.Settings.ModSettings.AuthenticationPassword
            txtUserName.Text = DranoTro.Settings.ModSettings.AuthenticationUsername
        End If

    End Sub

    '--------------------------------------------------------------------
    ' Sub btnLogin_Click()
    '
    'Purpose:
    '   Authenticates username & password entered by user 
    '
    'Inputs:  sender - control that initiated the event
    '         e - information on the event
    '
    '
    'Outputs: none
    '
    '
    '--------------------------------------------------------------------

    Private Sub btnLogin_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles btnLogin.Click

        Dim xTempUser As DranoTro.Components.User

        Cursor = Cursors.WaitCursor
        ' A Nothing result is treated as a failed login, and any other result is accepted as the
        ' authenticated user.
        xTempUser = DranoTro.RemoteAccess.Service.modService.User_GetUserByLogin(txtUserName.Text, txtPassword.Text)

        If Not xTempUser Is Nothing Then

            xCurrentUserSecurityRestrictions = xTempUser.User_SecurityRestrictions
            xCurrentUser = xTempUser
            xCurrentPassword = txtPassword.Text

            ' Credentials are saved only after a successful login with the box ticked. The
            ' remember flag itself is already persisted by chkRemember_CheckedChanged.
            If chkRemember.Checked Then
                DranoTro.Settings.ModSettings.AuthenticationUsername = txtUserName.Text
                DranoTro.Settings.ModSettings.AuthenticationPassword = txtPassword.Text
            End If

            ' Setting DialogResult on a form shown modally ends the dialog, so this branch needs
            ' no explicit Close as btnCancel_Click uses.
            DialogResult = Windows.Forms.DialogResult.OK

        Else
            ' Clearing all three fields stops a caller from reading an earlier successful login
            ' after a later failed attempt.
            xCurrentUserSecurityRestrictions = Nothing
            xCurrentUser = Nothing
            xCurrentPassword = Nothing
            MessageBox.Show("Incorrect username and password.  Please try again.", _
                                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        Cursor = Cursors.Default

    End Sub

    '--------------------------------------------------------------------
    ' Sub btnCancel_Click()
    '
    'Purpose:
    '   Closes the form
    '
    'Inputs:  sender - control that initiated the event
    '         e - information on the event
    '
    '
    'Outputs: none
    '
    '
    '--------------------------------------------------------------------

    Private Sub btnCancel_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles btnCancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    Private Sub pnlHeader_Paint(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub chkRemember_CheckedChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles chkRemember.CheckedChanged
        DranoTro.Settings.ModSettings.AuthenticationRemember = chkRemember.Checked
        ' Unticking erases only the stored password and leaves the stored username in place. Load
        ' fills the fields only while the flag is true.
        If Not chkRemember.Checked Then
            DranoTro.Settings.ModSettings.AuthenticationPassword = String.Empty
        End If

    End Sub

#End Region

End Class
