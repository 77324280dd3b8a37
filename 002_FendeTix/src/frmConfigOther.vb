''' <summary>
''' Shows and edits the work-order follow-up settings of the current server session. Load copies the
''' enable flag and day count into the form, OK writes them back and closes, and Cancel closes
''' without writing. The customize button opens the notification wizard at its customize step and
''' then refreshes the checkbox from the session's notification state.
''' </summary>
Public Class frmConfigOther

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		' The flag is stored before the days are parsed, so a rejected day count still leaves the
		' new flag in the session.
		DranoTro.Session.Server.CurrentSession.Settings_FollowUp_Enable = Me.chkFollowUp.Checked
		Try
			' CInt rounds text such as "7.6" to 8; non-numeric text or a value outside the Integer
			' range is caught below and keeps the form open.
			DranoTro.Session.Server.CurrentSession.Settings_FollowUp_Days = CInt(Me.txtFollowUp.Text)
		Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			System.Windows.Forms.MessageBox.Show("Please enter a number of days.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Me.txtFollowUp.Focus()
			Exit Sub
		End Try

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Me.Close()
	End Sub

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

		FendeTix.dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

	End Sub


	Private Sub frmConfigOther_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		Me.chkFollowUp.Checked = DranoTro.Session.Server.CurrentSession.Settings_FollowUp_Enable
		Me.txtFollowUp.Text = DranoTro.Session.Server.CurrentSession.Settings_FollowUp_Days


		FendeTix.dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub btnFollowUpCustomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFollowUpCustomize.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		Using Setup As New FendeTix.NotificationSetupWizard

		Setup.CurrentNotificationType = TheNotificationType.WorkOrderFollowUp
		Setup.CurrentStep = TheCurrentStep.Customize
		Setup.ShowDialog()
		End Using

		' Reading the notification state can change Checked, which raises CheckedChanged and
		' updates the panel.
		Me.chkFollowUp.Checked = DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(TheNotificationType.WorkOrderFollowUp)

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	Private Sub chkFollowUp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFollowUp.CheckedChanged
		' The days box inside the panel stays editable only while follow-up is checked.
		Me.pnlFollowUp.Enabled = Me.chkFollowUp.Checked
	End Sub
End Class
