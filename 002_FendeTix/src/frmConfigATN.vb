' Edits the automatic technician notification settings kept on Collection. Load copies them into
' the controls, OK writes them back and closes, and Cancel closes without writing. The body is
' decoded on load and encoded on save, while the subject is stored as typed. Two checkboxes gate
' the controls that depend on them.
Imports FendeTix.DranoTro.Organization.modOrganization

Public Class frmConfigATN
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub chkARNEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkARNEnable.CheckedChanged
        ' The subject and body fields sit in pnlARN, so they can only be edited while notification
        ' is enabled.
        pnlARN.Enabled = chkARNEnable.Checked

    End Sub

    Private Sub frmConfigARN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The body is stored encoded, and btnOK_Click applies EncodeString to reverse this.
        txtARNBody.Text = DecodeString(Collection.Settings_AutomaticTechnicianNotificationBody)
        txtARNSubject.Text = Collection.Settings_AutomaticTechnicianNotificationSubject
        chkARNEnable.Checked = Collection.Settings_AutomaticTechnicianNotificationEnabled

        chkNotifyTechUpdate.Checked = Collection.Settings_AutomaticTechnicianNotificationUpdate

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Collection.Settings_AutomaticTechnicianNotificationUpdate = chkNotifyTechUpdate.Checked
        Collection.Settings_AutomaticTechnicianNotificationEnabled = chkARNEnable.Checked
        Collection.Settings_AutomaticTechnicianNotificationBody = EncodeString(txtARNBody.Text)
        Collection.Settings_AutomaticTechnicianNotificationSubject = txtARNSubject.Text

        ' Settings are already written to Collection at this point, so closing saves nothing
        ' further.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click

        Cursor.Current = Cursors.WaitCursor
        ' Opens the update configuration dialog only while chkNotifyTechUpdate is checked.
        If btnSettings.Enabled Then
            Using scc As New frmConfigATNUpdate 'configuration
                scc.ShowDialog()
            End Using
        End If
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub chkNotifyTechUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNotifyTechUpdate.CheckedChanged
        btnSettings.Enabled = chkNotifyTechUpdate.Checked
    End Sub
End Class
