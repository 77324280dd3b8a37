' Session holds program-wide settings as keyed fields in its ObjectFieldCollection, filled from
' the first table of a DataSet by Load. Most properties read a key through GetFieldByReference and
' hand the stored value and a default to FormatPropertyValue or FormatPropertyValueToString. Many
' setters write the field and then call Save, which batches writes onto one background thread that
' calls SessionManagement.Session_Save after a 500 ms wait. A few settings live in
' dtFunctions.Settings instead of this object. List collections are fetched lazily, and the two
' folder-path getters repair a missing path on read.
Imports FendeTix.DranoTro.Components.Fields
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading

Namespace DranoTro.Components
<Serializable()> _
Partial Public Class Session
    Inherits ObjectBase
    ''' <summary>
    ''' Holds the background save thread while one is queued or running, and Nothing otherwise; it
    ''' is read and written only under SyncLock Me, so each session has at most one SaveThread at a
    ''' time.
    ''' </summary>
    Dim varCurrentThread As Thread
    ''' <summary>
    ''' Set by Save and cleared by SaveThread just before it writes; if it is True again after the
    ''' write, the thread loops for another pass. NonSerialized, so a deserialized session starts
    ''' with the flag False.
    ''' </summary>
    <NonSerialized()> Dim varSavePending As Boolean
    ''' <summary>
    ''' Builds a session from a DataSet by letting Load build a temporary session and then taking
    ''' over that session's ObjectFieldCollection and ObjectTable.
    ''' </summary>
    Sub New(ByVal DataSet As DataSet)
        ' Load does all row parsing, so both constructors share one loading path.
        Dim varSession As Session = Load(DataSet)
        Me.ObjectFieldCollection = varSession.ObjectFieldCollection
        Me.ObjectTable = varSession.ObjectTable
    End Sub
    ''' <summary>
    ''' Parameterless constructor used by Load; the session starts with whatever field collection
    ''' ObjectBase provides.
    ''' </summary>
    Sub New()
    End Sub
    ''' <summary>
    ''' Reads only Tables(0): column 0 of each row is taken as the key string and column 1 as the
    ''' value, added in row order. An empty table gives a session with no stored fields, so every
    ''' getter then works from its default.
    ''' </summary>
    Public Shared Function Load(ByVal DataSet As DataSet) As Session
        Dim varInstallation As New Session
        For Each varRow As DataRow In DataSet.Tables(0).Rows
            ' The key is converted to String implicitly, so the first column must hold
            ' text-convertible values.
            Dim varKey As String = varRow.Item(0)
            Dim varValue = varRow.Item(1)
            varInstallation.ObjectFieldCollection.Add(varKey, varValue)
        Next
        Return varInstallation
    End Function
    ''' <summary>
    ''' Only one save thread is queued at a time. Setters called while one is pending start no new
    ''' thread. Because the thread writes the whole object when it wakes, their changes are included
    ''' in that write, or in one more write if they arrive while it is running.
    ''' </summary>
    Public Shadows Function Save() As TheRequestResponse
        ' The lock keeps the check of varCurrentThread and the thread start together, so two
        ' setters on different threads cannot both start a save thread.
        SyncLock Me
            ' Marking the save as pending even when a thread exists lets a thread that is already
            ' writing see that another pass is needed.
            varSavePending = True
            ' Only the first call in a burst starts a thread. For example, setters at 0 ms and 300
            ' ms share one thread that wakes at 500 ms and writes once.
            If varCurrentThread Is Nothing Then varCurrentThread = New System.Threading.Thread(AddressOf Me.SaveThread) : varCurrentThread.Start()
        End SyncLock
    End Function
    ''' <summary>
    ''' Runs the batched save: sleep, clear the pending flag, write the whole session, then either
    ''' finish or loop if a setter asked for another save during the write.
    ''' </summary>
    Private Sub SaveThread()
        Do
            ' The 500 ms wait collects setters called in quick succession into one write.
            Thread.Sleep(500)
            SyncLock Me
                ' Clearing before the write, not after, means a setter that runs during
                ' Session_Save sets the flag again and forces one more pass instead of being lost.
                varSavePending = False
            End SyncLock
            ' Called outside the lock, so setters are not blocked while the write runs.
            SessionManagement.Session_Save(Me)
            SyncLock Me
                ' Clearing varCurrentThread in the same lock as the flag check means a later Save
                ' either sees the thread still looping or starts a fresh one, never neither.
                If Not varSavePending Then varCurrentThread = Nothing : Exit Sub
            End SyncLock
        Loop
    End Sub
    ''' <summary>
    ''' Default property, so session(someType) returns the cached field definitions for that object
    ''' type straight from FieldManagement.CachedObjects.
    ''' </summary>
    Default Public ReadOnly Property FieldDefinitions(ByVal ObjectType As TheObjectType) As Fields.FieldDefinitionCollection
        Get
            Return FieldManagement.CachedObjects(ObjectType)
        End Get
    End Property
    ''' <summary>
    ''' Lazily loads the list collection for an object type and caches it in this session's field
    ''' whose key is that type's table name.
    ''' </summary>
    Public ReadOnly Property Lists(ByVal ObjectType As TheObjectType) As ListCollection
        Get
            ' The table name serves as the field key, so each object type gets its own cached list
            ' field.
            Dim varFieldDefinition As String = Data.DataManagement.Objects_GetTableName(ObjectType)
            ' Fetched only when the field is still Nothing; later reads return the same collection
            ' without another call to ListManagement.
            If GetFieldByReference(varFieldDefinition).Field_Value Is Nothing Then GetFieldByReference(varFieldDefinition).Field_Value = ListManagement.List_GetCollectionList(ObjectType)
            Return GetFieldByReference(varFieldDefinition).Field_Value
        End Get
    End Property
    ''' <summary>
    ''' Shortcut to Lists for departments, sharing its lazy cache.
    ''' </summary>
    Public ReadOnly Property Departments() As ListCollection
    Get
        Return Lists(TheObjectType.Department)
    End Get
    End Property
    ''' <summary>
    ''' Shortcut to Lists for locations.
    ''' </summary>
    Public ReadOnly Property Locations() As ListCollection
        Get
            Return Lists(TheObjectType.Location)
        End Get
    End Property
    ''' <summary>
    ''' Shortcut to Lists for work order statuses.
    ''' </summary>
    Public ReadOnly Property WorkOrderStatuses() As ListCollection
        Get
            Return Lists(TheObjectType.WorkOrderStatus)
        End Get
    End Property
    ''' <summary>
    ''' Shortcut to Lists for work order categories.
    ''' </summary>
    Public ReadOnly Property WorkOrderCategories() As ListCollection
        Get
            Return Lists(TheObjectType.WorkOrderCategory)
        End Get
    End Property
    ''' <summary>
    ''' Shortcut to Lists for knowledge base categories.
    ''' </summary>
    Public ReadOnly Property KnowledgeBaseCategories() As ListCollection
        Get
            Return Lists(TheObjectType.KnowledgeBaseCategory)
        End Get
    End Property

    ''' <summary>
    ''' Stored in dtFunctions.Settings rather than in this session's fields, with True passed as the
    ''' default when read.
    ''' </summary>
    Public Property DisableFolderRestrictions() As Boolean
        Get
            Return dtFunctions.Settings("DisableFolderRestrictions", True)
        End Get
        Set(ByVal value As Boolean)
            ' The value goes to dtFunctions.Settings, yet Save is still queued for this session's
            ' own fields.
            dtFunctions.Settings("DisableFolderRestrictions") = value : Save()
        End Set
    End Property
    ''' <summary>
    ''' Kept in dtFunctions.Settings like DisableFolderRestrictions, with the same True default and
    ''' the same Save call.
    ''' </summary>
    Public Property DisableDataReaderAlgorithm() As Boolean
        Get
            Return dtFunctions.Settings("DisableDataReaderAlgorithm", True)
        End Get
        Set(ByVal value As Boolean)
            dtFunctions.Settings("DisableDataReaderAlgorithm") = value : Save()
        End Set
    End Property
    ''' <summary>
    ''' Kept in dtFunctions.Settings under "Automation_Rules"; a new empty RuleCollection is passed
    ''' as the default on each read.
    ''' </summary>
    Public Property AutomationRules() As RuleCollection
        Get
            Return dtFunctions.Settings("Automation_Rules", New RuleCollection)
        End Get
        Set(ByVal value As RuleCollection)
            ' Unlike the Boolean settings above, this setter queues no Save.
            dtFunctions.Settings("Automation_Rules") = value
        End Set
    End Property
    ''' <summary>
    ''' Kept in dtFunctions.Settings; a new empty NotificationCollection is passed as the default on
    ''' each read, and the setter queues no Save.
    ''' </summary>
    Public Property Notifications() As NotificationCollection
        Get
            Return dtFunctions.Settings("Notifications", New NotificationCollection)
        End Get
        Set(ByVal value As NotificationCollection)
            dtFunctions.Settings("Notifications") = value
        End Set
    End Property

    'Security Settings
    Public Property Settings_DefaultSecurityPolicies(ByVal PolicyType As String) As String
        Get
            ' PolicyType is used directly as the field key, so each policy type is a separate
            ' stored setting; the raw value is returned without a default.
            Return GetFieldByReference(PolicyType).Field_Value
        End Get
        Set(ByVal Value As String)
            GetFieldByReference(PolicyType).Field_Value = Value
            Save()
        End Set
    End Property

    'Organization
    Public Property Organization_Name() As String
        Get
            ' Returns the raw stored value with no default.
            Return GetFieldByReference("Organization_Name").Field_Value
        End Get
        Set(ByVal value As String)
            ' This setter only changes the field in memory; it reaches storage with the next save
            ' queued by another setter or by Save.
            GetFieldByReference("Organization_Name").Field_Value = value
        End Set
    End Property
    Public Property Organization_ServerName() As String
        Get
            Return GetFieldByReference("Organization_ServerName").Field_Value
        End Get
        Set(ByVal value As String)
            ' Writes the value and queues a batched save.
            GetFieldByReference("Organization_ServerName").Field_Value = value : Save()
        End Set
    End Property
    Public Property Organization_Password() As String
        Get
            ' Passes "" as the default to FormatPropertyValue, unlike the other organization
            ' getters, which return the raw value.
            Return FormatPropertyValue(GetFieldByReference("Organization_Password").Field_Value, "")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Password").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_Description() As String
        Get
            ' Like the other organization fields, read raw; each of these setters queues a save.
            Return GetFieldByReference("Organization_Description").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Description").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_Phone1() As String
        Get
            Return GetFieldByReference("Organization_Phone1").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Phone1").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_Phone2() As String
        Get
            Return GetFieldByReference("Organization_Phone2").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Phone2").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_Fax() As String
        Get
            Return GetFieldByReference("Organization_Fax").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Fax").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_Street1() As String
        Get
            Return GetFieldByReference("Organization_Street1").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Street1").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_Street2() As String
        Get
            Return GetFieldByReference("Organization_Street2").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Street2").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_City() As String
        Get
            Return GetFieldByReference("Organization_City").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_City").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_State() As String
        Get
            Return GetFieldByReference("Organization_State").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_State").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_Zip() As String
        Get
            Return GetFieldByReference("Organization_Zip").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Zip").Field_Value = value
            Save()
        End Set
    End Property
    Public Property Organization_Country() As String
        Get
            Return GetFieldByReference("Organization_Country").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Organization_Country").Field_Value = value
            Save()
        End Set
    End Property

    'Server Settings
    Public Property Settings_AutomationEnabled() As Boolean
        Get
            ' Stored and read under the key of the same name, with False passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_AutomationEnabled").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_AutomationEnabled").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_UseWindowsEventLog() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_UseWindowsEventLog").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            ' Stored as the text "True" or "False" rather than a Boolean; the getter still reads
            ' it through FormatPropertyValue with a False default.
            GetFieldByReference("Settings_UseWindowsEventLog").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_MinimizeToTrayStartup() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_MinimizeToTrayStartup").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_MinimizeToTrayStartup").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_StartServerStartup() As Boolean
        Get
            ' True is the default passed here, unlike most Boolean settings in this group.
            Return FormatPropertyValue(GetFieldByReference("Settings_StartServerStartup").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_StartServerStartup").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_AutoUpdateClientComputers() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_AutoUpdateClientComputers").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_AutoUpdateClientComputers").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_DefaultTCPipPort() As Integer
        Get
            ' Integer setting with 1988 passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_DefaultTCPipPort").Field_Value, 1988)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_DefaultTCPipPort").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_AuxiliarTCPipPort() As Integer
        Get
            ' Integer setting with 1989 passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_AuxiliarTCPipPort").Field_Value, 1989)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_AuxiliarTCPipPort").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_StartupSecurity() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_StartupSecurity").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_StartupSecurity").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_MaxLogEntries() As Integer
        Get
            ' Integer setting with 500 passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_MaxLogEntries").Field_Value, 500)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_MaxLogEntries").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_LockServer() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_LockServer").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_LockServer").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_CheckForUpdatesAutomatically() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_CheckForUpdatesAutomatically").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_CheckForUpdatesAutomatically").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_CheckForUpdatesThisTime() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_CheckForUpdatesThisTime").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_CheckForUpdatesThisTime").Field_Value = value.ToString : Save()
        End Set
    End Property
    ''' <summary>
    ''' Generic write by key for settings without a dedicated property; it queues no Save and
    ''' returns the value it stored, so the call can be used inline.
    ''' </summary>
    Public Function SetSettings(ByVal Name As String, ByVal Value As Object) As Object
        GetFieldByReference(Name).Field_Value = Value : Return Value
    End Function
    Public Function GetSettings(ByVal Name As String, ByVal DefaultValue As Object) As Object
        ' Generic read by key, with the caller's default passed to FormatPropertyValue, matching
        ' how the named properties read.
        Return FormatPropertyValue(GetFieldByReference(Name).Field_Value, DefaultValue)
    End Function

    Public Property Settings_PlatformVersion() As String
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_PlatformVersion").Field_Value, "")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_PlatformVersion").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_PlatformMajorUpgradeVersion() As String
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_PlatformMajorUpgradeVersion").Field_Value, "")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_PlatformMajorUpgradeVersion").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_AttachmentsManagementType() As TheAttachmentsManagementType
        Get
            ' The enum member SaveToHDD is passed as the default; the setter stores the enum value
            ' itself, not text.
            Return FormatPropertyValue(GetFieldByReference("Settings_AttachmentsManagementType").Field_Value, TheAttachmentsManagementType.SaveToHDD)
        End Get
        Set(ByVal value As TheAttachmentsManagementType)
            GetFieldByReference("Settings_AttachmentsManagementType").Field_Value = value : Save()
        End Set
    End Property
    ''' <summary>
    ''' Repairs the stored path on read. If the folder does not exist, including when no path is
    ''' stored, it falls back to "DranoTro Files\DranoTro Attachments" under the user's Documents
    ''' folder, stores that path and creates the folder.
    ''' </summary>
    Public Property Settings_AttachmentsSavePath() As String
        Get
            Try
                ' A stored Nothing reaches Directory.Exists, which returns False for it, so a
                ' missing value enters the loop just like a missing folder.
                Dim varReturn As String = GetFieldByReference("Settings_AttachmentsSavePath").Field_Value
                ' Normally runs once: after the folder is created, Directory.Exists is True and
                ' the loop ends.
                Do Until Directory.Exists(varReturn)
                    varReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                    ' Adds the separator only when the Documents path lacks a trailing backslash.
                    ' For example, "C:\Docs" becomes "C:\Docs\DranoTro Files\DranoTro
                    ' Attachments", with no doubled backslash.
                    If varReturn.Chars(varReturn.Length - 1) = "\" Then
                        varReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "DranoTro Files\DranoTro Attachments"
                    Else
                        varReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\DranoTro Files\DranoTro Attachments"
                    End If
                    ' Goes through the property setter, so the fallback path is stored and a
                    ' batched save is queued before the folder is created.
                    Me.Settings_AttachmentsSavePath = varReturn
                    If Directory.Exists(varReturn) = False Then Directory.CreateDirectory(varReturn)
                Loop
            Catch ex As Exception
            End Try
            ' Read again from the field, not from varReturn, so the result is always the stored
            ' value.
            Return GetFieldByReference("Settings_AttachmentsSavePath").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_AttachmentsSavePath").Field_Value = value : Save()
        End Set
    End Property

    Public Property Settings_DefaultWorkOrderID() As Integer
        Get
            ' Integer setting with 50 passed as the default; this setter queues no Save.
            Return FormatPropertyValue(GetFieldByReference("Settings_DefaultWorkOrderID").Field_Value, 50)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_DefaultWorkOrderID").Field_Value = value
        End Set
    End Property
    Public Property Settings_DefaultAssetID() As Integer
        Get
            ' Same default of 50 and no Save in the setter, like the work order ID.
            Return FormatPropertyValue(GetFieldByReference("Settings_DefaultAssetID").Field_Value, 50)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_DefaultAssetID").Field_Value = value
        End Set
    End Property
    Public Property settings_DefaultKnowledgeBaseID() As Integer
        Get
            ' The stored key is "Settings_DefaultKbID", not the property name, so GetSettings or
            ' SetSettings must use that key to reach this value.
            Return FormatPropertyValue(GetFieldByReference("Settings_DefaultKbID").Field_Value, 50)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_DefaultKbID").Field_Value = value
        End Set
    End Property
    Public Property Settings_DefaultIncomingWorkOrder() As String
        Get
            ' Read through the shared ObjectBase.FormatPropertyValueToString with a folder-style
            ' default path.
            Return ObjectBase.FormatPropertyValueToString(GetFieldByReference("Settings_DefaultIncomingWorkOrder").Field_Value, "\Work Orders\Incoming Work Orders")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_DefaultIncomingWorkOrder").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_HideToTrayWhenMinimized() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_HideToTrayWhenMinimized").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_HideToTrayWhenMinimized").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_TipOfTheDay() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_TipOfTheDay").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_TipOfTheDay").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_ClosureStatus() As String
        Get
            ' Text setting with "Completed" passed as the default.
            Return ObjectBase.FormatPropertyValueToString(GetFieldByReference("Settings_ClosureStatus").Field_Value, "Completed")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_ClosureStatus").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_DefaultStatus() As String
        Get
            ' Text setting with "Pending" passed as the default.
            Return ObjectBase.FormatPropertyValueToString(GetFieldByReference("Settings_DefaultStatus").Field_Value, "Pending")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_DefaultStatus").Field_Value = value : Save()
        End Set
    End Property

    'Customer Float Box Settings
    Public Property Settings_WebServerEnabled() As Boolean
        Get
            ' True is passed as the default; the setter stores the raw Boolean and queues no Save.
            Return FormatPropertyValue(GetFieldByReference("Settings_WebServerEnabled").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebServerEnabled").Field_Value = value
        End Set
    End Property
    Public Property Settings_ForgottenPasswordNotificationEnabled() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_ForgottenPasswordNotificationEnabled").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_ForgottenPasswordNotificationEnabled").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_ForgottenPasswordNotificationSubject() As String
        Get
            ' Text setting with a default subject line passed to FormatPropertyValueToString.
            Return ObjectBase.FormatPropertyValueToString(GetFieldByReference("Settings_ForgottenPasswordNotificationSubject").Field_Value, "Your DranoTro Web Client Account Password")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_ForgottenPasswordNotificationSubject").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_ForgottenPasswordNotificationBody() As String
        Get
            ' The default body holds [USER] and [PASSWORD] tokens and {NewLine} markers as literal
            ' text; nothing here replaces them.
            Return ObjectBase.FormatPropertyValueToString(GetFieldByReference("Settings_ForgottenPasswordNotificationBody").Field_Value, "Dear [USER],{NewLine}You asked to be sent your DranoTro Web Client account password earlier today, which returned the following: [PASSWORD]{NewLine}{NewLine}If you have any questions, please email us at admin@email.com.{NewLine}{NewLine}Thanks,{NewLine}Help Desk Staff")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_ForgottenPasswordNotificationBody").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_DontShowPluginExiry() As Boolean
        Get
            ' Stored as "True"/"False" text under the key spelled exactly as shown; renaming the
            ' key string would leave existing stored values unread.
            Return FormatPropertyValue(GetFieldByReference("Settings_DontShowPluginExiry").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_DontShowPluginExiry").Field_Value = value.ToString : Save()
        End Set
    End Property

    'Client Notification Settings
    Public Property Settings_AutomaticRequesterNotificationEnabled() As Boolean
        Get
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    Public Property Settings_AutomaticRequesterNotificationSubject() As String
        Get
        End Get
        Set(ByVal value As String)
        End Set
    End Property
    Public Property Settings_AutomaticRequesterNotificationBody() As String
        Get
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    'Web Client Settings
    Public Property Settings_WebClientNotifyDesktopClients() As Boolean
        Get
            ' Boolean setting with True passed as the default; the setter stores the raw Boolean.
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientNotifyDesktopClients").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientNotifyDesktopClients").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientDefaultRegistrationAccountType() As TheUserType
        Get
            ' The default is the integer 3 rather than a named member, and the result is converted
            ' to TheUserType on return.
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientDefaultRegistrationAccountType").Field_Value, 3)
        End Get
        Set(ByVal value As TheUserType)
            ' Stored as the enum's numeric value in text form, so a member whose value is 3 is
            ' stored as "3".
            GetFieldByReference("Settings_WebClientDefaultRegistrationAccountType").Field_Value = CInt(value).ToString : Save()
        End Set
    End Property
    Public Property Settings_WebClientDomainPassthroughAuthentication() As Boolean
        Get
            ' Kept in dtFunctions.Settings with False passed as the default; the setter queues no
            ' Save.
            Return dtFunctions.Settings("Settings_WebClientDomainPassthroughAuthentication", False)
        End Get
        Set(ByVal value As Boolean)
            dtFunctions.Settings("Settings_WebClientDomainPassthroughAuthentication") = value
        End Set
    End Property
    Public Property Settings_WebClientTCPipPort() As Integer
        Get
            ' Integer setting with 80 passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientTCPipPort").Field_Value, 80)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_WebClientTCPipPort").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientAllowUsersToRegisterAccounts() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientAllowUsersToRegisterAccounts").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientAllowUsersToRegisterAccounts").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientAllowUsersModifyContactInformation() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientAllowUsersModifyContactInformation").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientAllowUsersModifyContactInformation").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientAllowUsersViewWorkOrderDetails() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientAllowUsersViewWorkOrderDetails").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientAllowUsersViewWorkOrderDetails").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientAllowUsersEditWorkOrders() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientAllowUsersEditWorkOrders").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientAllowUsersEditWorkOrders").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientCurrentTheme() As String
        Get
            ' Text setting read through FormatPropertyValue with "Blue" passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientCurrentTheme").Field_Value, "Blue")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_WebClientCurrentTheme").Field_Value = value : Save()
        End Set
    End Property
    Public Property settings_WebClientAllowTechsEditWorkOrders() As Boolean
        Get
            ' The key begins with a lowercase "settings", matching the property name; the key
            ' string must stay exactly as written to reach stored values.
            Return FormatPropertyValue(GetFieldByReference("settings_WebClientAllowTechsEditWorkOrders").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("settings_WebClientAllowTechsEditWorkOrders").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientAllowUsersTraverseFileSystem() As Boolean
        Get
            ' False is the default here, unlike the other web client permission settings.
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientAllowUsersTraverseFileSystem").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientAllowUsersTraverseFileSystem").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientHistoryScope() As String
        Get
            ' Text setting with "" passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientHistoryScope").Field_Value, "")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_WebClientHistoryScope").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientShowCompanyAsLookup() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientShowCompanyAsLookup").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientShowCompanyAsLookup").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_WebClientShowHistoryLink() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientShowHistoryLink").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            ' The web client link settings below store "True"/"False" text, while the permission
            ' settings above store raw Booleans.
            GetFieldByReference("Settings_WebClientShowHistoryLink").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_WebClientShowKnowledgeBaseLink() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientShowKnowledgeBaseLink").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientShowKnowledgeBaseLink").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_WebClientShowBulletinsLink() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientShowBulletinsLink").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientShowBulletinsLink").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_WebClientShowAccountSettingsLink() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientShowAccountSettingsLink").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientShowAccountSettingsLink").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_WebClientShowAboutLink() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_WebClientShowAboutLink").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_WebClientShowAboutLink").Field_Value = value.ToString : Save()
        End Set
    End Property

    'Client Settings
    Public Property Settings_ClientEnableClientNotification() As Boolean
        Get
            ' Boolean setting with True passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_ClientEnableClientNotification").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_ClientEnableClientNotification").Field_Value = value : Save()
        End Set
    End Property


    'Email Settings
    Public Property Settings_Email_DispatchDelay() As Integer
        Get
            ' The stored key has a "2" suffix that the property name lacks, so GetSettings must
            ' use "Settings_Email_DispatchDelay2"; 25 is passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_Email_DispatchDelay2").Field_Value, 25)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_Email_DispatchDelay2").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_Email_SMTP() As String
        Get
            ' Text setting read through FormatPropertyValueToString with a default server name.
            Return FormatPropertyValueToString(GetFieldByReference("Settings_Email_SMTP").Field_Value, "smtp.email.com")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_Email_SMTP").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_Email_SMTP_Port() As String
        Get
            ' Typed as String, but the default passed is the integer 25, so the returned text
            ' depends on FormatPropertyValue's conversion.
            Return FormatPropertyValue(GetFieldByReference("Settings_Email_SMTP_Port").Field_Value, 25)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_Email_SMTP_Port").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_Email_Email() As String
        Get
            ' Text setting with a default sender passed to FormatPropertyValueToString.
            Return FormatPropertyValueToString(GetFieldByReference("Settings_Email_Email").Field_Value, "admin@email.com")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_Email_Email").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_SMTPAuthenticationEnable() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_SMTPAuthenticationEnable").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_SMTPAuthenticationEnable").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_SMTPAuthenticationUsername() As String
        Get
            ' Text setting with "" passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_SMTPAuthenticationUsername").Field_Value, "")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_SMTPAuthenticationUsername").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_SMTPAuthenticationPassword() As String
        Get
            ' Read and written as plain text in the field collection, like the other settings.
            Return FormatPropertyValue(GetFieldByReference("Settings_SMTPAuthenticationPassword").Field_Value, "")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_SMTPAuthenticationPassword").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_SMTPSPA() As Boolean
        Get
            ' Stored as "True"/"False" text with a False default.
            Return FormatPropertyValue(GetFieldByReference("Settings_SMTPSPA").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_SMTPSPA").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_FollowUp_Enable() As Boolean
        Get
            Return FormatPropertyValue(GetFieldByReference("Settings_FollowUp_Enable").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_FollowUp_Enable").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_FollowUp_Days() As Integer
        Get
            ' Integer setting with 3 passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_FollowUp_Days").Field_Value, 3)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_FollowUp_Days").Field_Value = value : Save()
        End Set
    End Property
    Public Property Settings_FirstRun() As Boolean
        Get
            ' True is passed as the default, so the setting reads True until a value is stored.
            Return FormatPropertyValue(GetFieldByReference("Settings_FirstRun").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_FirstRun").Field_Value = value : Save()
        End Set
    End Property

    Public Property Settings_AutoBackupEnable() As Boolean
        Get
            ' Stored as "True"/"False" text with a True default.
            Return FormatPropertyValue(GetFieldByReference("Settings_AutoBackupEnable").Field_Value, True)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_AutoBackupEnable").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_AutoBackupMaxCount() As Integer
        Get
            ' Integer setting with 20 passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_AutoBackupMaxCount").Field_Value, 20)
        End Get
        Set(ByVal value As Integer)
            GetFieldByReference("Settings_AutoBackupMaxCount").Field_Value = value : Save()
        End Set
    End Property
    ''' <summary>
    ''' Repairs the stored path on read in a single pass. A stored Nothing or a missing folder is
    ''' replaced by "DranoTro Files\Automatic Backups" under the user's Documents folder, which is
    ''' stored and then created.
    ''' </summary>
    Public Property Settings_AutoBackupPath() As String
        Get
            ' Read raw so that a stored Nothing can be detected before any default is applied.
            Dim varReturn As String = GetFieldByReference("Settings_AutoBackupPath").Field_Value
            ' In VB, = Nothing is also True for an empty string, so "" is treated as a missing
            ' path too.
            If varReturn = Nothing OrElse Directory.Exists(varReturn) = False Then
                varReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                ' Adds the separator only when the Documents path lacks a trailing backslash, so
                ' "C:\Docs" becomes "C:\Docs\DranoTro Files\Automatic Backups".
                If varReturn.Chars(varReturn.Length - 1) = "\" Then
                    varReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "DranoTro Files\Automatic Backups"
                Else
                    varReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\DranoTro Files\Automatic Backups"
                End If
                ' Goes through the setter, so the fallback path is stored and a batched save is
                ' queued before the folder is created.
                Me.Settings_AutoBackupPath = varReturn
                ' No Try here, unlike the attachments path, so an exception from CreateDirectory
                ' reaches the caller after the new path has already been stored.
                If Directory.Exists(varReturn) = False Then Directory.CreateDirectory(varReturn)
            End If
            ' Returns the stored value through FormatPropertyValueToString with "" as the default,
            ' not the local varReturn.
            Return FormatPropertyValueToString(GetFieldByReference("Settings_AutoBackupPath").Field_Value, "")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_AutoBackupPath").Field_Value = value : Save()
        End Set
    End Property

    Public Property Settings_RecentlyUpgraded() As Boolean
        Get
            ' Stored as "True"/"False" text with a False default.
            Return FormatPropertyValue(GetFieldByReference("Settings_RecentlyUpgraded").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Settings_RecentlyUpgraded").Field_Value = value.ToString : Save()
        End Set
    End Property
    Public Property Settings_UpgradeErrors() As String
        Get
            ' Text setting with "" passed as the default.
            Return FormatPropertyValue(GetFieldByReference("Settings_UpgradeErrors").Field_Value, "")
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Settings_UpgradeErrors").Field_Value = value : Save()
        End Set
    End Property
    ''' <summary>
    ''' A plain public list held on the instance rather than a keyed field, so GetSettings and
    ''' SetSettings do not reach it.
    ''' </summary>
    Public Settings_CurrentInstallationHistory As New ArrayList

    ''' <summary>
    ''' The permission dialog defaults are plain fields that start True on each new instance and are
    ''' kept outside the keyed field collection.
    ''' </summary>
    Public Settings_PermissionDialogDefaultSet_LastRead As Boolean = True
    Public Settings_PermissionDialogDefaultSet_LastWrite As Boolean = True
    Public Settings_PermissionDialogDefaultSet_LastModify As Boolean = True
    Public Settings_PermissionDialogDefaultSet_LastDelete As Boolean = True
    Public Settings_PermissionDialogDefaultSet_LastListContents As Boolean = True

End Class
End Namespace
