' Discovers plugin assemblies in the Plugins folder under the application startup path and loads
' them into the session's shared plugin table, keyed by each assembly's product attribute.
' Plugin_LoadPlugins clears that table and the expired list, checks the plugin setting and makes
' sure the plugin service account exists. It then hands each file to Plugin_LoadPlugin, which
' filters by extension and description attribute, creates the plugin by reflection and fills in
' its connection and version details. Plugins that report themselves expired are gathered so that
' one dialog can list them after the scan. The lookup helpers read the same table afterwards.
Namespace DranoTro.Plugins
    Module Plugins
        ''' <summary>
        ''' Names of loaded plugins whose PluginExpired flag was set. Plugin_LoadPlugins clears it
        ''' at the start of each run and Plugin_LoadPlugin fills it.
        ''' </summary>
        Public ExpiredPlugins As ArrayList = New ArrayList
        ''' <summary>
        ''' Compared with each plugin's own PluginArchitectureVersion to mark mismatched plugins as
        ''' incompatible in their version text. The property has no declared type, so that
        ''' comparison is late-bound.
        ''' </summary>
        Public ReadOnly Property PluginArchitectureVersion()
            Get
                Return AssemblyPluginArchitectureVersion
            End Get
        End Property
        Public Sub Plugin_GeneratePluginUserAccount()
            ' Creates the account that loaded plugins are told to log in with, but only when a
            ' lookup by that name does not answer True, so repeated loads do not add duplicates.
            If (Components.UserManagement.User_Retrieve("DranoTro Plugin Account").Response <> TheRequestResponse.[True]) Then
                Dim newPluginUser As New Components.User
                newPluginUser.User_Name = "DranoTro Plugin Account"
                newPluginUser.User_Type = TheUserType.Administrator
                Dim newUserSecuirtyPolicy As Components.UserSecurityPolicy
                ' The account is administrator-typed, but its policy restricts creating, deleting
                ' and modifying users; the operations are stored by their enum names.
                Dim RestrictedOps As New ArrayList
                RestrictedOps.Add(TheSecurityOperation.User_Create.ToString)
                RestrictedOps.Add(TheSecurityOperation.User_Delete.ToString)
                RestrictedOps.Add(TheSecurityOperation.User_Modify.ToString)
                newUserSecuirtyPolicy = New Components.UserSecurityPolicy

                newUserSecuirtyPolicy.RestrictedOperations = RestrictedOps

                newPluginUser.User_SecurityRestrictions = newUserSecuirtyPolicy

                newPluginUser.Path = "\Users"
                Components.UserManagement.User_Create(newPluginUser)

            End If
        End Sub
        ''' <summary>
        ''' LoadOnlyEDC is passed to every file, so when it is True only the database connector is
        ''' instantiated. Both collections are cleared first, so they reflect only this scan.
        ''' Nothing is loaded when the plugin setting, which defaults to True, is off. GetFiles
        ''' reads only the top level of the folder, so subfolders are not scanned.
        ''' </summary>
        Public Sub Plugin_LoadPlugins(ByVal LoadOnlyEDC As Boolean)
            Try
                Session.Server.CurrentLoadedPlugins.Clear()
                ExpiredPlugins.Clear()
                If CType(Session.Server.CurrentSession.GetSettings("chkEnablePlugins", True), Boolean) Then
                    Plugin_GeneratePluginUserAccount()
                    If IO.Directory.Exists(Application.StartupPath & "\Plugins") Then
                        Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(Application.StartupPath & "\Plugins")
                        Dim dFiles() As IO.FileInfo = di.GetFiles
                        For Each df As IO.FileInfo In dFiles
                            Plugin_LoadPlugin(df.FullName, LoadOnlyEDC)
                        Next
                        ' The expiry dialog lists all expired plugins at once, after every file
                        ' has been tried, unless the user has suppressed it.
                        If Session.Server.CurrentSession.Settings_DontShowPluginExiry = False Then
                            ' A service has no window to show the notice in.
                            If ExpiredPlugins.Count > 0 And Not Session.Server.IsServiceMode Then
                                Dim pluginExpired As Forms.frmPluginsExpired = New Forms.frmPluginsExpired
                                pluginExpired.ExpiredPlugins = ExpiredPlugins
                                pluginExpired.ShowDialog()

                            End If

                        End If
                    End If
                End If
            Catch ex As Exception
                'Failed to load plugins for some reason.
                dtFunctions.GenerateSystemLogEntry(ex, Not Session.Server.IsServiceMode)
            End Try
        End Sub
        ''' <summary>
        ''' Returns True only when a new plugin was added to the table. Files without a .dll
        ''' extension are rejected before loading. A .dll is loaded, but it is ignored unless its
        ''' description attribute equals the plugin marker text; a missing attribute reads as empty
        ''' text and is skipped too.
        ''' </summary>
        Public Function Plugin_LoadPlugin(ByVal Path As String, ByVal LoadOnlyEDC As Boolean) As Boolean
            Try
                Dim pFile As IO.FileInfo = New IO.FileInfo(Path)
                Dim assemFile As IO.FileInfo
                If pFile.Extension = ".dll" Then
                    assemFile = pFile
                Else
                    Return False
                End If
                Dim pluginAssembly As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(assemFile.FullName)
                If Plugin_GetAssemblyDescription(pluginAssembly) = "DranoTro Plugin" Then
                    Dim LoadedPlugin As Components.Plugin = Nothing
                    ' The product attribute serves both as the full type name handed to
                    ' CreateInstance and as the table key.
                    Dim PluginKey As String = Plugin_GetAssemblyProduct(pluginAssembly)
                    Dim AssemblyTitle As String = Plugin_GetAssemblyTitle(pluginAssembly)

                    ' In connector-only mode any other assembly leaves LoadedPlugin as Nothing,
                    ' and the check below skips it.
                    If LoadOnlyEDC = True Then
                        If AssemblyTitle = "DranoTro Enterprise Database Connector" Then
                            LoadedPlugin = CType(pluginAssembly.CreateInstance(Plugin_GetAssemblyProduct(pluginAssembly)), Components.Plugin)
                        End If
                    Else
                        LoadedPlugin = CType(pluginAssembly.CreateInstance(Plugin_GetAssemblyProduct(pluginAssembly)), Components.Plugin)

                    End If

                    ' A second assembly with a key that is already in the table is ignored and
                    ' returns False, so the plugin loaded earlier keeps its entry.
                    If LoadedPlugin IsNot Nothing And Not Session.Server.CurrentLoadedPlugins.ContainsKey(PluginKey) Then
                        LoadedPlugin.PluginName = AssemblyTitle
                        LoadedPlugin.PluginServerUsername = "DranoTro Plugin Account"
                        LoadedPlugin.PluginServerPassword = ""
                        LoadedPlugin.PluginServerPort = Session.Server.CurrentSession.Settings_DefaultTCPipPort
                        If LoadedPlugin.PluginArchitectureVersion = PluginArchitectureVersion Then
                            LoadedPlugin.PluginVersion = pluginAssembly.GetName().Version.ToString
                        Else
                            LoadedPlugin.PluginVersion = pluginAssembly.GetName().Version.ToString & " (Incompatible)"
                        End If
                        LoadedPlugin.PluginPath = pFile.FullName

                        ' This call runs before PluginExpired is read for the connector switch and
                        ' for the expired list.
                        LoadedPlugin.SpecialMethod5(Nothing)
                        ' The connector turns on database connector mode only when it is not
                        ' expired; an expired connector is still added to the table.
                        If LoadedPlugin.PluginName = "DranoTro Enterprise Database Connector" Then
                            If LoadedPlugin.PluginExpired = False Then
                                Components.Data.DataManagement.EdcEnabled = True
                            End If

                        End If
                        Session.Server.CurrentLoadedPlugins.Add(PluginKey, LoadedPlugin)
                        If LoadedPlugin.PluginExpired = True Then
                            ExpiredPlugins.Add(LoadedPlugin.PluginName)
                        End If
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception

                ' Load failures are reported for each file with the message and stack trace. The
                ' method returns False so the scan moves on to the next file.
                MessageBox.Show("An error occurred while attempting to load a plugin.  The error returned was:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Application.ProductVersion, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Each of the three attribute readers returns empty text when its attribute is absent, so
        ''' callers can compare strings without null checks.
        ''' </summary>
        Private Function Plugin_GetAssemblyDescription(ByVal PluginAssembly As System.Reflection.Assembly) As String
            If PluginAssembly.IsDefined(GetType(System.Reflection.AssemblyDescriptionAttribute), True) Then
                Dim ADesc As System.Reflection.AssemblyDescriptionAttribute = CType(Attribute.GetCustomAttribute(PluginAssembly, GetType(System.Reflection.AssemblyDescriptionAttribute)), System.Reflection.AssemblyDescriptionAttribute)
                Return (ADesc.Description)
            Else
                Return ""
            End If
        End Function
        Private Function Plugin_GetAssemblyProduct(ByVal PluginAssembly As System.Reflection.Assembly) As String
            If PluginAssembly.IsDefined(GetType(System.Reflection.AssemblyProductAttribute), True) Then
                Dim ADesc As System.Reflection.AssemblyProductAttribute = CType(Attribute.GetCustomAttribute(PluginAssembly, GetType(System.Reflection.AssemblyProductAttribute)), System.Reflection.AssemblyProductAttribute)
                Return (ADesc.Product)
            Else
                Return ""
            End If
        End Function
        Private Function Plugin_GetAssemblyTitle(ByVal PluginAssembly As System.Reflection.Assembly) As String
            If PluginAssembly.IsDefined(GetType(System.Reflection.AssemblyTitleAttribute), True) Then
                Dim ADesc As System.Reflection.AssemblyTitleAttribute = CType(Attribute.GetCustomAttribute(PluginAssembly, GetType(System.Reflection.AssemblyTitleAttribute)), System.Reflection.AssemblyTitleAttribute)
                Return (ADesc.Title)
            Else
                Return ""
            End If
        End Function
        ''' <summary>
        ''' Looks up by the product key used when loading. Returns False when the key is absent or
        ''' if the lookup or cast throws.
        ''' </summary>
        Public Function Plugin_IsPluginEnabled(ByVal PluginTypeKey As String) As Boolean
            Try
                If Session.Server.CurrentLoadedPlugins.Contains(PluginTypeKey) Then
                    Dim TargetPlugin As Components.Plugin = CType(Session.Server.CurrentLoadedPlugins(PluginTypeKey), Components.Plugin)
                    Return TargetPlugin.PluginEnabled
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Returns Nothing when the key is absent or the stored value cannot be cast to a plugin.
        ''' </summary>
        Public Function Plugin_GetPlugin(ByVal PluginTypeKey As String) As Components.Plugin
            Try
                If Session.Server.CurrentLoadedPlugins.Contains(PluginTypeKey) Then
                    Return CType(Session.Server.CurrentLoadedPlugins(PluginTypeKey), Components.Plugin)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' The full type name here doubles as the plugin's product key. The result is Nothing when
        ''' that plugin is not loaded.
        ''' </summary>
        Public Function Plugin_Get_AdiPlugin() As FendeTix.DranoTro.Components.Plugin
            Return Plugin_GetPlugin("FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration")
        End Function

    End Module
End Namespace
