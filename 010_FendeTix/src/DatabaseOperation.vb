''' <summary>
''' Outcome codes for a database action; Failed is 0, Successful 1, InvalidPassword 2.
''' </summary>
Public Enum DatabaseOperation
    Failed = 0
    Successful
    InvalidPassword
End Enum
