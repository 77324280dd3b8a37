' Lists the notification kinds; their implicit ordinals from 0 are what
' Notification.NotificationType stores.
Imports System.Web.HttpServerUtility
Imports System.Web

Namespace UpgradedMembers

<Serializable()> _
Public Enum TheNotificationType
    WorkOrderAssignment
    WorkOrderCompletion
    WorkOrderOverdue
    WorkOrderSubmission
    WorkOrderFollowUp
    WorkOrderSubmissionReceipt
    WorkOrderUpdate
    PasswordRecoveryNotification
    BulletinNotification
    RuleNotification
End Enum

End Namespace
