' Enumerations of the root namespace, shared by every part. Declared outside any Namespace block.
' Members after the ones 010 uses are the ones only other parts use.

Public Enum TheObjectType
    WorkOrder
    Department
    Company
    User
    Location
    Asset
    Bulletin
    KnowledgeBase
    Product
    UserDefinedField
    Correspondence
    FollowUp
    WorkOrderCategory
    WorkOrderTechnician
    WorkOrderNote
    WorkOrderAsset
    ProductType
    WorkOrderStatus
    Vendor
    Administrator
    Customer
    Staff
    Technician
    Statistic
    KnowledgeBaseCategory
    Attachment
    Log
    Folder
    Other
    All
    Everyone
    AUD_TRANS
    ProductDepartment
    ProductLocation
    UserMachine
    Search
    Group
    IA
    CMCategory
    None
    Knowledge_Base_Configuration
    Item
    Element
    Product_Serial_Number
    Document
    CustomObjects
    User_Login
    Technicians
End Enum

Public Enum TheRequestResponse
    [True]
    [False]
    Unknown
    Restricted
    Connection_Failed
    AttachmentExists
    AttachmentUploadError
    FieldDefinitionExists
    FieldDefinitionError
    Folder_AlreadyExists
    Folder_NotFound
    Folder_DestinationSourceTheSame
    Permissions_ReadRestriction
    Permissions_WriteRestriction
    Permissions_ModifyRestriction
    Permissions_DeleteRestriction
    Product_Exists
    User_UsernameAlreadyUsed
    User_UsernameRestrictedCharacters
    WorkOrder_NotFound
    WmiAudit_Failure_Authentication
    WmiAudit_Failure_RpcUnavailable
    WmiAudit_Failure_Unauthorized
    BadData
    AuditingError
    NoSuchUserExists
    Error_Processing_Data
    Product_NotFound
    CompanyNameAlreadyInUse
    CompanyNotFound
    RuleAlreadyExists
    RuleUnknown
    AssetNotFound
    ITEM_DOESNT_EXIST
    NAME_ALREADY_EXISTS
    OBJECT_NOTEXIST
    UserDefinedField_NotFound
    InvalidUsernameOrPassword
    OutdatedResponce
    Object_Already_Exsists
    Object_Not_Found
    ObjectDoesNotExist
    CancelledErrorServerMismatch
    ItemNotFound
    LastWriteTimeChanged
    Failed_NotFound
    File_NotAdded
    NotIntegralEnough
    DuplicateData
    InvalidData
    InvalidUser
    InvalidPassword
    Yes
    Unauthorized
End Enum

Public Enum TheFolderType
    Folder
    Users
    WorkOrders
    Asset
    Company
    KnowledgeBase
    Bulletins
    FollowUps
    Products
    None
    Custom
    ROOT
    Invoice
    cFolder_Clients
    cOutputQueue
    FileFolder
    HomeFolder
    SearchFolder
    WorkOrder_Assigned
    WorkOrder_Unassigned
    WorkOrder_Overdue
    WorkOrder_Completed
    WorkOrder_Open
    RosettaStone
    Search
    PDFOutput
    Schedule
    Trash
    Database
    PublicFolder
    MainFolder
    AssetInformation
End Enum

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
    RuleNotificationCustom
    AutomationAction
    WebNotifications
End Enum

Public Enum TheDataMode
    Database
    WebService
    Operations
    Client
    WebMode
End Enum

Public Enum TheUserType
    Staff
    Administrator
    Technician
    Customer
    AllUsers
    Manager
    None
    User
End Enum

Public Enum TheObjectBaseType
    BaseObject
    SubObject
    ParentObject
    BackupObject
End Enum

Public Enum TheDataEvent
    Create
    Update
    Delete
    Copy
    Move
End Enum

Public Enum TheCurrentUpdateMode
    CheckingForUpdates
    NoUpdatesFound
    UpdatesFound
    DownloadingUpdates
    InstallUpdates
    [Error]
End Enum

Public Enum TheWorkOrderPriority
    High
    Medium
    Low
End Enum

Public Enum TheSecurityOperation
    Users_List
    Asset_Fields
    Companies_Fields
    KB_Fields
    Products_Fields
    Users_Fields
    WorkOrders_Fields
    UserLockedOut
    Manage_User_Accounts
    RemoveRestrictionsFromUser
    User_Create
    User_Delete
    User_Modify
    AddWorkOrders
    EditWorkOrders
    DeleteWorkOrders
    WebInterface
    ModifyDirectories
    ClientInterface
    AccessUserManager
    UserAccessOtherAccounts
    UsersAdd
    UsersModify
    UsersDelete
    UsersModifySelfAccount
    WorkOrders_Modify
    EnterClientInterface
    SettingsAllowed
    Product_Add
    Product_Edit
    View_User
    View_Article
    View_Asset
    Delete_Asset
    Delete_Article
    Delete_Company
    Delete_User
    Delete_WorkOrders
    CopyCut_WorkOrders
    WorkOrder_Edit
    User_Edit
    Company_Edit
    KnowledgeBase_Edit
    Asset_Edit
    Edit_WorkOrders
    Modify_WorkOrderDirectory
    CopyCutPaste_Files
    Request_Companies_Edit
    Request_Companies_Manage_Departments
    Request_Companies_Manage_Locations
    EditUsers
    PostBulletins
    ScheduleActions
    MoveObject
    EditSelfRestriction
    EditRestrictions
    Edit_Categories
    Edit_Departments
    Edit_Locations
    AssetAdd
    AssetEdit
    KnowledgeBaseCreate
    InventoryAddItems
    WorkOrdersModify
    UserAdministration
    CompaniesModify
    WorkOrdersRead
    CompaniesRead
    WorkOrder_Modifying
    Company_Add
    User_Add
    Department_Add
    Location_Add
    Company_Delete
    Product_Delete
    CanIChangeMyOwnDetails
    KbAdd
    KbEdit
    Read
    work_orders_edit
    work_orders_read
    WebClientAccessEnabled
End Enum

Public Enum TheTableType
    PrimaryTable
    AttachmentsTable
    AttachmentsTableData
    RelatedItemsTable
    CorrespondenceTable
    UserDefinedFieldsTable
    FieldDefinitionsTable
End Enum

Public Enum TheDateSearch
    DontRemember
    PastWeek
    PastMonth
    PastYear
    Specify
    [String]
End Enum

Public Enum TheAttachmentType
    File
    Link
    LinkToFolder
    ProblemNotice
End Enum

Public Enum TheAttachmentsManagementType
    SaveToDB
    SaveToHDD
End Enum

Public Enum TheSearchType
    Any
    All
End Enum

Public Enum TheGrantOrDeny
    Grant
    Deny
End Enum

Public Enum TheCurrentReportType
    WorkOrderList
    Statistics
    WorkOrder
    WorkOrderReport
    WorkOrderTaskNoteReport
    UsersReport
    CompaniesReport
    KnowledgeBaseArticleReport
    AssetsReport
    AllWorkOrders
    AssetReport
    CompanyReport
    KnowledgeBaseReport
    UserReport
    WorkOrderHistoryReport
    WorkOrderSearchResult
    UserSearchResult
    WorkOrderItem
    AssetListing
    CompanyListing
    KnowledgebaseArticleListing
    UsersListing
    WorkOrderTaskListing
    SearchKnowledgeBase
    SearchWorkOrder
    SearchAsset
    SearchCompany
    SearchRequester
    SearchUser
    SearchPendingWorkOrders
    SearchUnAssignedWorkOrders
    None
    UserReportByWorkOrders
End Enum

Public Enum TheAutomationOperator
    IsEqualTo
    Contains
    NewerThan
    OlderThan
    MoreThan
    LessThan
End Enum

Public Enum TheCurrentSelectionMode
    [Select]
    Manage
    SelectPolicy
    User
    Multiselect
    None
    SelectMulti
    CheckMulti
End Enum

''' <summary>How an item's window or dialog is open: a new item (Add) or an existing one (Edit).</summary>
Public Enum TheCurrentMode
    Add
    Edit
    Close
End Enum

Public Enum TimeUnit
    Minute
    Hour
    Day
End Enum

' The first four in the order of frmAutomationActionCreate's list, whose index is the action.
Public Enum TheAutomationAction
    CreateNotification
    Delete
    ChangePath
    ModifyValue
    DeleteWorkOrder
    TakeAction
    MoveWorkOrder
    NotifyPersonnel
End Enum

Public Enum TheUndoRedoOperationType
    OperationType_Rename
    OperationType_Modify
    Copy
    Delete
    Move
End Enum

Public Enum TheApplicationType
    DesktopClient
    Server
End Enum

Public Enum TheDataType
    FileAttachment = DranoTro.Components.Fields.FieldDataType.Attachment
    Text_Single_Line = DranoTro.Components.Fields.FieldDataType.Text
    Text_Multiple_Line = DranoTro.Components.Fields.FieldDataType.Memo
    Text_YesNo = DranoTro.Components.Fields.FieldDataType.[Boolean]
    Number = DranoTro.Components.Fields.FieldDataType.Number
    TheDropDownField = DranoTro.Components.Fields.FieldDataType.List
    TheBoolField = DranoTro.Components.Fields.FieldDataType.[Boolean]
    TheRichMemoField = DranoTro.Components.Fields.FieldDataType.Memo
    TheDateTimeField = DranoTro.Components.Fields.FieldDataType.DateTime
    TheDirectoryField = DranoTro.Components.Fields.FieldDataType.FolderLookup
    TheAssetField = DranoTro.Components.Fields.FieldDataType.AssetLookup
    Node_Variable = 100
    TheMultiObjectField = DranoTro.Components.Fields.FieldDataType.UserLookup
    TheSingleObjectField = DranoTro.Components.Fields.FieldDataType.CompanyLookup
    TheObjectDefinitionField = 103
End Enum

Public Enum ReferenceDataType
    ListType = DranoTro.Components.Fields.FieldDataType.List
End Enum

Public Enum DataType
    htmLtext = DranoTro.Components.Fields.FieldDataType.Memo
End Enum
