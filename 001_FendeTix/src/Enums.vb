''' <summary>
''' Named integer modes for the side bar, field types, status display and list view contents, each
''' member given an explicit value.
''' </summary>
Public Enum TheCurrentSideBarMode
    None = 0
    AssetSelect = 1
    WorkOrderItemSelect = 2
End Enum

Public Enum TheFieldDataType

    Text = 0
    [Date] = 1

End Enum

Public Enum TheStatusRenderMode

    Progress = 0
    [Error] = 1
    None = 2
    Search = 3

End Enum
Public Enum TheListViewCollectionMode
    Management_Users = 0
    Management_WorkOrders = 1
    Management_Archive = 2
    Management_RecycleBin = 3
    ''' <summary>
    ''' No member uses value 4.
    ''' </summary>
    Management_None = 5
    Management_Search = 6
    Management_Companies = 7
    Management_KnowledgeBase = 8
End Enum
