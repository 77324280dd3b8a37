' Holds the client's user preferences in one serializable object. Every setting is a public field
' whose default is set when the object is created, so a new instance gives first-run values and a
' deserialized one carries the saved values. The class attributes tell the XML serializer which
' extra types may appear in members typed loosely, such as the untyped ArrayList fields. The class
' has no methods and no checks, so any code holding the instance can change any field directly.
Imports FendeTix.DranoTro.Management.Favorites
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management.CurrentSession
Namespace DranoTro.Components
''' <summary>
''' XmlSerializer only knows the types it finds in declared member types. Items in an ArrayList are
''' typed as Object, so each type that may be stored in these lists must be named here, or
''' serializing throws an InvalidOperationException.
''' </summary>
<Serializable(), System.Xml.Serialization.XmlInclude(GetType(ClientProperties)), System.Xml.Serialization.XmlIncludeAttribute(GetType(Favorite)), System.Xml.Serialization.XmlInclude(GetType(TheDateSearchType)), System.Xml.Serialization.XmlInclude(GetType(UserDefinedField)), System.Xml.Serialization.XmlInclude(GetType(Folder_OLDVERSION)), System.Xml.Serialization.XmlInclude(GetType(ProxySettings)), System.Xml.Serialization.XmlInclude(GetType(LogOnInformation))> Public Class Settings
    'Connection settings
    Public xHost As String = "localhost"
    ''' <summary>
    ''' Untyped list: whatever is added must be a type the serializer can write, either a simple
    ''' type or one of the types named on the class.
    ''' </summary>
    Public xHostHistory As New ArrayList
    Public xPort As Integer = 1988
    Public xAuxPort As Integer = 1989
    Public xMultiThreading As Boolean

    ''' <summary>
    ''' Each entry joins a column header and a width with '|'. For example, 'Summary|180' splits
    ''' into the header 'Summary' and the width 180. The serializer keeps the array order across
    ''' saving and loading.
    ''' </summary>
    Public xColumnWidths_WorkOrders() As String = {"Summary|180", "Identifier|50", "Status|90", "Category|125", "Requester|125", "Technician(s)|160", "Date Created|90", "Date Assigned|90", "Charge|90", "Hours|90"}
    Public xColumnWidths_RecycleBinColumns() As String = {"Summary|180", "Identifier|50", "Date Deleted|100", "Original Path|150"}
    Public xColumnWidths_ArchiveColumns() As String = {"Archive Name|180", "Date Created|120", "Date Modified|120", "Size|100"}
    Public xColumnWidths_UsersColumns() As String = {"Username|150", "Identifier|50", "Full Name|200", "Location|125", "Department|125", "Company|125", "Type|90"}
    Public xColumnWidths_CompaniesColumns() As String = {"Company Name|180", "Identifier|50", "Phone 1|200", "Type|120"}
    ''' <summary>
    ''' These arrays, like the other column arrays, are replaced as a whole when a saved file holds
    ''' a value. Entries added to a default array are not merged into an older saved array.
    ''' </summary>
    Public xColumnWidths_ProductsColumns2() As String = {"Product Name|180", "Vendors|150", "Manufacturer|125", "Type|120"}
    Public xColumnWidths_ArticleColumns() As String = {"Article Title|180", "Identifier|120", "Category|150", "Published By|135", "Date Published|120"}
    Public xColumnWidths_AssetColumns() As String = {"Asset Name|180", "Identifier|120", "Allocated To|150", "Vendor|135", "Cost|120"}
    Public xCheckForUpdatesAutomatically As Boolean = True
    Public xCheckForUpdatesThisTime As Boolean = False


    ''' <summary>
    ''' These have no initializer, so they stay Nothing until assigned or loaded, and the serializer
    ''' writes nothing for them. Readers must allow for Nothing rather than an empty array.
    ''' </summary>
    Public xSearchFields_WorkOrders() As String
    Public xSearchFields_Companies() As String
    Public xSearchFields_Users() As String
    Public xSearchFields_Assets() As String
    Public xSearchFields_KnowledgeBase() As String
    Public xRecentDefinition As String = "Today"
    Public xCurrentInstallationHistory As ArrayList = New ArrayList
    Public xUseDocumentTitlesForTabs As Boolean = True
    Public xTransmitServers As New ArrayList
    Public xSortedColumns As ArrayList = New ArrayList
    Public xFavoritesFolder As Folder_OLDVERSION = New Folder_OLDVERSION

    'Visual settings
    Public xEnableSidePane As Boolean = True
    Public xEnableToolbar As Boolean = True
    Public xEnableStatusBar As Boolean = True
    Public xEnableSummaryBar As Boolean = True
    Public xEnableInfoBar As Boolean = False

    'Population Settings
    Public xDefaultUserName As String = ""
    Public xDefaultPassword As String = ""
    Public xRecentMenuItems As ArrayList = New ArrayList
    Public xRecentEntries As Integer = 8
    Public xEnableRecentMenuItems As Boolean = True
    Public xDefaultCompletionFolder As String = "\Work Orders"
    Public xEnableDefaultCompletionFolder As Boolean = False
    Public xEnableAnimations As Boolean = False
    Public xReduceMemoryUsage As Boolean = False
    Public xSearchSubFolders As Boolean = True
    ''' <summary>
    ''' A new instance starts at True, so only a loaded or assigned False shows that a first run has
    ''' already happened.
    ''' </summary>
    Public xFirstRun As Boolean = True
    Public xGroupByColumnWorkOrders As String = "Category"
    Public xGroupByColumnUsers As String = "Type"
    Public xGroupByColumnAssets As String = ""
    Public xGroupByColumnKb As String = "Date Published"
    Public xGroupByColumnCompanies As String = ""
    Public xGroupByColumnSearch As String = ""
    Public xMinimizeOnClose As Boolean = False
    Public xMinimizeOnCloseNotify As Boolean = True
    Public xEnableFavorites As Boolean = True
    Public xEnableSendTo As Boolean = True
    Public xEnableClientManager As Boolean = True
    Public xEnableAutoLogOn As Boolean = False
    ''' <summary>
    ''' This field has no initializer, so it holds the enum member whose underlying value is zero
    ''' until it is set.
    ''' </summary>
    Public xLastUserTypeAdded As TheUserType
    Public xPasswordHistory As ArrayList = New ArrayList
    Public xProxySettings As New ProxySettings
    Public xEnableProxy As Boolean = False
    Public xEnableTips As Boolean = True
    Public xTipID As Integer = 0
    ''' <summary>
    ''' These credential and registration strings have no initializer and start as Nothing, unlike
    ''' xDefaultUserName, which starts as an empty string.
    ''' </summary>
    Public xAuthenticationUserName As String
    Public xAuthenticationPassword As String
    Public xAuthenticationRemember As Boolean = False
    Public xAuthenticationRemember2 As Boolean = False
    Public xSendToItems As ArrayList = New ArrayList
    Public xCurrentClientProperties As New ClientProperties
    Public xLogOnHistory As ArrayList = New ArrayList
    ''' <summary>
    ''' The two panels start in different states: the quick filter expanded and the security panel
    ''' minimized.
    ''' </summary>
    Public xPanel_QuickFilterMinimizationMode As TheMinimizationMode = TheMinimizationMode.Expanded
    Public xPanel_SecurityMinimizationMode As TheMinimizationMode = TheMinimizationMode.Minimized
    Public xSetupCompleted As Boolean = False
    Public xRegistration_FirstName As String
    Public xRegistration_LastName As String
    Public xRegistration_Email As String
    ''' <summary>
    ''' Boolean fields without an initializer start as False.
    ''' </summary>
    Public xRegistration_Specials As Boolean
    Public xDepartmentHistory As ArrayList = New ArrayList
    Public xLocationHistory As ArrayList = New ArrayList
    Public xBrowseForTechniciansUserType As TheUserType = TheUserType.Technician
    Public xBrowseForRequestersUserType As TheUserType = TheUserType.Customer
    Public xChangeWorkOrderStatusToCompleteDateCompleted As Boolean = True
    Public xEnableUserDateFilter As Boolean = False
    Public xUserDateFilterType As TheDateSearchType = TheDateSearchType.Any
    Public xUserDateFilter As String = "Today"
    Public xShowHelpBalloon_TabularInformation As Boolean = True
    Public xSendToMoveAsDefault As Boolean
    Public xHourlyRateDoNotAskAgain As Boolean = False
    Public xHourlyRateLeaveAsIs As Boolean = True
    ''' <summary>
    ''' The enum defaults written here take effect only when no saved value replaces them after
    ''' loading.
    ''' </summary>
    Public xOwnerSelectionMode As TheCollectionRetrievalMode = TheCollectionRetrievalMode.Local
    Public xUserDefinedFields As ArrayList = New ArrayList
    Public xUserDefinedStatuses As ArrayList = New ArrayList
    Public xUseBoldForSubmittedItems As Boolean = True

End Class
End Namespace
