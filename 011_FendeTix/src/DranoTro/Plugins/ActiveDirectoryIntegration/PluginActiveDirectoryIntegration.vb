' Keeps this directory-import plugin's settings in a file beside the executable and, while the
' plugin is enabled, runs a low-priority background thread that periodically reads user records
' from a directory server and creates matching users. Settings is a lazily loaded shared
' PluginSettings object, and Settings_Save writes it back after every change, including changes to
' the enable flag and the exclusion list. Enable starts Sync_BeginSynchronization, which sleeps
' and then calls Sync_BeginImport. That method opens a DirectoryServiceInterface connection, turns
' each record into a User through GenerateUser and the field map from
' GenerateMappedFields_DirectoryServices, skips excluded names, and passes the rest to
' UserManagement.User_Create. The host reaches authentication, exclusion and the registration
' check through the SpecialMethod overrides.
#Region "Imports"

Imports FendeTix.DranoTro.Components.Services.Server
Imports FendeTix.DranoTro.Components
Imports System.xml.serialization
Imports System.IO


#End Region

Namespace DranoTro.Plugins.ActiveDirectoryIntegration
    ''' <summary>
    ''' XmlInclude tells an XmlSerializer about UserSecurityPolicy, the type held by
    ''' Settings_ImportSecurityPolicy.
    ''' </summary>
    <Serializable(), XmlInclude(GetType(UserSecurityPolicy)) > _
    Public Class PluginSettings

#Region "Properties"

        ''' <summary>
        ''' This is the stored enable flag; callers read it through the PluginEnabled property,
        ''' which also applies the registration check.
        ''' </summary>
        Public PluginEnabled As Boolean

        ''' <summary>
        ''' The server, username and password are passed to OpenConnection on every import pass, and
        ''' AdServer is also the target of SpecialMethod1's authentication.
        ''' </summary>
        Public AdServer As String
        Public AdUsername As String
        Public AdPassword As String
        ''' <summary>
        ''' When this is False the timer loop keeps running but skips every import pass.
        ''' </summary>
        Public AdEnableSync As Boolean = False
        ''' <summary>
        ''' Usernames the import skips. UserIsExcluded compares them case-insensitively. Both the
        ''' host calls and the sync thread touch this list, so every access locks its SyncRoot.
        ''' </summary>
        Public AdExcludedItems As New ArrayList

        ''' <summary>
        ''' A value of 0 maps Username from cn and 1 maps it from sAMAccountName; any other value
        ''' adds no Username mapping.
        ''' </summary>
        Public Settings_ImportUsernameType As Integer = 1
        Public Settings_ImportUserAccountType As TheUserType
        Public Settings_ImportUserAuthenticate As Boolean = True
        Public Settings_ImportUserPassword As String
        Public Settings_ImportSyncRate As Integer = 2
        ''' <summary>
        ''' Minutes between import passes. For example, 15 gives a sleep of 60000 * 15 = 900,000 ms.
        ''' </summary>
        Public Settings_ImportSyncRatePrimary As Integer = 15
        Public Settings_ImportTableName As String = "user"
        ''' <summary>
        ''' Every imported user receives this same policy object as its security restrictions.
        ''' </summary>
        Public Settings_ImportSecurityPolicy As New UserSecurityPolicy


#End Region

    End Class

    <Serializable()> Public Class PluginActiveDirectoryIntegration
        Inherits Plugin

#Region "Declarations"

        Private Const CurrentArchitectureVersion As String = "3.0"
        Private Const CurrentGUID As String = "87DA061D-8535-424c-B322-F1EFB6E158D2"
        ''' <summary>
        ''' Settings_Save and Settings_Load pass this same key to Encode.
        ''' </summary>
        Private Const AssemblySecurityKey As String = "<ASSEMBLY-SECURITY-KEY>"

        Private varCurrentService As ServerComponentService
        Private varCurrentIterationThread As Threading.Thread
        ''' <summary>
        ''' The path is built from Application.StartupPath, so all instances in one installation
        ''' share a single settings file.
        ''' </summary>
        Private Shared varSettingsPath As String = Application.StartupPath & "\Active Directory Integration Settings.config"
        ''' <summary>
        ''' This stays Nothing until the Settings property is first read.
        ''' </summary>
        Private Shared varSettings As PluginSettings
        ''' <summary>
        ''' Sync_BeginImport replaces this at the start of each pass.
        ''' </summary>
        Private DirectoryInterface As DirectoryServiceInterface

#End Region

#Region "Properties"

        Public Overrides ReadOnly Property PluginGUID() As String
            Get
                Return CurrentGUID
            End Get
        End Property
        Public Property CurrentService() As ServerComponentService
            Get
                Dim varSoapUrl As String = "http://localhost:" & PluginServerPort & "/FendeTix/DranoTro.soap"
                If varCurrentService Is Nothing Then
                    varCurrentService = New ServerComponentService
                    varCurrentService.Url = varSoapUrl
                    Return varCurrentService
                Else
                    If varCurrentService.Url <> varSoapUrl Then
                        varCurrentService = New ServerComponentService
                        varCurrentService.Url = varSoapUrl
                    End If
                    Return varCurrentService
                End If
            End Get
            Set(ByVal Value As ServerComponentService)
                varCurrentService = Value
            End Set
        End Property

        Public Property CurrentIterationThread() As Threading.Thread
            Get
                Return varCurrentIterationThread
            End Get
            Set(ByVal Value As Threading.Thread)
                varCurrentIterationThread = Value
            End Set
        End Property
        ''' <summary>
        ''' If PluginEnabled reports True, the sync thread starts as soon as the plugin is
        ''' constructed.
        ''' </summary>
        Public Sub New()
            Settings_Load()
            If PluginEnabled = True Then
                Enable()
            End If
        End Sub

        ''' <summary>
        ''' Every failure path returns a new default PluginSettings, so callers never receive
        ''' Nothing.
        ''' </summary>
        Public Shared Function Settings_Load() As PluginSettings
            Try
                If File.Exists(varSettingsPath) Then
                    Dim varReader As New StreamReader(varSettingsPath)
                    ' The file text goes through Encode with the same key Settings_Save uses
                    ' before it is deserialized.
                    Dim varValue As String = Encode(varReader.ReadToEnd(), PluginActiveDirectoryIntegration.AssemblySecurityKey)
                    varReader.Close()
                    Dim varClass As PluginSettings = GetDeserializedClass(varValue, GetType(PluginSettings))
                    If Not varClass Is Nothing Then
                        Return varClass
                    Else
                        Return New PluginSettings
                    End If
                Else
                    Return New PluginSettings
                End If
            Catch ex As Exception
                Return New PluginSettings
            End Try
        End Function
        ''' <summary>
        ''' Serializes the cached varSettings and overwrites the file, because append is False. Any
        ''' exception yields False instead of propagating; this includes the case where varSettings
        ''' has not yet been loaded through Settings.
        ''' </summary>
        Public Shared Function Settings_Save() As Boolean
            Try
                Dim varValue As String = Encode(GetSerializedClass(varSettings, varSettings.GetType), PluginActiveDirectoryIntegration.AssemblySecurityKey)
                Using varWriter As New StreamWriter(varSettingsPath, False)
                    varWriter.Write(varValue)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Shared ReadOnly Property Settings() As PluginSettings
            Get
                If varSettings Is Nothing Then
                    varSettings = Settings_Load()
                End If
                Return varSettings
            End Get
        End Property
        ''' <summary>
        ''' Both accessors branch on RegistrationManagement.RegistrationComplete for ActiveDirectory
        ''' and mirror the result into PluginExpired. The getter returns the stored flag only when
        ''' that call returns False. The setter stores the flag and starts or stops the thread only
        ''' in that same branch, but it saves the settings in both branches.
        ''' </summary>
        Overrides Property PluginEnabled() As Boolean
            Get
                If Not RegistrationManagement.RegistrationComplete(RegistrationManagement.RegisteredProduct.ActiveDirectory) Then
                    PluginExpired = False
                    Return Settings.PluginEnabled
                Else
                    PluginExpired = True
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Not RegistrationManagement.RegistrationComplete(RegistrationManagement.RegisteredProduct.ActiveDirectory) Then
                    PluginExpired = False
                    Settings.PluginEnabled = Value
                    Select Case Value
                        Case False
                            Disable()
                        Case True
                            Enable()
                        Case Else
                            'do nothing
                    End Select
                Else
                    PluginExpired = True
                End If
                Settings_Save()
            End Set
        End Property
        ''' <summary>
        ''' The version is fixed, and assignments are ignored.
        ''' </summary>
        Overrides Property PluginArchitectureVersion() As String
            Get
                Return PluginActiveDirectoryIntegration.CurrentArchitectureVersion
            End Get
            Set(ByVal Value As String)
                'do nothing
            End Set
        End Property
#End Region

#Region "Methods"

        ''' <summary>
        ''' Shows the configuration dialog modally, with this instance available to it as
        ''' CurrentPlugin.
        ''' </summary>
        Public Overrides Sub Configure()
            Dim varConfigForm As New frmConfig
            varConfigForm.CurrentPlugin = Me
            varConfigForm.ShowDialog()
        End Sub
        ''' <summary>
        ''' Aborting the thread is the only way the endless sync loop stops. Clearing the reference
        ''' lets a later Enable start a new thread.
        ''' </summary>
        Overrides Sub Disable()

            If Not varCurrentIterationThread Is Nothing Then
                varCurrentIterationThread.Abort()
                varCurrentIterationThread = Nothing
            End If

        End Sub

        ''' <summary>
        ''' Any existing thread is aborted first, so each instance runs at most one sync loop.
        ''' Errors from that abort are ignored so that the new thread still starts.
        ''' </summary>
        Overrides Sub Enable()
            Try
                If Not varCurrentIterationThread Is Nothing Then
                    varCurrentIterationThread.Abort()
                    varCurrentIterationThread = Nothing
                End If
            Catch ex As Exception

            End Try
            varCurrentIterationThread = New Threading.Thread(AddressOf Sync_BeginSynchronization)
            varCurrentIterationThread.Priority = Threading.ThreadPriority.Lowest
            varCurrentIterationThread.Start()
        End Sub
        ''' <summary>
        ''' Expects exactly two arguments, a username and a password, and returns a boxed Boolean.
        ''' The result is True only when Authenticate against Settings.AdServer returns Successful.
        ''' A disabled plugin, a wrong argument count, any other result, or an exception all yield
        ''' False. Each call uses its own connector, separate from the sync's DirectoryInterface.
        ''' </summary>
        Public Overrides Function SpecialMethod1(ByVal Arguments() As Object) As Object
            'authenticates
            Try
                If Me.PluginEnabled = True AndAlso Arguments.Length = 2 Then

                    Dim varUsername As String = Arguments(0)
                    Dim varPassword As String = Arguments(1)

                    Dim varConnector As New DirectoryServiceInterface
                    Select Case varConnector.Authenticate(Settings.AdServer, varUsername, varPassword)
                        Case DatabaseOperation.InvalidPassword
                            Return False
                        Case DatabaseOperation.Failed
                            Return False
                        Case DatabaseOperation.Successful
                            Return True
                    End Select
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Expects exactly one argument and adds it to the exclusion list. The settings file is
        ''' saved only when the item is new. The result is True even if the item was already
        ''' present. Contains compares strings case-sensitively, so "Bob" and "bob" are both stored.
        ''' </summary>
        Public Overrides Function SpecialMethod2(ByVal Arguments() As Object) As Object
            'exclude username
            Try
                If Arguments.Length = 1 Then
                    SyncLock Settings.AdExcludedItems.SyncRoot
                        If Settings.AdExcludedItems.Contains(Arguments(0)) = False Then
                            Settings.AdExcludedItems.Add(Arguments(0))
                            Settings_Save()
                        End If
                    End SyncLock
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns True when registration is complete and records the same answer in PluginExpired.
        ''' </summary>
        Public Overrides Function SpecialMethod5(ByVal Arguments() As Object) As Object
            If Not RegistrationManagement.RegistrationComplete(RegistrationManagement.RegisteredProduct.ActiveDirectory) Then
                PluginExpired = False
                Return False
            Else
                PluginExpired = True
                Return True
            End If
        End Function
#End Region

#Region "Component Synchronization Methods"

        ''' <summary>
        ''' The loop never ends on its own; only an Abort from Disable or Enable stops it. Because
        ''' it sleeps first, the first import runs one full interval after the plugin is enabled.
        ''' Any exception is logged and the loop continues.
        ''' </summary>
        Public Sub Sync_BeginSynchronization()
            Do
                Try
                    ' The rate is read again on every pass, so a change takes effect at the next
                    ' sleep.
                    Threading.Thread.Sleep(60000 * Settings.Settings_ImportSyncRatePrimary)
                    If Settings.AdEnableSync = True Then
                        Sync_BeginImport()
                    End If
                Catch ex As Exception
                    GenerateSystemLogEntry(ex)
                End Try
            Loop
        End Sub
        ''' <summary>
        ''' If OpenConnection returns anything other than Successful, the pass does nothing and logs
        ''' nothing. Once the connection is open, the Finally block closes it however the reading
        ''' ends.
        ''' </summary>
        Public Sub Sync_BeginImport()
            DirectoryInterface = Nothing
            DirectoryInterface = New DirectoryServiceInterface
            Dim varResponse As DatabaseOperation = DirectoryInterface.OpenConnection(Settings.AdServer, Settings.AdUsername, Settings.AdPassword)
            If varResponse = DatabaseOperation.Successful Then
                Try
                    Dim varTable As DatabaseRecordCollection = DirectoryInterface.OpenTable(Settings.Settings_ImportTableName)
                    ' Each record has its own Try, so one bad record is logged and the remaining
                    ' records are still imported.
                    For Each varRecord As DatabaseRecord In varTable
                        Try
                            Dim varNewUser As User = GenerateUser(varRecord)
                            If Not varNewUser Is Nothing Then
                                If Not UserIsExcluded(varNewUser.User_Name) Then
                                    Try
                                        ' A blank username, for example from a missing mapped
                                        ' attribute, is skipped silently.
                                        If Not varNewUser.User_Name = "" Then
                                            varNewUser.Path = "\Users"
                                            Dim varImportResponse As Response = UserManagement.User_Create(varNewUser)
                                            ' Users created on earlier passes come back as
                                            ' User_UsernameAlreadyUsed on every later pass, so
                                            ' that result is not logged; every other failure is
                                            ' logged with its error message.
                                            If varImportResponse.Response = TheRequestResponse.True Then
                                                LogManagement.Log_CreateEntry("IMPORTED USER: " & varNewUser.User_Name & " imported from Active Directory.", "Active Directory Plugin")
                                            ElseIf varImportResponse.Response <> TheRequestResponse.User_UsernameAlreadyUsed Then
                                                LogManagement.Log_CreateEntry("ADI ERROR: Unable to import user " & varNewUser.User_Name & " from Active Directory (" & varImportResponse.ToErrorMessage() & ").", "Active Directory Plugin")
                                            End If
                                        End If
                                    Catch ex As Exception
                                        LogManagement.Log_CreateEntry("ADI ERROR: Unable to import user " & varNewUser.User_Name & " from Active Directory (" & ex.Message & ").", "Active Directory Plugin")
                                    Finally
                                        ' The Finally block disposes the user whether creation
                                        ' succeeded, failed or threw.
                                        varNewUser.Dispose()
                                        varNewUser = Nothing
                                    End Try
                                End If
                            End If
                        Catch ex As Exception
                            LogManagement.Log_CreateEntry("ADI ERROR: Unable to import user from Active Directory (" & ex.Message & ").", "Active Directory Plugin")
                        End Try
                    Next
                    varTable.Clear()
                Finally
                    DirectoryInterface.CloseConnection()
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Starts from the import defaults in Settings, then overwrites them with mapped attributes
        ''' through SetValue. Attributes missing from the record are skipped. A failure on one field
        ''' is swallowed, which leaves that field at its earlier value while the other fields are
        ''' still filled.
        ''' </summary>
        Public Function GenerateUser(ByVal Record As DatabaseRecord) As User
            Dim varNewUser As New User
            varNewUser.User_Password = Settings.Settings_ImportUserPassword
            varNewUser.User_Type = Settings.Settings_ImportUserAccountType
            varNewUser.User_AuthenticateActiveDirectory = Settings.Settings_ImportUserAuthenticate
            varNewUser.User_SecurityRestrictions = Settings.Settings_ImportSecurityPolicy
            For Each varField As MappedField In GenerateMappedFields_DirectoryServices()
                Try
                    ' Directory attribute names ignore case (Mono's directory services give them in
                    ' lower case), so the record's field is found the same way.
                    Dim varName As String = varField.MappedFieldValue
                    ' For example, a map entry of sAMAccountName with a record field named
                    ' samaccountname changes varName to samaccountname. If several fields match,
                    ' the last one wins.
                    For Each varRecordField As DatabaseField In Record
                        If String.Equals(varRecordField.Name, varName, StringComparison.OrdinalIgnoreCase) Then varName = varRecordField.Name
                    Next
                    If Not Record.Fields(varName) Is Nothing Then
                        Dim varValue As Object = Record.Fields(varName).Value
                        ' A string longer than 255 characters is cut to its first 254, so a
                        ' 300-character value keeps 254 characters.
                        If TypeOf varValue Is String Then
                            If varValue.ToString.Length > 255 Then
                                varValue = varValue.ToString.Substring(0, 254)
                            End If
                        End If
                        varNewUser.SetValue(varField.MappedFieldName, FormatProperty(varValue))
                    End If
                Catch ex As Exception

                End Try
            Next
            Return varNewUser
        End Function

        ''' <summary>
        ''' Each MappedField pairs a user property name with a directory attribute. The Username
        ''' mapping comes first, chosen by Settings_ImportUsernameType.
        ''' </summary>
        Public Function GenerateMappedFields_DirectoryServices() As MappedFieldCollection
            Dim varMappedFields As New MappedFieldCollection
            Select Case Settings.Settings_ImportUsernameType
                Case 0
                    varMappedFields.Add(New MappedField("Username", "cn"))
                Case 1
                    varMappedFields.Add(New MappedField("Username", "sAMAccountName"))
            End Select
            varMappedFields.Add(New MappedField("First Name", "givenName"))
            varMappedFields.Add(New MappedField("Last Name", "sn"))
            varMappedFields.Add(New MappedField("Phone", "telephoneNumber"))
            varMappedFields.Add(New MappedField("Email", "mail"))
            varMappedFields.Add(New MappedField("Department", "department"))
            varMappedFields.Add(New MappedField("Location", "physicalDeliveryOfficeName"))
            varMappedFields.Add(New MappedField("Comments", "description"))
            varMappedFields.Add(New MappedField("Company", "company"))
            Return varMappedFields
        End Function
        ''' <summary>
        ''' Compares lower-cased forms, so "Admin" matches "admin". Any exception, such as a Nothing
        ''' username or a non-string item in the list, yields False, which means the user is not
        ''' excluded.
        ''' </summary>
        Public Function UserIsExcluded(ByVal Username As String) As Boolean
            Try
                SyncLock Settings.AdExcludedItems.SyncRoot
                    For Each varItem As String In Settings.AdExcludedItems
                        If varItem.ToLower = Username.ToLower Then
                            Return True
                        End If
                    Next
                End SyncLock
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Nothing and the empty string both give "" because VB's string comparison treats them as
        ''' equal. If the trimmed value is wrapped in matching double or single quotes, every quote
        ''' character anywhere in it is removed and the result is formatted again; for example,
        ''' 'it's' becomes its. The recursion ends because no quotes remain. Otherwise line-feed
        ''' characters are removed, carriage returns are kept, and the text goes to EncodeString. An
        ''' exception falls back to EncodeString of the original value.
        ''' </summary>
        Public Function FormatProperty(ByRef Value As String) As String
            Dim varResponse As String = Nothing
            Try
                If Value = Nothing Then
                    varResponse = ""
                Else
                    If (Value.Trim.StartsWith(Chr(34)) And Value.Trim.EndsWith(Chr(34))) Or (Value.Trim.StartsWith(Chr(39)) And Value.Trim.EndsWith(Chr(39))) Then
                        varResponse = FormatProperty(System.Text.RegularExpressions.Regex.Replace(Value, Chr(34) & "|" & Chr(39), ""))
                    Else
                        varResponse = EncodeString(System.Text.RegularExpressions.Regex.Replace(Value, "\n", ""))
                    End If
                End If
            Catch ex As Exception
                varResponse = EncodeString(Value)
            End Try
            Return varResponse
        End Function
#End Region


    End Class
End Namespace
