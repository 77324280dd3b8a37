' Holds per-folder access entries and a collection of notifications keyed by notification type. A
' FolderPermissionEntry grants every right by default and carries a Type that the folder
' collection filters on. NotificationCollection wraps a private ArrayList. Lookups scan it
' linearly and return the first Notification whose Integer type equals the requested
' TheNotificationType, so later duplicates of a type are never reached by type.
Imports System.Collections
Imports System.Xml.Serialization

Namespace UpgradedMembers
<Serializable()> Public Class FolderPermissionEntry
    ''' <summary>
    ''' All rights start True, so a new entry grants full access until changed; Type is the key used
    ''' by GenerateFolderPermissionEntries.
    ''' </summary>
    Public Type As TheObjectType = TheObjectType.User
    Public ViewInHierarchy As Boolean = True
    Public User As String = ""
    Public Read As Boolean = True
    Public Write As Boolean = True
    Public Modify As Boolean = True
    Public Delete As Boolean = True
    Public ListContents As Boolean = True
End Class


<Serializable(), XmlInclude(GetType(Notification))> Public Class NotificationCollection
    Private varNotifications As New ArrayList
    Default ReadOnly Property Item(ByVal NotificationType As TheNotificationType) As Notification
        Get
            Dim Entry As Notification
            For Each Entry In varNotifications
                ' Compares the Notification's Integer type to the enum's ordinal; returns Nothing
                ' when no entry has that type.
                If Entry.NotificationType = NotificationType Then Return Entry
            Next
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Returns the live list, not a copy, so the serializer and callers read and replace the same
    ''' storage.
    ''' </summary>
    Public Property Items() As ArrayList
        Get
            Return varNotifications
        End Get
        Set(ByVal Value As ArrayList)
            varNotifications = Value
        End Set
    End Property
    Public ReadOnly Property IsEnabled(ByVal NotificationType As TheNotificationType) As Boolean
        Get
            Dim Item As Notification
            For Each Item In varNotifications
                ' A missing type counts as disabled, the same as an entry whose
                ' NotificationEnabled is False.
                If Item.NotificationType = NotificationType Then Return Item.NotificationEnabled
            Next
            Return False
        End Get
    End Property

    Public Function Add(ByVal Notification As Notification) As Integer
        Return varNotifications.Add(Notification)
    End Function
    Public Sub Remove(ByVal Notification As Notification)
        varNotifications.Remove(Notification)
    End Sub
    Public Sub Remove(ByVal NotificationType As TheNotificationType)
        ' Removes only the first entry of that type; with no match the indexer gives Nothing and
        ' ArrayList.Remove finds nothing to drop.
        varNotifications.Remove(Me(NotificationType))
    End Sub
End Class

End Namespace
