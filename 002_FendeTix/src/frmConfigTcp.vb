' Edits the three TCP/IP port settings of the current server session in a modal dialog. Load
' copies the auxiliary, default and web client ports from Session.Server.CurrentSession into text
' boxes. OK writes each box back only when its text is numeric, and Cancel closes without writing.
' The Default button only refills the boxes, so its values reach the session only if OK follows.
Imports FendeTix.SystemFunctions.dtFunctions
Imports FendeTix.DranoTro

Public Class frmConfigTcp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When False, OK saves without showing the restart notice; it is public so callers can turn
    ''' the notice off.
    ''' </summary>
    Public ShowNotification As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

#Region " Windows Form Designer generated code "


#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmConfigTcp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtAuxPort.Text = Session.Server.CurrentSession.Settings_AuxiliarTCPipPort
        txtDefaultPort.Text = Session.Server.CurrentSession.Settings_DefaultTCPipPort
        txtWebClient.Text = Session.Server.CurrentSession.Settings_WebClientTCPipPort
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ShowNotification Then
            ' The notice appears before the values are written, whenever ShowNotification is True.
            MessageBox.Show("You have changed the TCP/IP connection settings for this server.  These changes will not take effect until you have restarted the application.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' A non-numeric entry, such as an empty box, leaves that stored port unchanged.
        If IsNumeric(txtAuxPort.Text) Then Session.Server.CurrentSession.Settings_AuxiliarTCPipPort = txtAuxPort.Text
        If IsNumeric(txtDefaultPort.Text) Then Session.Server.CurrentSession.Settings_DefaultTCPipPort = txtDefaultPort.Text
        If IsNumeric(txtWebClient.Text) Then Session.Server.CurrentSession.Settings_WebClientTCPipPort = txtWebClient.Text

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click

        Select Case MessageBox.Show("Are you sure you'd like to reset the current TCP/IP settings to their default values?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case DialogResult.Yes
                ' The integer literals become text, so the boxes read 80, 1989 and 1988; choosing
                ' No leaves them as they were.
                txtWebClient.Text = 80
                txtAuxPort.Text = 1989
                txtDefaultPort.Text = 1988
            Case DialogResult.No
        End Select

    End Sub

End Class
