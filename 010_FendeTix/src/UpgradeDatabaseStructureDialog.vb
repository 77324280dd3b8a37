' A dialog that runs a database upgrade as soon as it loads and shows its progress. Load reads the
' saved configuration and starts DatabaseManagement.UpgradeDatabase. Status events come back
' through the OnCreationStatusUpdated handler, which marshals them to the form's thread to update
' the progress bar and label. Complete sets DialogResult to OK, Error shows a message and sets
' Abort, and closing in any state other than Complete cancels the running operations.
Imports FendeTix.DranoTro.Components.Data

Public Class UpgradeDatabaseStructureDialog
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Methods "
    Public Delegate Sub CreateDatabase_UpdateStatus_Delegate(ByVal CreationStatus As DatabaseManagement.CreationStatus, ByVal StatusMessage As String, ByVal PercentComplete As Integer)
    Public Delegate Sub ShowUpgradeNotes_Delegate()

    Private Sub CreateDatabase_UpdateStatus(ByVal CreationStatus As FendeTix.DranoTro.Components.Data.DatabaseManagement.CreationStatus, ByVal StatusMessage As String, ByVal PercentComplete As Integer)
        ' ProgressBar.Value throws if PercentComplete lies outside the bar's Minimum to Maximum
        ' range, 0 to 100 by default.
        progCreation.Value = PercentComplete
        lblCreationStatus.Text = StatusMessage

        ' Recorded before the Select so the Closing handler sees the latest status, since setting
        ' DialogResult below closes the form and raises Closing.
        varCreationStatus = CreationStatus
        Select Case CreationStatus
            Case DatabaseManagement.CreationStatus.Creating

            Case DatabaseManagement.CreationStatus.DatabaseExists

            Case DatabaseManagement.CreationStatus.Error
                MessageBox.Show(StatusMessage & vbCrLf & vbCrLf & "Please run the Database Configuration Dialog under DranoTro Server Tools in the Windows Start menu.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                DialogResult = System.Windows.Forms.DialogResult.Abort

            Case DatabaseManagement.CreationStatus.Complete
                DialogResult = System.Windows.Forms.DialogResult.OK

            Case DatabaseManagement.CreationStatus.UpgradeNodes

        End Select
    End Sub

    Private Sub ShowUpgradeNotes()

    End Sub
#End Region

#Region " Form Events ... "

#Region " Form Events "
    Private Sub UpgradeDatabaseStructureDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initalize the form...
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        'Load database configuration...
        DatabaseManagement.ConfigurationLoad()
        DatabaseManagement.UpgradeDatabase()

        lblDescription.Text = lblDescription.Text.Replace("[VERSION]", Application.ProductVersion)
    End Sub
#End Region

#Region " UpgradeDatabaseStructureDialog_Closing "
    Private Sub UpgradeDatabaseStructureDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' After Error the status is not Complete, so an aborted upgrade also calls
        ' CancelOperations on close.
        If varCreationStatus <> DatabaseManagement.CreationStatus.Complete Then DatabaseManagement.CancelOperations()
    End Sub
#End Region

#End Region

#Region " Database Management "
    Private varCreationStatus As DatabaseManagement.CreationStatus
    Private Sub DatabaseManagement_OnCreationStatusUpdated(ByVal CreationStatus As FendeTix.DranoTro.Components.Data.DatabaseManagement.CreationStatus, ByVal StatusMessage As String, ByVal PercentComplete As Integer) Handles DatabaseManagement.OnCreationStatusUpdated
        ' Invoke runs the update on the form's thread and blocks the caller until it finishes, so
        ' the controls are touched only on the thread that created them, whichever thread raised
        ' the event.
        Me.Invoke(New CreateDatabase_UpdateStatus_Delegate(AddressOf CreateDatabase_UpdateStatus), CreationStatus, StatusMessage, PercentComplete)
    End Sub
#End Region
End Class
