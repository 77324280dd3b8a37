Imports FendeTix.DranoTro.Components

''' <summary>
''' Sets up an e-mail notification: at the Welcome step its type is chosen, at the later steps the
''' type is given. The subject, body, recipients and whether it is enabled are edited, starting
''' from the stored notification of that type or the defaults. OK stores it in the session's
''' notifications and saves the settings; a rule action's own notification (AutomationAction) is
''' only handed back in CurrentNotification.
''' </summary>
Public Class NotificationSetupWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The notification types that can be set up, in the order the type list shows them.
    ''' </summary>
    Private Shared ReadOnly SetupTypes() As TheNotificationType = {TheNotificationType.WorkOrderSubmission, TheNotificationType.WorkOrderSubmissionReceipt, _
        TheNotificationType.WorkOrderAssignment, TheNotificationType.WorkOrderUpdate, TheNotificationType.WorkOrderCompletion, TheNotificationType.WorkOrderOverdue, _
        TheNotificationType.WorkOrderFollowUp, TheNotificationType.BulletinNotification, TheNotificationType.PasswordRecoveryNotification}

    Friend lblType As New Label
    Friend WithEvents lstType As New ComboBox
    Friend lblDescription As New Label
    Friend chkEnabled As New CheckBox
    Friend lblSubject As New Label
    Friend txtSubject As New TextBox
    Friend lblBody As New Label
    Friend txtBody As New TextBox
    Friend lblRecipients As New Label
    Friend txtRecipients As New TextBox
    Friend WithEvents btnOK As New Button
    Friend btnCancel As New Button

    Private varCurrentStep As TheCurrentStep = TheCurrentStep.Welcome
    Private varCurrentNotificationType As TheNotificationType = TheNotificationType.WorkOrderSubmission
    Private varCurrentNotification As Notification

    Public Sub New()
        MyBase.New()
        lblType.Text = "Notification:"
        lblType.SetBounds(12, 15, 90, 18)
        lstType.DropDownStyle = ComboBoxStyle.DropDownList
        lstType.SetBounds(110, 12, 410, 21)
        For Each NotificationType As TheNotificationType In SetupTypes
            lstType.Items.Add(Notification.GetNotificationName(NotificationType))
        Next
        lblDescription.SetBounds(12, 40, 508, 34)
        chkEnabled.Text = "Send this notification"
        chkEnabled.SetBounds(12, 76, 300, 20)
        lblSubject.Text = "Subject:"
        lblSubject.SetBounds(12, 105, 90, 18)
        txtSubject.SetBounds(110, 102, 410, 21)
        lblBody.Text = "Message:"
        lblBody.SetBounds(12, 131, 90, 18)
        txtBody.Multiline = True
        txtBody.ScrollBars = ScrollBars.Vertical
        txtBody.SetBounds(110, 128, 410, 170)
        lblRecipients.Text = "Also send to:"
        lblRecipients.SetBounds(12, 309, 90, 18)
        txtRecipients.SetBounds(110, 306, 410, 21)
        btnOK.Text = "&OK"
        btnOK.Location = New System.Drawing.Point(364, 340)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New System.Drawing.Point(445, 340)
        Me.CancelButton = btnCancel
        Me.ClientSize = New System.Drawing.Size(532, 375)
        Me.Controls.AddRange(New Control() {lblType, lstType, lblDescription, chkEnabled, lblSubject, txtSubject, lblBody, txtBody, lblRecipients, txtRecipients, btnOK, btnCancel})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Notification Setup"
    End Sub

    Public Property CurrentStep() As TheCurrentStep
        Get
            Return varCurrentStep
        End Get
        Set(ByVal Value As TheCurrentStep)
            varCurrentStep = Value
        End Set
    End Property

    Public Property CurrentNotificationType() As TheNotificationType
        Get
            Return varCurrentNotificationType
        End Get
        Set(ByVal Value As TheNotificationType)
            varCurrentNotificationType = Value
        End Set
    End Property

    ''' <summary>
    ''' Set before showing to edit a given notification; after OK, the notification as edited.
    ''' </summary>
    Public Property CurrentNotification() As Notification
        Get
            Return varCurrentNotification
        End Get
        Set(ByVal Value As Notification)
            varCurrentNotification = Value
        End Set
    End Property

    Private Sub NotificationSetupWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the Welcome step lets the type be chosen.
        lstType.Enabled = (varCurrentStep = TheCurrentStep.Welcome)
        Dim Index As Integer = Array.IndexOf(SetupTypes, varCurrentNotificationType)
        If Index > -1 Then
            lstType.SelectedIndex = Index
        Else
            lstType.Visible = False
            lblType.Visible = False
            ShowNotification(varCurrentNotificationType)
        End If
    End Sub

    Private Sub lstType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstType.SelectedIndexChanged
        varCurrentNotificationType = SetupTypes(lstType.SelectedIndex)
        ShowNotification(varCurrentNotificationType)
    End Sub

    Private Sub ShowNotification(ByVal NotificationType As TheNotificationType)
        Dim Shown As Notification = varCurrentNotification
        If Shown Is Nothing Then Shown = DranoTro.Session.Server.CurrentSession.Notifications.Item(NotificationType)
        lblDescription.Text = Notification.GetNotificationDescription(NotificationType)
        If Shown Is Nothing Then
            chkEnabled.Checked = True
            txtSubject.Text = Notification.GetDefaultSubjectLine(NotificationType)
            txtBody.Text = Notification.GetDefaultBodyLine(NotificationType)
            txtRecipients.Text = ""
        Else
            chkEnabled.Checked = Shown.NotificationEnabled Or NotificationType = TheNotificationType.AutomationAction
            txtSubject.Text = Shown.NotificationSubject
            txtBody.Text = Shown.NotificationBody
            Dim Recipients As New List(Of String)
            If Shown.NotificationRecipients IsNot Nothing Then
                For Each Recipient As Object In Shown.NotificationRecipients
                    Recipients.Add(CStr(Recipient))
                Next
            End If
            txtRecipients.Text = String.Join(", ", Recipients)
        End If
        ' A rule action's notification goes to the people the rule names, and is always sent.
        chkEnabled.Visible = (NotificationType <> TheNotificationType.AutomationAction)
        lblRecipients.Visible = chkEnabled.Visible
        txtRecipients.Visible = chkEnabled.Visible
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Edited As New Notification
        Edited.NotificationType = varCurrentNotificationType
        Edited.NotificationEnabled = chkEnabled.Checked
        Edited.NotificationSubject = txtSubject.Text
        Edited.NotificationBody = txtBody.Text
        Edited.NotificationRecipients = New ArrayList
        For Each Recipient As String In txtRecipients.Text.Split(","c)
            If Recipient.Trim <> "" Then Edited.NotificationRecipients.Add(Recipient.Trim)
        Next
        varCurrentNotification = Edited

        If varCurrentNotificationType <> TheNotificationType.AutomationAction Then
            Dim Notifications As NotificationCollection = DranoTro.Session.Server.CurrentSession.Notifications
            Notifications.Remove(varCurrentNotificationType)
            Notifications.Add(Edited)
            DranoTro.Session.Server.CurrentSession.Notifications = Notifications
            SettingsManagement.Settings_SaveNow()
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
