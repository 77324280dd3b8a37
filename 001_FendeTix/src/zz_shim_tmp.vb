Public Enum TheCurrentMode
 Add
 Edit
 EditMode = Edit
 Save
 Close
 AddMode = Add
 Edit_Mode = Edit
 Selection
 Link
 Create
 Add_Mode = Add
 ViewMode
 Search_for_object
 SearchOnly
 OpenObject
 OpenItem
 Open
 Lookup
 LinkMode
 EditProperties
 Attach_to_object
 AddItem
End Enum
Public Class ctrlSeparator : Inherits UserControl : End Class
Public Class ctrlSeparator_Standard : Inherits UserControl : End Class
Public Class ctrlVerticalSeparator : Inherits UserControl : End Class
Public Class NotifyIcon
 Inherits System.ComponentModel.Component
 Public Enum EBalloonIcon : Info : ICON_INFO : [Error] : End Enum
 Public Event BalloonClick(ByVal sender As Object)
 Public Property ContextMenu As ContextMenu
 Public Property Visible As Boolean
 Public Property Icon As Icon
 Public Sub ShowBalloon(ByVal i As EBalloonIcon, ByVal t As String, ByVal ti As String, ByVal ms As Integer)
 End Sub
End Class
