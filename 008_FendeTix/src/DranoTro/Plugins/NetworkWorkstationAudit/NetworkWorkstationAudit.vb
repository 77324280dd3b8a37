' Runs a background loop that audits each workstation in the configured network ranges and records
' it as an asset on the local server, and also offers a one-off audit of a single host. Settings
' live in one shared, lazily loaded PluginSettings object that is read from and written to an
' encoded file beside the executable, so every instance of the plugin sees the same network list
' and enabled flag. Enabling starts a thread that calls Audit_ScanNetworks, which walks each
' PluginNetwork and passes it to Audit_ScanRange, which hands each address to Audit_Workstation.
' That method creates, updates or skips the asset, then audits the host and saves the result.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Services.Server
Imports System.Threading
Imports System.Net.Dns
Imports System.IO

Namespace DranoTro.Plugins.NetworkWorkstationAudit

    <Serializable()> Public Class PluginNetworkStationAudit
        Inherits Components.Plugin

        Private Const CurrentArchitectureVersion As String = "3.0"
        Private Const CurrentGUID As String = "64171D17-6D16-4d35-9C46-1BC0046347DB"
        Private Const AssemblySecurityKey As String = "<settings-encoding-key>"

        Private varCurrentService As ServerComponentService
        Private varCurrentIterationThread As System.Threading.Thread
        Private Shared varCurrentIpAddress As String
        ''' <summary>
        ''' Shared across all instances and resolved from the application's startup folder, so the
        ''' settings file sits next to the executable.
        ''' </summary>
        Private Shared varSettingsPath As String = Application.StartupPath + "\NWA settings.config"
        ''' <summary>
        ''' Filled on first access to Settings and kept for the life of the process; Settings_Save
        ''' writes whatever this object currently holds.
        ''' </summary>
        Private Shared varSettings As PluginSettings

        Public Overrides ReadOnly Property PluginGUID() As String
            Get
                Return CurrentGUID
            End Get
        End Property

        Public Property CurrentIterationThread() As System.Threading.Thread
            Get
                Return varCurrentIterationThread
            End Get
            Set(ByVal value As Thread)
                varCurrentIterationThread = value
            End Set
        End Property

        Public Sub New()
            Settings_Load()
            ' Reading PluginEnabled here goes through the registration check and the lazily loaded
            ' Settings, so a saved enabled flag starts auditing as soon as the plugin is
            ' constructed.
            If PluginEnabled Then Enable()
        End Sub

        ''' <summary>
        ''' Reads and decodes the file with Encode and the fixed key, then deserializes it; a
        ''' missing file, a null result or any exception all produce a new PluginSettings with
        ''' auditing off and an empty network list.
        ''' </summary>
        Public Shared Function Settings_Load() As PluginSettings
            Try
                If File.Exists(varSettingsPath) = True Then
                    Dim varRead As StreamReader
                    varRead = New StreamReader(varSettingsPath)
                    Dim varData As String = Encode(varRead.ReadToEnd, AssemblySecurityKey)
                    varRead.Close()

                    Dim varDeserializedClass As PluginSettings
                    varDeserializedClass = GetDeserializedClass(varData, GetType(PluginSettings))
                    If varDeserializedClass IsNot Nothing Then
                        Return varDeserializedClass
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

        Public Shared Function Settings_Save() As Boolean
            Try
                ' Encodes with the same key as Settings_Load, so a file is only read back
                ' correctly if that pairing holds; any write or serialization error makes this
                ' return False instead of throwing.
                Dim varData As String = Encode(GetSerializedClass(Settings, Settings.GetType), AssemblySecurityKey)
                ' Passing False overwrites the whole file rather than appending to it.
                Using varWrite As New StreamWriter(varSettingsPath, False)
                    varWrite.Write(varData)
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

        Public Overrides Property PluginEnabled() As Boolean
            Get
                ' When RegistrationComplete returns False, PluginExpired is cleared and the saved
                ' flag is reported; otherwise the plugin is marked expired and always reports
                ' disabled.
                If Not RegistrationComplete(RegisteredProduct.NetworkWorkstationAudit) Then
                    Me.PluginExpired = False
                    Return Settings.PluginEnabled
                Else : Me.PluginExpired = True : Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim TRUE_STATE As Boolean = True
                If Not RegistrationComplete(RegisteredProduct.NetworkWorkstationAudit) Then
                    Me.PluginExpired = False : Settings.PluginEnabled = value
                    Select Case value
                        Case False
                            Disable()
                        ' TRUE_STATE holds True, so this case catches every True value and starts
                        ' the audit thread.
                        Case TRUE_STATE
                            Enable()
                    End Select
                Else : Me.PluginExpired = True
                End If
                ' Saves even on the expired branch, where the flag was not changed.
                Settings_Save()
            End Set
        End Property

        Public Overrides Property PluginArchitectureVersion() As String
            Get
                Return CurrentArchitectureVersion
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Overrides Sub Configure()
            Dim varFrmConfig As New frmConfig
            varFrmConfig.CurrentPlugin = Me
            varFrmConfig.ShowDialog()
        End Sub

        Public Overrides Sub Disable()
            ' Thread.Abort is the only way the endless loop in Audit_BeginAuditing stops.
            If Not varCurrentIterationThread Is Nothing Then
                varCurrentIterationThread.Abort()
                varCurrentIterationThread = Nothing
            End If
        End Sub

        Public Overrides Sub Enable()
            ' Aborts any running loop first, so repeated calls never leave two audit threads on
            ' one instance.
            If Not varCurrentIterationThread Is Nothing Then
                varCurrentIterationThread.Abort()
                varCurrentIterationThread = Nothing
            End If
            varCurrentIterationThread = New Thread(AddressOf Audit_BeginAuditing)
            varCurrentIterationThread.Start()
        End Sub

        Public Overrides Function SpecialMethod1(ByVal Arguments() As Object) As Object
            Try
                ' Expects hostname, username and password at indexes 0 to 2; a short array or an
                ' uncastable value falls into the catch and returns BadData.
                Return Me.Audit_GetAudit(CType(Arguments(0), String), CType(Arguments(1), String), CType(Arguments(2), String))
            Catch ex As Exception
                Return TheRequestResponse.BadData
            End Try
        End Function

        Public Overrides Function SpecialMethod2(ByVal Arguments() As Object) As Object
        End Function

        Public Overrides Function SpecialMethod5(ByVal Arguments() As Object) As Object
            ' Returns True exactly when the plugin is considered expired, matching the check in
            ' PluginEnabled.
            If Not RegistrationComplete(RegisteredProduct.NetworkWorkstationAudit) Then
                Me.PluginExpired = False : Return False
            Else : Me.PluginExpired = True : Return True : End If
        End Function

        Public Sub Audit_BeginAuditing()
            Do
                Audit_ScanNetworks()
                ' 100000 * 60 milliseconds is 6,000,000 ms, so full scans start about 100 minutes
                ' apart.
                Thread.Sleep(100000 * 60)
            Loop
        End Sub

        Public Sub Audit_ScanNetworks()
            For Each varCurrentNetwork As PluginNetwork In Settings.PluginNetworks
                Audit_ScanRange(varCurrentNetwork)
            Next
        End Sub

        Public Sub Audit_ScanRange(ByVal Network As PluginNetwork)
            Dim varCurrentIPs As ArrayList = Audit_GetIPs(Network.Network_IP1, Network.Network_IP2)
            ' Looked up once per range so that Audit_Workstation can recognise the server's own
            ' address.
            Dim varCurrentServerIP As String = dtFunctions.IP_GetIPAddress.ToString
            For Each varCurrentHost As String In varCurrentIPs
                Audit_Workstation(varCurrentHost, varCurrentServerIP, Network.Network_Username, Network.Network_Password, Network.Network_KeepUpToDate)
            Next
        End Sub

        Public Sub Audit_Workstation(ByVal Hostname As String, ByVal ServerIpAddress As String, ByVal Network_Username As String, ByVal Network_Password As String, Optional ByVal Network_KeepUpToDate As Boolean = False)
            Try
                'Create the web services object
                WebServicesLayer.Services.CurrentUser = New User
                ' Service is shared, so the client pointing at the local server port is created
                ' only on the first audit.
                If WebServicesLayer.Services.Service Is Nothing Then
                    WebServicesLayer.Services.Service = New ServerComponentService : WebServicesLayer.Services.Service.Url = "http://localhost:" + CStr(Me.PluginServerPort) + "/FendeTix/DranoTro.soap"
                End If

                'Retrieve additional information from the asset
                Dim varCurrentHostname As String
                ' When the host is the server itself, the audit connects to "localhost" instead of
                ' its network address.
                If ServerIpAddress = Hostname Then varCurrentHostname = "localhost" Else varCurrentHostname = Hostname : GetHostByAddress(varCurrentHostname)
                Dim varMode As TheCurrentMode = TheCurrentMode.Add
                Dim varRetrievedAsset As Asset
                Dim varExistingCheck As Response
                Try
                    ' Any lookup failure is swallowed, which leaves the mode as Add and creates a
                    ' new asset for the host.
                    varExistingCheck = AssetManagement.Asset_Retrieve(Hostname)
                    If varExistingCheck.Response = TheRequestResponse.True Then
                        varRetrievedAsset = CType(varExistingCheck.ReturnObject, Asset)
                        If Not varRetrievedAsset Is Nothing Then
                            ' An existing asset is re-audited only if it is flagged to be kept up
                            ' to date; otherwise the host is skipped entirely.
                            Select Case varRetrievedAsset.Asset_KeepUpToDate
                                Case True : varMode = TheCurrentMode.Edit
                                Case Else : Return
                            End Select
                        End If
                    End If
                Catch ex As Exception
                End Try
                ' Add starts from an empty Asset, while Edit keeps the retrieved one so its
                ' Identifier and other stored fields survive the update.
                Select Case varMode
                    Case TheCurrentMode.Add
                        varRetrievedAsset = New Asset
                    Case TheCurrentMode.Edit
                End Select

                'Perform an audit against the computer
                Dim varAudit As AssetAudit
                varAudit = New AssetAudit(varRetrievedAsset)
                ' Nothing is saved unless the remote audit reports True.
                If varAudit.Retrieve(varCurrentHostname, Network_Username, Network_Password) = TheRequestResponse.True Then
                    'Retrieve all information from the audit
                    varAudit.ConvertToAsset(varRetrievedAsset)

                    'Manage this asset
                    varRetrievedAsset.Asset_Name = "Workstation: " + varRetrievedAsset.Asset_ComputerName
                    varRetrievedAsset.Asset_Manufacturer = varRetrievedAsset.Asset_Manufacturer
                    varRetrievedAsset.Asset_Host = Hostname

                    ' VB treats Nothing as equal to "", so a missing owner is handled like an
                    ' empty one; with owner "owner1" on PC01 the name becomes "Workstation: PC01,
                    ' Owner: owner1".
                    If varRetrievedAsset.Asset_PrimaryOwner <> "" Then
                        varRetrievedAsset.Asset_Name += ", Owner: " + varRetrievedAsset.Asset_PrimaryOwner
                        varRetrievedAsset.Asset_AllocatedType = TheObjectType.User
                        varRetrievedAsset.Asset_AllocatedTo = varRetrievedAsset.Asset_PrimaryOwner
                    End If

                    'What should the  asset be kept up to date AKA audited again?
                    If varMode = TheCurrentMode.Add Then varRetrievedAsset.Asset_KeepUpToDate = Network_KeepUpToDate

                    'Save the details of the asset
                    Dim varSerializedObject As String = GetSerializedClass(varRetrievedAsset, varRetrievedAsset.GetType())
                    If varMode = TheCurrentMode.Add Then
                        AssetManagement.Asset_Create(PluginServerUsername, PluginServerPassword, varRetrievedAsset)
                    ElseIf varMode = TheCurrentMode.Edit Then
                        ' Updates the stored record through its Identifier, which must convert to
                        ' an Integer or the outer catch swallows the save.
                        AssetManagement.Asset_Edit(PluginServerUsername, PluginServerPassword, CType(varRetrievedAsset.Identifier, Integer), varRetrievedAsset)
                    End If
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Has no declared return type, so it returns an Object: the converted asset on success,
        ''' the failing TheRequestResponse value otherwise, or BadData on an exception.
        ''' </summary>
        Public Function Audit_GetAudit(ByVal Hostname As String, ByVal Username As String, ByVal Password As String)
            Try
                Dim varAudit As AssetAudit
                varAudit = New AssetAudit(New Asset)
                Dim varResponse As TheRequestResponse = varAudit.Retrieve(Hostname, Username, Password)
                If varResponse = TheRequestResponse.True Then
                    Return varAudit.ConvertToAsset(Nothing)
                Else : Return varResponse
                End If
            Catch ex As Exception
                Return TheRequestResponse.BadData
            End Try
        End Function

    End Class

    ''' <summary>
    ''' One scan target: an address range from Network_IP1 to Network_IP2, plus the credentials used
    ''' for every host in it; Network_KeepUpToDate is applied only to assets created from this
    ''' range.
    ''' </summary>
    <Serializable()> Public Class PluginNetwork

        Public Network_Username As String
        Public Network_Password As String
        Public Network_IP1 As String
        Public Network_IP2 As String
        Public Network_KeepUpToDate As Boolean
        Public Network_Title As String
    End Class

End Namespace
