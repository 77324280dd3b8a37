' Lets the user choose one rule action type and give its value, either building a new action or
' editing one handed in through CurrentAction before the form is shown. The list's selected index
' decides the description text, whether the value panel is enabled, and which lookup dialog fills
' the read-only value box. On confirm, the type and value are written into CurrentAction and the
' dialog closes with OK, so the caller reads the result from CurrentAction. Notification subject
' and body are edited through a separate wizard and stored on CurrentAction as soon as that wizard
' returns OK.
Imports FendeTix.DranoTro

Partial Public Class frmAutomationActionCreate

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Setting the index here fires the selection handler, so the description and panel state
        ' match the first action type before the form appears.
        lstActionTypes.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Starts as a fresh action, so create mode always has an object to fill even if the caller
    ''' never sets CurrentAction.
    ''' </summary>
    Private xCurrentAction As New FendeTix.DranoTro.Components.RuleAction
    ''' <summary>
    ''' Only the property setter turns this on, and Load uses it to tell edit mode from create mode.
    ''' </summary>
    Private xCurrentActionAssigned As Boolean = False
    Public Property CurrentAction() As FendeTix.DranoTro.Components.RuleAction
        Get
            Return xCurrentAction
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.RuleAction)
            xCurrentAction = Value
            xCurrentActionAssigned = True
        End Set
    End Property


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Leaves CurrentAction's type and value unchanged, although notification text saved
        ' through the link stays on it.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub lstActionTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstActionTypes.SelectedIndexChanged

        ' Every change of type clears the value, because a field name, folder path or notification
        ' setting from one type means nothing to another.
        txtValue.Text = ""
        lnkCustomNotification.Visible = False

        ' List positions are compared directly with TheAutomationAction values, so the list items
        ' must stay in the same order as that enum.
        Select Case Me.lstActionTypes.SelectedIndex

            Case TheAutomationAction.Delete ' deleting an item
                lblDescription.Text = "The item will be deleted."
                pnlControl.Enabled = False

            Case TheAutomationAction.ModifyValue ' modifying an item
                lblDescription.Text = "Specify the field to modify below:"
                pnlControl.Enabled = True
                ' The value box is read-only, so it can only be filled through the lookup button.
                txtValue.ReadOnly = True

            Case TheAutomationAction.ChangePath ' moving
                lblDescription.Text = "Specify the folder to move to below:"
                pnlControl.Enabled = True
                txtValue.ReadOnly = True

            Case TheAutomationAction.CreateNotification ' sending a notification
                lblDescription.Text = "Specify the notification settings below:"
                pnlControl.Enabled = True
                txtValue.ReadOnly = True
                lnkCustomNotification.Visible = True

        End Select


    End Sub

    Private Sub btnAutomationAddAction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Edit mode needs both an explicit assignment and a non-null action; assigning Nothing
        ' leaves the dialog in create mode.
        If xCurrentActionAssigned AndAlso Me.CurrentAction Is Nothing = False Then

            ' populate the current values
            lstActionTypes.SelectedIndex = Me.CurrentAction.ActionType
            ' This must come after the index is set, because the selection handler clears
            ' txtValue.
            txtValue.Text = Me.CurrentAction.ActionValueInformation

            ' change the appearance of the dialog
            btnActionCreate.Text = "M&odify Action"
            lblHeader.Text = "Edit Action"
            Me.Text = "Modify Rule Action"

        End If


        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click

        ' let's see what we are lookin' up!

        Select Case lstActionTypes.SelectedIndex

            Case TheAutomationAction.Delete ' deleting the item, not necessary

            Case TheAutomationAction.ModifyValue ' modifying the item..
                Dim acf As New frmAutomationChangeField
                ' The current value is passed in so the field dialog opens on the existing choice,
                ' and it is replaced only when that dialog returns OK.
                acf.CurrentReturnValue = txtValue.Text
                Dim rtn As DialogResult = acf.ShowDialog()

                If rtn = DialogResult.OK Then

                    'put the field name into the text box
                    txtValue.Text = acf.CurrentReturnValue

                End If
                acf.Dispose()

            Case TheAutomationAction.ChangePath ' moving to folder

                ' Unlike the other lookups, the folder browser is not given the current path.
                Dim frmLookup As New frmBrowse
                Dim rtn As DialogResult = frmLookup.ShowDialog()
                If rtn = DialogResult.OK Then

                    ' put the path into the text box
                    txtValue.Text = frmLookup.ReturnDirectory

                End If
                frmLookup.Dispose()

            Case TheAutomationAction.CreateNotification ' sending a notification

                Dim acf As New frmAutomationNotification
                acf.CurrentReturnValue = txtValue.Text
                Dim rtn As DialogResult = acf.ShowDialog()

                If rtn = DialogResult.OK Then

                    'put the field name into the text box
                    txtValue.Text = acf.CurrentReturnValue

                End If
                acf.Dispose()

        End Select

    End Sub

    Private Sub btnActionCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActionCreate.Click

        If lstActionTypes.SelectedIndex = -1 Then

            MessageBox.Show("Please specify an action type.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        ElseIf txtValue.Text = "" And lstActionTypes.SelectedIndex <> TheAutomationAction.Delete Then

            ' The value is required for every type except Delete; for example, Delete with an
            ' empty box gets through, but a move with an empty box stops here.
            MessageBox.Show("Please specify a value for this action.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        ' get the selected action type
        CurrentAction.ActionType = CType(lstActionTypes.SelectedIndex, TheAutomationAction)

        ' get the value information
        CurrentAction.ActionValueInformation = txtValue.Text

        ' Setting DialogResult closes the modal form and reports success to the caller.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub lnkCustomNotification_LinkClicked(ByVal sender As Object) Handles lnkCustomNotification.LinkClicked
        ' modify the notification for this action


        Cursor.Current = Cursors.WaitCursor
        Dim frm As New NotificationSetupWizard
        Dim nt As New DranoTro.Components.Notification

        ' populate the current values
        If CurrentAction.ActionNotificationBody = Nothing Then

            ' With no stored body, both body and subject start from the defaults for automation
            ' actions, even if a subject had been stored before.
            nt.NotificationBody = FendeTix.DranoTro.Components.Notification.GetDefaultBodyLine(TheNotificationType.AutomationAction)
            nt.NotificationSubject = FendeTix.DranoTro.Components.Notification.GetDefaultSubjectLine(TheNotificationType.AutomationAction)

        Else

            nt.NotificationBody = CurrentAction.ActionNotificationBody
            nt.NotificationSubject = CurrentAction.ActionNotificationSubject

        End If

        ' set it up
        frm.CurrentNotification = nt
        ' Opens the wizard at the automation step rather than at its first step.
        frm.CurrentStep = TheCurrentStep.AutomationSchedule
        frm.CurrentNotificationType = TheNotificationType.AutomationAction
        nt.NotificationType = TheNotificationType.AutomationAction

        ' show it
        Dim rtn As DialogResult = frm.ShowDialog()

        ' save the results if selected
        If rtn = DialogResult.OK Then


            ' store the notification

            CurrentAction.ActionNotificationBody = frm.CurrentNotification.NotificationBody
            ' Changes are stored only on OK, and are written straight to CurrentAction without
            ' waiting for the create or modify button.
            CurrentAction.ActionNotificationSubject = frm.CurrentNotification.NotificationSubject

        End If
        frm.Dispose()

        ' Restores the pointer that was switched to a wait cursor while the wizard was prepared.
        Cursor.Current = Cursors.Default

    End Sub


End Class
