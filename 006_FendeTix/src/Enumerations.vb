' Enumerations of the web client that no other part names.

''' <summary>How a form is opened: a new item (SingleView for work orders, Create for accounts) or an existing one.</summary>
Public Enum TheCurrentMode
    Create
    Edit
    SingleView
End Enum

''' <summary>The server's user types (Staff 0, Admin 1, Tech 2, Client 3, as ObjectParent.SetValueOK reads them).</summary>
Public Enum TheDTUserType
    Staff
    Admin
    Support
    Client
End Enum

Public Enum UserTypes
    Staff
    Administrator
    Technician
    Client
End Enum

''' <summary>The lookups ctrlField opens; ItemLookup reads the number as the search to run.</summary>
Public Enum Lookups
    Item = TheCurrentReportType.SearchWorkOrder
    Asset = TheCurrentReportType.SearchAsset
    Technicians = TheCurrentReportType.SearchUser
    UserAccount = TheCurrentReportType.SearchRequester
End Enum
