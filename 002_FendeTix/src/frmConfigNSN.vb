' Edits the new submission notification settings stored in modOrganization.Collection. On load,
' the enable flag, subject, decoded body and a cloned contact list are copied into the controls
' and CurrentNSNContacts. The contact button replaces that list with the selection from
' frmSelectContacts. OK validates the values, writes them back with the body encoded, then calls
' ChangeNotSaved; Cancel writes nothing.
Imports FendeTix.DranoTro.Organization
Imports FendeTix.DranoTro.Organization.modOrganization

Partial Public Class frmConfigNSN

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public CurrentNSNContacts As New ArrayList

    Public Sub RetrieveSettings()

        chkNSNEnable.Checked = modOrganization.Collection.Settings_NSN_Enable
        txtNSNBody.Text = DecodeString(modOrganization.Collection.Settings_NSN_Body1)
        txtNSNSubject.Text = modOrganization.Collection.Settings_NSN_Summary1
        ' The clone keeps later changes to the working list out of the stored settings until
        ' SetSettings assigns it back.
        CurrentNSNContacts = CType(modOrganization.Collection.Settings_NSN_ContactList1.Clone, ArrayList)

    End Sub

    Public Sub SetSettings()

        ' The working list itself is stored here, not a copy.
        modOrganization.Collection.Settings_NSN_ContactList1 = CurrentNSNContacts
        modOrganization.Collection.Settings_NSN_Enable = chkNSNEnable.Checked
        modOrganization.Collection.Settings_NSN_Body1 = EncodeString(txtNSNBody.Text)
        modOrganization.Collection.Settings_NSN_Summary1 = txtNSNSubject.Text

    End Sub

    Public Sub OK()

        ' The dialog stays open only when notification is enabled with zero contacts; when it is
        ' disabled, an empty list is accepted.
        If CurrentNSNContacts.Count = 0 And chkNSNEnable.Checked = True Then
            MessageBox.Show("You must specify at least one user to contact for the New Submission Notification.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            SetSettings()
            ChangeNotSaved()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub btnNSNContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNSNContact.Click

        Cursor.Current = Cursors.WaitCursor
        Dim dialog As New frmSelectContacts
        Dim contacts As DialogResult

        dialog.CurrentSelectedContacts = CurrentNSNContacts
        contacts = dialog.ShowDialog
        ' Any result other than OK keeps the previous list.
        If contacts = DialogResult.OK Then CurrentNSNContacts = dialog.CurrentSelectedContacts
        dialog.Dispose()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub frmConfigNSN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RetrieveSettings()
        SetFormLocation(Me)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        OK()

    End Sub

    Private Sub chkNSNEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNSNEnable.CheckedChanged

        ' Unchecking only disables the panel, and OK still saves the values it holds.
        pnlNSN.Enabled = chkNSNEnable.Checked

    End Sub

End Class
