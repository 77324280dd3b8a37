''' <summary>
''' Dialog for editing the forgotten-password notification settings on modOrganization.Collection:
''' Load copies the stored flag, decoded body and subject into the controls, and only OK writes them
''' back, encoding the body again, so Cancel leaves the shared settings untouched.
''' </summary>
Public Class frmConfigFPN

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmConfigAFN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If the stored flag differs from the checkbox's initial state, this raises
        ' CheckedChanged, which sets pnlAFN's enabled state to match.
        chkFPNEnabled.Checked = DranoTro.Organization.modOrganization.Collection.Settings_ForgottenPasswordNotificationEnabled
        txtFPNBody.Text = DecodeString(DranoTro.Organization.modOrganization.Collection.Settings_ForgottenPasswordNotificationBody)
        txtFPNSummary.Text = DranoTro.Organization.modOrganization.Collection.Settings_ForgottenPasswordNotificationSubject

        SetFormLocation(Me)

    End Sub

    Private Sub chkAFNEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFPNEnabled.CheckedChanged
        ' Disabling the panel keeps its text, and OK still saves body and subject while the flag
        ' is off.
        pnlAFN.Enabled = chkFPNEnabled.Checked
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        DranoTro.Organization.modOrganization.Collection.Settings_ForgottenPasswordNotificationEnabled = chkFPNEnabled.Checked
        ' Stored encoded, matching the DecodeString call in Load.
        DranoTro.Organization.modOrganization.Collection.Settings_ForgottenPasswordNotificationBody = EncodeString(txtFPNBody.Text)
        DranoTro.Organization.modOrganization.Collection.Settings_ForgottenPasswordNotificationSubject = txtFPNSummary.Text
        Me.DialogResult = DialogResult.OK

    End Sub

End Class
