' Enumerations of the desktop client, with the members their callers use.

''' <summary>
''' The left pane's mode: the item or folder tasks (None), the search (Search) or the folder tree
''' (Folder).
''' </summary>
Public Enum TheCurrentManagementMode
    None
    Search
    Folder
End Enum

Public Enum TheManagementMode
    Browse = 0
End Enum

Public Enum TheOperationMode
    Delete
    PermanentDelete
    DeleteWorkOrder
    DeleteUser
    DeleteCompany
    DeleteArticle
    DeleteAsset
    CopyItem
    MoveItem
    ' A cut is pasted as a move.
    CutItem = MoveItem
    Restore
    ImportWorkOrder
    MassOpration_Import
    ChangeUserPermissions
End Enum

Public Enum TheConnectionError
    Failure
    Cancelled
    FatalTryConnectionSettings
    ServerMismatch
    WrongProtocol
End Enum

''' <summary>Where the current directory was chosen from.</summary>
Public Enum TheCreatedFrom
    None
    BrowserView
    FromListView
    lstFolders_AfterSelect
    SetCurrentDirectory
    RootSearch
    UserTreeView
    Created_From_Database
End Enum

''' <summary>What frmBrowseForFolder lists and returns.</summary>
Public Enum TheFolderRetrievalMode
    Client
    Directory
    Retrieval_Local
    SelectDirectories
    IncludeFiles
End Enum

Public Enum TheDateSearchType
    Any
End Enum

Public Enum TheCollectionRetrievalMode
    Local
End Enum

Public Enum TheSummaryMode
    None
End Enum

Public Enum TheParentIDType
    None
End Enum

''' <summary>The Back and Forward history of visited directories.</summary>
Public Class MagnoArray
    Inherits ArrayList
End Class
