' A WinForms user control that lists notifications in a grouped list box: enabled automated
' notifications appear as running entries under one header, and event-triggered notifications
' appear as fixed entries under a second header. Each refresh rebuilds the list from scratch, with
' RenderRunningNotifications calling RenderGroupHeaders and then checking every notification type
' held in the session. The setup and configure actions open NotificationSetupWizard at different
' starting steps and, on OK, re-render with the wizard's resulting type selected. The disable
' action clears the enabled flag on matching session notifications, saves the settings and
' re-renders. Selection handling enables the configure and disable buttons only while a real entry
' is selected.
Imports FendeTix.DranoTro.Components

Public Class ConfigureNotificationsManagementControl

#Region " Constructors & Destructors "

#End Region

#Region " Custom Procedures "

    ''' <summary>
    ''' Builds the fixed skeleton of two headers, two blank 16x16 spacer rows and three
    ''' event-triggered entries whose Tag holds their notification type. The create-new panel starts
    ''' visible and is hidden later if any automated notification is running.
    ''' </summary>
    Public Sub RenderGroupHeaders()
        pnlCreateNew.Visible = True
        lstNotifications.Items.Clear()
        lstNotifications.Items.Add(New MagnoListBoxItem("Automated Notifications", True))
        ' Spacer rows have empty Text, so the selection handler refuses to keep them selected.
        lstNotifications.Items.Add(New MagnoListBoxItem("", Nothing, New Bitmap(16, 16), False))
        lstNotifications.Items.Add(New MagnoListBoxItem("", Nothing, New Bitmap(16, 16), False))

        lstNotifications.Items.Add(New MagnoListBoxItem("Event-Triggered or Manual Notifications", True))
        lstNotifications.Items.Add(New MagnoListBoxItem("Password Recovery Notification", TheNotificationType.PasswordRecoveryNotification))

        lstNotifications.Items.Add(New MagnoListBoxItem("Bulletin Notification", TheNotificationType.BulletinNotification))
        lstNotifications.Items.Add(New MagnoListBoxItem("Rule Notification", TheNotificationType.RuleNotification))
    End Sub

    ''' <summary>
    ''' When no argument is given, SelectedNotificationType is the enum's zero value, so an item is
    ''' only selected if a running notification's type equals that value.
    ''' </summary>
    Public Sub RenderRunningNotifications(Optional ByVal SelectedNotificationType As TheNotificationType = Nothing)
        lstNotifications.Items.Clear()
        RenderGroupHeaders()


        lstNotifications.BeginUpdate()

        ' Walks every value of the enum and looks each one up in the session; a type with no
        ' stored notification gives Nothing and is skipped.
        For Each o As TheNotificationType In [Enum].GetValues(GetType(TheNotificationType))
            Dim CurrentNotification As Notification = Data.DataManagement.Session.Notifications.Item(o)
            If Not CurrentNotification Is Nothing Then
                If CurrentNotification.NotificationEnabled And Notification.IsAutomatedNotification(CurrentNotification.NotificationType) Then
                    Dim Item As New MagnoListBoxItem(Notification.GetNotificationName(CurrentNotification.NotificationType) & " (Running)", CurrentNotification.NotificationType)
                    ' AutomationAction and RuleNotification are both shown under the single label
                    ' "Automation Notification" in place of their own running name.
                    If CurrentNotification.NotificationType = TheNotificationType.AutomationAction Or CurrentNotification.NotificationType = TheNotificationType.RuleNotification Then
                        Item.Text = "Automation Notification"
                    End If
                    lstNotifications.AddToGroupHeader("Automated Notifications", Item)
                    ' One running automated notification is enough to hide the create-new panel.
                    pnlCreateNew.Visible = False
                    If CurrentNotification.NotificationType = SelectedNotificationType Then
                        lstNotifications.SelectedItem = Item
                    End If
                End If
            End If
        Next

        lstNotifications.EndUpdate()
        ' Lets the list repaint before the caller continues.
        Application.DoEvents()
    End Sub

#End Region

#Region " Event Procedures "

    Private Sub ConfigureNotificationsManagementControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skips session access while the control is hosted in the designer.
        If Me.DesignMode = False Then
            RenderRunningNotifications()
        End If
        ' Nothing is selected yet, so both actions stay disabled until a real entry is picked.
        btnNotificationConfig.Enabled = False
        btnNotificationDisable.Enabled = False
    End Sub

    Private Sub btnNotificationSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotificationSetup.Click
        Cursor.Current = Cursors.WaitCursor
        Dim f As New NotificationSetupWizard
        ' Starting at the Welcome step lets the user pick a new notification to set up.
        f.CurrentStep = TheCurrentStep.Welcome
        Dim rDialog As DialogResult = f.ShowDialog()
        If rDialog = Windows.Forms.DialogResult.OK Then
            RenderRunningNotifications(f.CurrentNotification.NotificationType)
        End If
        f.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstNotifications_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNotifications.DoubleClick
        ' A double-click acts the same as pressing Configure on the current selection.
        btnNotificationConfig_Click(sender, e)
    End Sub

    Private Sub lstNotifications_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNotifications.SelectedIndexChanged
        If lstNotifications.SelectedIndex = -1 Then
            btnNotificationConfig.Enabled = False
            btnNotificationDisable.Enabled = False
        Else
            Dim item As MagnoListBoxItem = lstNotifications.ConvertToMagnoListBoxItem(lstNotifications.SelectedItem)
            ' Headers and blank spacer rows are not valid choices, so the selection is cleared
            ' rather than enabling the buttons.
            If item.Text = "" Or item.IsGroupHeader Then
                lstNotifications.SelectedIndex = -1
            Else
                btnNotificationConfig.Enabled = True
                btnNotificationDisable.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnNotificationConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotificationConfig.Click
        Cursor.Current = Cursors.WaitCursor
        If lstNotifications.SelectedIndex > -1 Then
            Dim item As MagnoListBoxItem = lstNotifications.ConvertToMagnoListBoxItem(lstNotifications.SelectedItem)

            Dim f As New NotificationSetupWizard
            ' The item's Tag carries the notification type set when the list was built, and the
            ' wizard opens directly at that type's instructions.
            f.CurrentNotificationType = CType(item.Tag, TheNotificationType)
            f.CurrentStep = TheCurrentStep.InstructionsOfCurrentNotification
            Dim rDialog As DialogResult = f.ShowDialog()
            If rDialog = Windows.Forms.DialogResult.OK Then
                RenderRunningNotifications(f.CurrentNotification.NotificationType)
            End If
            f.Dispose()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnNotificationDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotificationDisable.Click
        Cursor.Current = Cursors.WaitCursor

        If lstNotifications.SelectedIndex > -1 Then
            If MessageBox.Show("Are you sure you would like to disable the selected notification?  If in the future you would like to re-enable the selected notification, simply click Setup and follow the onscreen instructions.", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                Dim item As MagnoListBoxItem = lstNotifications.ConvertToMagnoListBoxItem(lstNotifications.SelectedItem)
                ' Every session notification whose type equals the item's Tag is disabled, so
                ' several entries of one type are all turned off.
                For Each Notification As Notification In Data.DataManagement.Session.Notifications.Items
                    If Notification.NotificationType = item.Tag Then
                        Notification.NotificationEnabled = False
                    End If
                Next

                ' Settings are saved before the list is rebuilt, and the rebuild passes no
                ' selection, so nothing stays highlighted afterwards.
                SettingsManagement.Settings_SaveNow()
                RenderRunningNotifications()
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Behaves the same as the Setup button, starting a fresh wizard at the Welcome step.
    ''' </summary>
    Private Sub lblSetup_LinkClicked(ByVal Sender As Object) Handles lblSetup.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim f As New NotificationSetupWizard
        f.CurrentStep = TheCurrentStep.Welcome
        Dim rDialog As DialogResult = f.ShowDialog()
        If rDialog = Windows.Forms.DialogResult.OK Then
            RenderRunningNotifications(f.CurrentNotification.NotificationType)
        End If
        f.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
