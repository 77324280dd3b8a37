' Describes one notification as a bag of settable properties: subject, body, type, enabled flag
' and recipient list. The type is kept as an Integer so NotificationCollection can match it
' against TheNotificationType ordinals.
Namespace UpgradedMembers
<Serializable()> Public Class Notification
    Private varNotificationSubject As String
    Private varNotificationBody As String
    ''' <summary>
    ''' Holds a TheNotificationType ordinal, e.g. 1 for WorkOrderCompletion.
    ''' </summary>
    Private varNotificationType As Integer
    ''' <summary>
    ''' Starts disabled, so a new notification is off until it is switched on.
    ''' </summary>
    Private varNotificationEnabled As Boolean = False
    ''' <summary>
    ''' Begins as an empty list, so recipients can be added without a null check unless a caller
    ''' assigns Nothing.
    ''' </summary>
    Private varNotificationRecipients As New ArrayList
    Public Property NotificationSubject() As String
        Get
            Return varNotificationSubject
        End Get
        Set(ByVal Value As String)
            varNotificationSubject = Value
        End Set
    End Property
    Public Property NotificationBody() As String
        Get
            Return varNotificationBody
        End Get
        Set(ByVal Value As String)
            varNotificationBody = Value
        End Set
    End Property
    Public Property NotificationType() As Integer
        Get
            Return varNotificationType
        End Get
        Set(ByVal Value As Integer)
            varNotificationType = Value
        End Set
    End Property
    Public Property NotificationEnabled() As Boolean
        Get
            Return varNotificationEnabled
        End Get
        Set(ByVal Value As Boolean)
            varNotificationEnabled = Value
        End Set
    End Property
    Public Property NotificationRecipients() As ArrayList
        Get
            Return varNotificationRecipients
        End Get
        Set(ByVal Value As ArrayList)
            varNotificationRecipients = Value
        End Set
    End Property
End Class
End Namespace
