''' <summary>
''' Edits the plugin's monitor interval rate in a dialog. Load copies
''' Plugin.Settings.PluginMonitorIntervalRate into txtSyncRate. The up/down control steps that text.
''' OK writes it back and closes with OK, while Cancel closes without writing. Plugin must be set
''' before the form loads, since Load and OK dereference it.
''' </summary>
Public Class frmSettings
    Private varPlugin As DranoTro.Plugins.Receiver.Accounts.PluginReceiver

    Public Property Plugin() As DranoTro.Plugins.Receiver.Accounts.PluginReceiver
        Get
            Return varPlugin
        End Get
        Set(ByVal value As DranoTro.Plugins.Receiver.Accounts.PluginReceiver)
            varPlugin = value
        End Set
    End Property
    ''' <summary>
    ''' Steps the rate by one but never below 1. Blank text becomes 1, and other non-numeric text is
    ''' left as it is. For example, "5" Up gives 6 through VB's implicit numeric conversion.
    ''' </summary>
    Private Sub MagnoUpDown_OnValueChanged(ByVal UpDown As MagnoUp.UpDown) Handles MagnoUpDown.OnValueChanged
        ' Any conversion error is swallowed, which leaves the text unchanged.
        Try
            Select Case UpDown
                Case MagnoUp.UpDown.Up
                    If IsNumeric(txtSyncRate.Text) = True Then
                        txtSyncRate.Text = txtSyncRate.Text + 1
                    Else
                        If txtSyncRate.Text.Trim.Length = 0 Then
                            txtSyncRate.Text = 1
                        End If
                    End If
                Case MagnoUp.UpDown.Down
                    If IsNumeric(txtSyncRate.Text) = True Then
                        ' Anything below 2, such as "0" or "1.5", is clamped to 1.
                        If txtSyncRate.Text >= 2 Then
                            txtSyncRate.Text = txtSyncRate.Text - 1
                        Else
                            txtSyncRate.Text = 1
                        End If
                    Else
                        If txtSyncRate.Text.Trim.Length = 0 Then
                            txtSyncRate.Text = 1
                        End If
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The text is converted implicitly to the setting's type.
        Me.Plugin.Settings.PluginMonitorIntervalRate = txtSyncRate.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtSyncRate.Text = Me.Plugin.Settings.PluginMonitorIntervalRate
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub
End Class
