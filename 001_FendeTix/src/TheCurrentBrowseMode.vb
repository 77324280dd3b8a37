''' <summary>
''' Names seven record categories with fixed Integer codes zero through six.
''' </summary>
Public Enum TheCurrentBrowseMode As Integer
    Products = 0
    Companies = 1
    Users = 2
    Departments = 3
    Locations = 4
    Assets = 5
    KnowledgeBase = 6
End Enum
