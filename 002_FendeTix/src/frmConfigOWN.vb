' Edits the Overdue Work Order Notification settings held in
' Organization.modOrganization.Collection. On load, RetrieveSettings copies the stored values into
' the controls, decoding the body. OK validates the entries, and SetSettings writes them back with
' the body encoded. Only after that is the organization marked as changed. Cancel closes the
' dialog without writing anything back.
Imports FendeTix.DranoTro

Partial Public Class frmConfigOWN

    ''' <summary>
    ''' Working contact list for the dialog, which reaches the stored settings only through
    ''' SetSettings.
    ''' </summary>
    Public CurrentOWNContacts As New ArrayList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Sub RetrieveSettings()
        chkOWNEnable.Checked = Organization.modOrganization.Collection.Settings_OWN_Enable
        txtOWNBody.Text = dtFunctions.DecodeString(Organization.modOrganization.Collection.Settings_OWN_Body)
        txtOWNSubject.Text = Organization.modOrganization.Collection.Settings_OWN_Summary
        ' Keeps the result of Clone rather than the stored list itself, so contact edits are held
        ' locally until OK.
        CurrentOWNContacts = Organization.modOrganization.Collection.Settings_OWN_ContactList.Clone
    End Sub

    Sub SetSettings()
        Organization.modOrganization.Collection.Settings_OWN_ContactList = CurrentOWNContacts
        Organization.modOrganization.Collection.Settings_OWN_Enable = chkOWNEnable.Checked
        Organization.modOrganization.Collection.Settings_OWN_Body = dtFunctions.EncodeString(txtOWNBody.Text)
        Organization.modOrganization.Collection.Settings_OWN_Summary = txtOWNSubject.Text
    End Sub

    Sub OK()
        ' An empty contact list is allowed only while the notification is disabled. Leaving here
        ' without setting DialogResult keeps the form open.
        If CurrentOWNContacts.Count = 0 And chkOWNEnable.Checked Then
            MessageBox.Show("You must specify at least one user to contact for the Overdue Work Order Notification.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        SetSettings()
        Organization.modOrganization.ChangeNotSaved()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmConfigOWN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RetrieveSettings()
        dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub btnOWNContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOWNContacts.Click
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim dlgContacts As New frmSelectContacts
        dlgContacts.CurrentSelectedContacts = CurrentOWNContacts
        Dim result As DialogResult = dlgContacts.ShowDialog
        If result = DialogResult.OK Then
            ' The list is replaced only when the contact dialog returns OK, so cancelling it keeps
            ' the previous selection.
            CurrentOWNContacts = dlgContacts.CurrentSelectedContacts
        End If
        dlgContacts.Dispose()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OK()
    End Sub

    Private Sub chkOWNEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOWNEnable.CheckedChanged
        ' Setting Checked in RetrieveSettings raises this event whenever the value changes, so the
        ' panel follows the loaded setting.
        pnlOWN.Enabled = chkOWNEnable.Checked
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
