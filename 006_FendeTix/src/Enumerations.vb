' Enumerations of the web client that no other part names.

''' <summary>The lookups ctrlField opens; ItemLookup reads the number as the search to run.</summary>
Public Enum Lookups
    Item = TheCurrentReportType.SearchWorkOrder
    Asset = TheCurrentReportType.SearchAsset
    Technicians = TheCurrentReportType.SearchUser
    UserAccount = TheCurrentReportType.SearchRequester
End Enum
