' Keeps the application's user settings in one shared Components.Settings object and exposes each
' value through a module property that reads or writes the matching field on it. LoadSettings
' replaces that object with one deserialized from an XML file in the roaming application data
' folder, or with a fresh default when the file is absent or unreadable, and SaveSettings writes
' the object back to the same file. Most properties pass values straight through; the credential
' properties encrypt on write and decrypt on read, and RecentEntries also trims the recent-menu
' list. Loading swaps in a new object, so values set before LoadSettings are discarded.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms.modForms
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text

Namespace DranoTro.Settings
Module ModSettings

    ''' <summary>
    ''' The single settings instance behind every property here; it starts as a default object and
    ''' is reassigned by LoadSettings, so references taken from its list properties before a load
    ''' point at the discarded object afterwards. SaveSettings serializes this object, not the
    ''' module properties.
    ''' </summary>
    Private xSettings As New Components.Settings

    ' *** CLIENT MANAGEMENT ***
    Public Property Host() As String
        Get
            ' Setters throughout this module store values as given with no validation, so an empty
            ' or Nothing host is kept unchanged.
            Return xSettings.xHost
        End Get
        Set(ByVal value As String)
            xSettings.xHost = value
        End Set
    End Property
    Public Property HostHistory() As ArrayList
        Get
            ' Returns the stored list itself, not a copy, so adding or removing entries through
            ' the returned ArrayList changes the settings directly and is written by the next
            ' SaveSettings; the same holds for every ArrayList, array and object property here.
            Return xSettings.xHostHistory
        End Get
        Set(ByVal value As ArrayList)
            xSettings.xHostHistory = value
        End Set
    End Property
    Public Property Port() As Integer
        Get
            ' No range check is made; any Integer, including zero or a negative number, is stored
            ' and saved as is.
            Return xSettings.xPort
        End Get
        Set(ByVal value As Integer)
            xSettings.xPort = value
        End Set
    End Property
    Public Property AuxPort() As Integer
        Get
            Return xSettings.xAuxPort
        End Get
        Set(ByVal value As Integer)
            xSettings.xAuxPort = value
        End Set
    End Property
    Public Property MultiThreading() As Boolean
        Get
            Return xSettings.xMultiThreading
        End Get
        Set(ByVal value As Boolean)
            xSettings.xMultiThreading = value
        End Set
    End Property

    ' *** COLUMN SETTINGS ***
    Public Property ColumnWidths_WorkOrders() As String()
        Get
            ' Column widths are held as String arrays; this module neither parses the entries nor
            ' checks how many there are.
            Return xSettings.xColumnWidths_WorkOrders
        End Get
        Set(ByVal value As String())
            xSettings.xColumnWidths_WorkOrders = value
        End Set
    End Property
    Public Property ColumnWidths_ArchiveColumns() As String()
        Get
            Return xSettings.xColumnWidths_ArchiveColumns
        End Get
        Set(ByVal value As String())
            xSettings.xColumnWidths_ArchiveColumns = value
        End Set
    End Property

    Public Property ColumnWidths_RecycleBinColumns() As String()
        Get
            Return xSettings.xColumnWidths_RecycleBinColumns
        End Get
        Set(ByVal value As String())
            xSettings.xColumnWidths_RecycleBinColumns = value
        End Set
    End Property

    Public Property ColumnWidths_UsersColumns() As String()
        Get
            Return xSettings.xColumnWidths_UsersColumns
        End Get
        Set(ByVal value As String())
            xSettings.xColumnWidths_UsersColumns = value
        End Set
    End Property
    Public Property ColumnWidths_CompaniesColumns() As String()
        Get
            Return xSettings.xColumnWidths_CompaniesColumns
        End Get
        Set(ByVal value As String())
            xSettings.xColumnWidths_CompaniesColumns = value
        End Set
    End Property
    Public Property ColumnWidths_ProductsColumns() As String()
        Get
            ' Reads and writes xColumnWidths_ProductsColumns2; the property name and the backing
            ' field name differ, so search for the field name when tracing where this value is
            ' stored.
            Return xSettings.xColumnWidths_ProductsColumns2
        End Get
        Set(ByVal value As String())
            xSettings.xColumnWidths_ProductsColumns2 = value
        End Set
    End Property
    Public Property ColumnWidths_ArticleColumns() As String()
        Get
            Return xSettings.xColumnWidths_ArticleColumns
        End Get
        Set(ByVal value As String())
            xSettings.xColumnWidths_ArticleColumns = value
        End Set
    End Property
    Public Property ColumnWidths_AssetColumns() As String()
        Get
            Return xSettings.xColumnWidths_AssetColumns
        End Get
        Set(ByVal value As String())
            xSettings.xColumnWidths_AssetColumns = value
        End Set
    End Property

    Public Property TransmitServers() As ArrayList
        Get
            Return xSettings.xTransmitServers
        End Get
        Set(ByVal value As ArrayList)
            xSettings.xTransmitServers = value
        End Set
    End Property
    Public Property SortedColumns() As ArrayList
        Get
            Return xSettings.xSortedColumns
        End Get
        Set(ByVal value As ArrayList)
            xSettings.xSortedColumns = value
        End Set
    End Property

    ' *** UI SETTINGS ***
    Public Property Settings_CheckForUpdatesAutomatically() As Boolean
        Get
            ' The update-check flags and the UI toggles below are plain Boolean pass-throughs;
            ' until a file is loaded they hold whatever the Settings class starts with.
            Return xSettings.xCheckForUpdatesAutomatically
        End Get
        Set(ByVal value As Boolean)
            xSettings.xCheckForUpdatesAutomatically = value
        End Set
    End Property
    Public Property Settings_CheckForUpdatesThisTime() As Boolean
        Get
            Return xSettings.xCheckForUpdatesThisTime
        End Get
        Set(ByVal value As Boolean)
            xSettings.xCheckForUpdatesThisTime = value
        End Set
    End Property
    Public Property UseDocumentTitlesForTabs() As Boolean
        Get
            Return xSettings.xUseDocumentTitlesForTabs
        End Get
        Set(ByVal value As Boolean)
            xSettings.xUseDocumentTitlesForTabs = value
        End Set
    End Property
    Public Property EnableSidePane() As Boolean
        Get
            Return xSettings.xEnableSidePane
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableSidePane = value
        End Set
    End Property
    Public Property EnableToolbar() As Boolean
        Get
            Return xSettings.xEnableToolbar
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableToolbar = value
        End Set
    End Property
    Public Property EnableStatusBar() As Boolean
        Get
            Return xSettings.xEnableStatusBar
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableStatusBar = value
        End Set
    End Property
    Public Property EnableInfoBar() As Boolean
        Get
            Return xSettings.xEnableInfoBar
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableInfoBar = value
        End Set
    End Property

    ' *** SEARCH SETTINGS ***
    Public Property SearchFields_WorkOrders() As String()
        Get
            ' Search field arrays are stored per list; Nothing is accepted and returned unchanged.
            Return xSettings.xSearchFields_WorkOrders
        End Get
        Set(ByVal value As String())
            xSettings.xSearchFields_WorkOrders = value
        End Set
    End Property
    Public Property SearchFields_Companies() As String()
        Get
            Return xSettings.xSearchFields_Companies
        End Get
        Set(ByVal value As String())
            xSettings.xSearchFields_Companies = value
        End Set
    End Property
    Public Property SearchFields_Users() As String()
        Get
            Return xSettings.xSearchFields_Users
        End Get
        Set(ByVal value As String())
            xSettings.xSearchFields_Users = value
        End Set
    End Property
    Public Property SearchFields_Assets() As String()
        Get
            Return xSettings.xSearchFields_Assets
        End Get
        Set(ByVal value As String())
            xSettings.xSearchFields_Assets = value
        End Set
    End Property
    Public Property SearchFields_KnowledgeBase() As String()
        Get
            Return xSettings.xSearchFields_KnowledgeBase
        End Get
        Set(ByVal value As String())
            xSettings.xSearchFields_KnowledgeBase = value
        End Set
    End Property

    ' *** INSTALLATION ***
    Public Property CurrentInstallationHistory() As ArrayList
        Get
            Return xSettings.xCurrentInstallationHistory
        End Get
        Set(ByVal value As ArrayList)
            xSettings.xCurrentInstallationHistory = value
        End Set
    End Property
    Public Property RecentDefinition() As String
        Get
            Return xSettings.xRecentDefinition
        End Get
        Set(ByVal value As String)
            xSettings.xRecentDefinition = value
        End Set
    End Property
    Public Property DefaultUserName() As String
        Get
            Return xSettings.xDefaultUserName
        End Get
        Set(ByVal value As String)
            xSettings.xDefaultUserName = value
        End Set
    End Property
    Public Property DefaultPassword() As String
        Get
            ' Decrypts on every read with Encryption.Decrypt and AssemblyKey, so xDefaultPassword
            ' and the saved file hold only the encrypted form written by the setter below.
            Return Encryption.Decrypt(xSettings.xDefaultPassword, AssemblyKey)
        End Get
        Set(ByVal value As String)
            ' Encrypts before storing; writing the field any other way would leave plain text that
            ' the getter then tries to decrypt. Encrypt and Decrypt must use the same AssemblyKey
            ' for the value to round-trip across a save and a load.
            xSettings.xDefaultPassword = Encryption.Encrypt(value, AssemblyKey)
        End Set
    End Property
    Public Property RecentMenuItems() As ArrayList
        Get
            Return xSettings.xRecentMenuItems
        End Get
        Set(ByVal value As ArrayList)
            xSettings.xRecentMenuItems = value
        End Set
    End Property
    Public Property RecentEntries() As Integer
        Get
            Return xSettings.xRecentEntries
        End Get
        Set(ByVal value As Integer)
            ' Stores the new limit first, then trims the existing list to it.
            xSettings.xRecentEntries = value
            ' Trims from the front so the last entries in the list survive: with 8 items and a
            ' limit of 5, RemoveRange(0, 3) drops the first three. With Count equal to the limit
            ' it removes nothing, and with fewer items than the limit the list is left alone.
            If xSettings.xRecentMenuItems.Count >= value Then
                xSettings.xRecentMenuItems.RemoveRange(0, xSettings.xRecentMenuItems.Count - value)
            End If
        End Set
    End Property
    Public Property EnableRecentMenuItems() As Boolean
        Get
            Return xSettings.xEnableRecentMenuItems
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableRecentMenuItems = value
        End Set
    End Property
    Public Property EnableDefaultCompletionFolder() As Boolean
        Get
            Return xSettings.xEnableDefaultCompletionFolder
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableDefaultCompletionFolder = value
        End Set
    End Property
    ''' <summary>
    ''' The folder path is kept even while EnableDefaultCompletionFolder is False; the flag and the
    ''' path are independent fields.
    ''' </summary>
    Public Property DefaultCompletionFolder() As String
        Get
            Return xSettings.xDefaultCompletionFolder
        End Get
        Set(ByVal value As String)
            xSettings.xDefaultCompletionFolder = value
        End Set
    End Property
    Public Property FirstRun() As Boolean
        Get
            ' Stored like any other flag; nothing in this module clears it, so code that reacts to
            ' a first run must set it False itself.
            Return xSettings.xFirstRun
        End Get
        Set(ByVal value As Boolean)
            xSettings.xFirstRun = value
        End Set
    End Property

    ' *** LIST-GROUPING SETTINGS ***
    Public Property GroupByColumnWorkOrders() As String
        Get
            ' Grouping columns are stored as Strings per list; an empty string or Nothing is
            ' stored as given.
            Return xSettings.xGroupByColumnWorkOrders
        End Get
        Set(ByVal value As String)
            xSettings.xGroupByColumnWorkOrders = value
        End Set
    End Property
    Public Property GroupByColumnSearch() As String
        Get
            Return xSettings.xGroupByColumnSearch
        End Get
        Set(ByVal value As String)
            xSettings.xGroupByColumnSearch = value
        End Set
    End Property
    Public Property GroupByColumnUsers() As String
        Get
            Return xSettings.xGroupByColumnUsers
        End Get
        Set(ByVal value As String)
            xSettings.xGroupByColumnUsers = value
        End Set
    End Property
    Public Property GroupByColumnAssets() As String
        Get
            Return xSettings.xGroupByColumnAssets
        End Get
        Set(ByVal value As String)
            xSettings.xGroupByColumnAssets = value
        End Set
    End Property
    Public Property GroupByColumnKb() As String
        Get
            Return xSettings.xGroupByColumnKb
        End Get
        Set(ByVal value As String)
            xSettings.xGroupByColumnKb = value
        End Set
    End Property
    Public Property GroupByColumnCompanies() As String
        Get
            Return xSettings.xGroupByColumnCompanies
        End Get
        Set(ByVal value As String)
            xSettings.xGroupByColumnCompanies = value
        End Set
    End Property

    ' FOR TRAY ICON
    Public Property MinimizeOnCloseNotify() As Boolean
        Get
            Return xSettings.xMinimizeOnCloseNotify
        End Get
        Set(ByVal value As Boolean)
            xSettings.xMinimizeOnCloseNotify = value
        End Set
    End Property

    Public Property EnableFavorites() As Boolean
        Get
            Return xSettings.xEnableFavorites
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableFavorites = value
        End Set
    End Property
    Public Property FavoritesFolder() As Components.Folder_OLDVERSION
        Get
            ' Returns the stored Folder_OLDVERSION object itself, so changes made to it are saved
            ' with the settings.
            Return xSettings.xFavoritesFolder
        End Get
        Set(ByVal value As Components.Folder_OLDVERSION)
            xSettings.xFavoritesFolder = value
        End Set
    End Property
    Public Property EnableSendTo() As Boolean
        Get
            Return xSettings.xEnableSendTo
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableSendTo = value
        End Set
    End Property
    Public Property EnableClientManager() As Boolean
        Get
            Return xSettings.xEnableClientManager
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableClientManager = value
        End Set
    End Property
    Public Property EnableAutoLogOn() As Boolean
        Get
            Return xSettings.xEnableAutoLogOn
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableAutoLogOn = value
        End Set
    End Property
    Public Property PasswordHistory() As ArrayList
        Get
            Return xSettings.xPasswordHistory
        End Get
        Set(ByVal value As ArrayList)
            xSettings.xPasswordHistory = value
        End Set
    End Property

    ' *** PROXY ***
    Public Property ProxySettings() As Components.ProxySettings
        Get
            ' ProxySettings is a whole object and EnableProxy below is a separate flag, so turning
            ' the proxy off leaves these settings stored.
            Return xSettings.xProxySettings
        End Get
        Set(ByVal value As Components.ProxySettings)
            xSettings.xProxySettings = value
        End Set
    End Property
    Public Property EnableProxy() As Boolean
        Get
            Return xSettings.xEnableProxy
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableProxy = value
        End Set
    End Property

    ' *** USER MANAGEMENT SETTINGS ***
    Public Property LastUserTypeAdded() As TheUserType
        Get
            Return xSettings.xLastUserTypeAdded
        End Get
        Set(ByVal value As TheUserType)
            xSettings.xLastUserTypeAdded = value
        End Set
    End Property

    Public Property ClientProperties() As Components.ClientProperties
        Get
            Return xSettings.xCurrentClientProperties
        End Get
        Set(ByVal value As Components.ClientProperties)
            xSettings.xCurrentClientProperties = value
        End Set
    End Property

    Public Property SendToItems() As ArrayList
        Get
            Return xSettings.xSendToItems
        End Get
        Set(ByVal value As ArrayList)
            xSettings.xSendToItems = value
        End Set
    End Property

    ' *** PROFILE INFORMATION ***
    Public ReadOnly Property Profiles_Administrator() As User
        Get
            ' Each read builds a new User, so nothing here comes from the stored settings and
            ' changes made to the returned object are not kept; the two properties below behave
            ' the same way.
            Return New User
        End Get
    End Property
    Public ReadOnly Property Profiles_Requester() As User
        Get
            Return New User
        End Get
    End Property
    Public ReadOnly Property Profiles_Technician() As User
        Get
            Return New User
        End Get
    End Property

    Public Property Panel_QuickFilterMinimizationMode() As TheMinimizationMode
        Get
            Return xSettings.xPanel_QuickFilterMinimizationMode
        End Get
        Set(ByVal value As TheMinimizationMode)
            xSettings.xPanel_QuickFilterMinimizationMode = value
        End Set
    End Property
    Public Property Panel_SecurityMinimizationMode() As TheMinimizationMode
        Get
            Return xSettings.xPanel_SecurityMinimizationMode
        End Get
        Set(ByVal value As TheMinimizationMode)
            xSettings.xPanel_SecurityMinimizationMode = value
        End Set
    End Property

    Public Property AuthenticationUsername() As String
        Get
            ' The authentication user name is encrypted as well as the password, with the same
            ' Encrypt and Decrypt pair and AssemblyKey as DefaultPassword.
            Return Encryption.Decrypt(xSettings.xAuthenticationUserName, AssemblyKey)
        End Get
        Set(ByVal value As String)
            xSettings.xAuthenticationUserName = Encryption.Encrypt(value, AssemblyKey)
        End Set
    End Property
    Public Property AuthenticationPassword() As String
        Get
            Return Encryption.Decrypt(xSettings.xAuthenticationPassword, AssemblyKey)
        End Get
        Set(ByVal value As String)
            xSettings.xAuthenticationPassword = Encryption.Encrypt(value, AssemblyKey)
        End Set
    End Property
    Public Property AuthenticationRemember() As Boolean
        Get
            ' AuthenticationRemember and AuthenticationRemember2 have separate backing fields;
            ' setting one does not change the other.
            Return xSettings.xAuthenticationRemember
        End Get
        Set(ByVal value As Boolean)
            xSettings.xAuthenticationRemember = value
        End Set
    End Property
    Public Property AuthenticationRemember2() As Boolean
        Get
            Return xSettings.xAuthenticationRemember2
        End Get
        Set(ByVal value As Boolean)
            xSettings.xAuthenticationRemember2 = value
        End Set
    End Property

    Public Property Registration_FirstName() As String
        Get
            Return xSettings.xRegistration_FirstName
        End Get
        Set(ByVal value As String)
            xSettings.xRegistration_FirstName = value
        End Set
    End Property
    Public Property Registration_LastName() As String
        Get
            Return xSettings.xRegistration_LastName
        End Get
        Set(ByVal value As String)
            xSettings.xRegistration_LastName = value
        End Set
    End Property
    Public Property Registration_Email() As String
        Get
            ' Stored as given; no format check is made on the e-mail address.
            Return xSettings.xRegistration_Email
        End Get
        Set(ByVal value As String)
            xSettings.xRegistration_Email = value
        End Set
    End Property
    Public Property Registration_Specials() As Boolean
        Get
            Return xSettings.xRegistration_Specials
        End Get
        Set(ByVal value As Boolean)
            xSettings.xRegistration_Specials = value
        End Set
    End Property

    Public Property BrowseForTechniciansUserType() As TheUserType
        Get
            Return xSettings.xBrowseForTechniciansUserType
        End Get
        Set(ByVal value As TheUserType)
            xSettings.xBrowseForTechniciansUserType = value
        End Set
    End Property
    Public Property BrowseForRequestersUserType() As TheUserType
        Get
            Return xSettings.xBrowseForRequestersUserType
        End Get
        Set(ByVal value As TheUserType)
            xSettings.xBrowseForRequestersUserType = value
        End Set
    End Property
    Public Property ChangeWorkOrderStatusToCompleteDateCompleted() As Boolean
        Get
            Return xSettings.xChangeWorkOrderStatusToCompleteDateCompleted
        End Get
        Set(ByVal value As Boolean)
            xSettings.xChangeWorkOrderStatusToCompleteDateCompleted = value
        End Set
    End Property

    Public Property EnableUserDateFilter() As Boolean
        Get
            Return xSettings.xEnableUserDateFilter
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableUserDateFilter = value
        End Set
    End Property
    Public Property UserDateFilterType() As TheDateSearchType
        Get
            Return xSettings.xUserDateFilterType
        End Get
        Set(ByVal value As TheDateSearchType)
            xSettings.xUserDateFilterType = value
        End Set
    End Property
    ''' <summary>
    ''' The date filter is held as a String beside a TheDateSearchType and an on/off flag; this
    ''' module does not parse the string or check that it matches the type.
    ''' </summary>
    Public Property UserDateFilter() As String
        Get
            Return xSettings.xUserDateFilter
        End Get
        Set(ByVal value As String)
            xSettings.xUserDateFilter = value
        End Set
    End Property

    Public Property ShowHelpBalloon_TabularInformation() As Boolean
        Get
            Return xSettings.xShowHelpBalloon_TabularInformation
        End Get
        Set(ByVal value As Boolean)
            xSettings.xShowHelpBalloon_TabularInformation = value
        End Set
    End Property

    Public Property SendToMoveAsDefault() As Boolean
        Get
            Return xSettings.xSendToMoveAsDefault
        End Get
        Set(ByVal value As Boolean)
            xSettings.xSendToMoveAsDefault = value
        End Set
    End Property

    Public Property HourlyRateDoNotAskAgain() As Boolean
        Get
            Return xSettings.xHourlyRateDoNotAskAgain
        End Get
        Set(ByVal value As Boolean)
            xSettings.xHourlyRateDoNotAskAgain = value
        End Set
    End Property

    Public Property HourlyRateLeaveAsIs() As Boolean
        Get
            ' HourlyRateDoNotAskAgain and HourlyRateLeaveAsIs are stored independently; this
            ' module does not tie one to the other.
            Return xSettings.xHourlyRateLeaveAsIs
        End Get
        Set(ByVal value As Boolean)
            xSettings.xHourlyRateLeaveAsIs = value
        End Set
    End Property

    Public Property OwnerSelectionMode() As TheCollectionRetrievalMode
        Get
            Return xSettings.xOwnerSelectionMode
        End Get
        Set(ByVal value As TheCollectionRetrievalMode)
            xSettings.xOwnerSelectionMode = value
        End Set
    End Property

    ''' <summary>
    ''' The XmlIgnore attribute sits on this module property, while SaveSettings serializes the
    ''' Components.Settings object, so whether xUserDefinedFields reaches the file is decided by
    ''' that class.
    ''' </summary>
    <XmlIgnore()> Public Property UserDefinedFields() As ArrayList
        Get
            Return xSettings.xUserDefinedFields
        End Get
        Set(ByVal value As ArrayList)
            xSettings.xUserDefinedFields = value
        End Set
    End Property

    Public Property EnableTips() As Boolean
        Get
            Return xSettings.xEnableTips
        End Get
        Set(ByVal value As Boolean)
            xSettings.xEnableTips = value
        End Set
    End Property
    Public Property TipID() As Integer
        Get
            ' Any Integer is stored; no range is checked here.
            Return xSettings.xTipID
        End Get
        Set(ByVal value As Integer)
            xSettings.xTipID = value
        End Set
    End Property

    Public Property UseBoldForSubmittedItems() As Boolean
        Get
            Return xSettings.xUseBoldForSubmittedItems
        End Get
        Set(ByVal value As Boolean)
            xSettings.xUseBoldForSubmittedItems = value
        End Set
    End Property

    Public Sub SaveSettings()
        ' Any failure while creating the serializer, opening the file or writing is swallowed, so
        ' callers get no signal and the in-memory settings remain the only copy of unsaved
        ' changes.
        Try
            Dim myXmlSerializer As New XmlSerializer(xSettings.GetType())
            ' Writes Configuration Settings.xml directly under the roaming application data folder
            ' in UTF-8, replacing any existing file; the path must match the one LoadSettings
            ' reads.
            Dim myWriter As New XmlTextWriter(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Configuration Settings.xml", Encoding.UTF8)

            Try
                myXmlSerializer.Serialize(myWriter, xSettings)
            Finally
                ' Closing in Finally releases the file handle even when serialization throws, so a
                ' later save or load is not blocked by an open file.
                myWriter.Close()
            End Try
        Catch ex As Exception
            ' DO NOTHING, simply fail
        End Try
    End Sub
    Public Sub LoadSettings()
        Try
            ' Created before the existence check, so a serializer failure also falls through to
            ' the Catch and yields defaults.
            Dim myXmlSerializer As New XmlSerializer(GetType(Components.Settings))
            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Configuration Settings.xml") Then
                Dim myReader As New XmlTextReader(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Configuration Settings.xml")
                ' Clearing XmlResolver stops the reader from fetching external DTDs or entities
                ' referenced by the file, so reading it needs no network or extra file access.
                myReader.XmlResolver = Nothing
                Try
                    ' Replaces the whole settings object; fields absent from the file keep what a
                    ' newly constructed Settings holds, and the previous object is dropped.
                    xSettings = CType(myXmlSerializer.Deserialize(myReader), Components.Settings)
                Finally
                    myReader.Close()
                End Try
            Else
                ' With no saved file, a default object replaces any values set before this call.
                xSettings = New Components.Settings
            End If
        Catch ex As Exception
            ' A malformed file or a type mismatch resets to defaults instead of raising, so
            ' callers end with a usable object; the unreadable file stays in place until the next
            ' SaveSettings overwrites it.
            xSettings = New Components.Settings
        End Try
    End Sub

End Module
End Namespace
