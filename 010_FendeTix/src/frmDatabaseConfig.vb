''' <summary>
''' Hosts a DatabaseConfiguration control in a dialog and re-raises its repair and backup requests
''' as this form's own events, while its settings-changed event is received and ignored.
''' </summary>
Public Class frmDatabaseConfig

    Public Sub ShowSetupWizard()
        Me.DatabaseConfiguration.ShowSetupWizard(frmDatabaseWizard.TheCurrentMode.None, TheCurrentStep.None)
    End Sub

    Private Sub frmDatabaseConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close always returns OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
    Private Sub DatabaseConfiguration_OnSettingsChanged() Handles DatabaseConfiguration.OnSettingsChanged
    End Sub
    ''' <summary>
    ''' Callers subscribe to these events on the form rather than on the inner control.
    ''' </summary>
    Public Event OnRepairRaised()
    Private Sub DatabaseConfiguration_OnRepairRaised() Handles DatabaseConfiguration.OnRepairRaised
        RaiseEvent OnRepairRaised()
    End Sub
    Public Event OnBackupRaised()
    Private Sub DatabaseConfiguration_OnBackupRaised() Handles DatabaseConfiguration.OnBackupRaised
        RaiseEvent OnBackupRaised()
    End Sub


End Class
