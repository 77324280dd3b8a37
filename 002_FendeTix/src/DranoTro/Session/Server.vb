' Holds process-wide server state as module-level members: collections of loaded plugins, threads,
' pending notifications, report queries, connected clients and modifications, plus startup mode
' flags. Each collection starts empty and is shared by reference, so callers such as the plugin
' loader clear or fill it in place, while the setters replace the whole instance. CurrentSession
' keeps no copy of its own and reads the session held by the data management component on each
' call.
Namespace DranoTro.Session
    Module Server
        Private xManagement As ManagementService
        Private xSession As FendeTix.DranoTro.Components.Session
        Public ReadOnly Property CurrentManagement() As ManagementService
            Get
                ' When the main form exists, its management service is returned. Otherwise one
                ' lazily created instance is kept here and reused, so runs without the main form
                ' share a single object.
                Select Case Forms.modForms.frmMain Is Nothing
                    Case True
                        If xManagement Is Nothing Then
                            xManagement = New ManagementService
                        End If
                        Return xManagement
                    Case False
                        Return Forms.modForms.frmMain.ServerManagement
                End Select
            End Get
        End Property
        Private xCurrentLoadedThreads As ArrayList = New ArrayList
        Public Property CurrentLoadedThreads() As ArrayList
            Get
                Return xCurrentLoadedThreads
            End Get
            Set(ByVal Value As ArrayList)
                xCurrentLoadedThreads = Value
            End Set
        End Property
        Private xCurrentPendingNotifications As ArrayList = New ArrayList
        Public Property CurrentPendingNotifications() As ArrayList
            Get
                Return xCurrentPendingNotifications
            End Get
            Set(ByVal Value As ArrayList)
                xCurrentPendingNotifications = Value
            End Set
        End Property

        Private xCurrentReportQueries As Hashtable = New Hashtable
        Public Property CurrentReportQueries() As Hashtable
            Get
                Return xCurrentReportQueries
            End Get
            Set(ByVal Value As Hashtable)
                xCurrentReportQueries = Value
            End Set
        End Property
        Private xCurrentConnectedClients As ArrayList = New ArrayList
        Public Property CurrentConnectedClients() As ArrayList
            Get
                Return xCurrentConnectedClients
            End Get
            Set(ByVal Value As ArrayList)
                xCurrentConnectedClients = Value
            End Set
        End Property
        ''' <summary>
        ''' Keyed by each plugin assembly's product attribute value and holding plugin instances.
        ''' The plugin loader clears and refills it on every scan.
        ''' </summary>
        Private xCurrentLoadedPlugins As Hashtable = New Hashtable
        Public Property CurrentLoadedPlugins() As Hashtable
            Get
                Return xCurrentLoadedPlugins
            End Get
            Set(ByVal Value As Hashtable)
                xCurrentLoadedPlugins = Value
            End Set
        End Property
        Private xModifications As ArrayList = New ArrayList
        Public Property Modifications() As ArrayList
            Get
                Return xModifications
            End Get
            Set(ByVal Value As ArrayList)
                xModifications = Value
            End Set
        End Property
        Public ReadOnly Property CurrentSession() As FendeTix.DranoTro.Components.Session
            Get
                Return FendeTix.DranoTro.Components.Data.DataManagement.Session
            End Get
        End Property

        Private varIsSecondInstance As Boolean = False
        Public Property IsSecondInstance() As Boolean
            Get
                Return varIsSecondInstance
            End Get
            Set(ByVal Value As Boolean)
                varIsSecondInstance = Value
            End Set
        End Property
        Private varIsSafeMode As Boolean = False
        Public Property IsSafeMode() As Boolean
            Get
                Return varIsSafeMode
            End Get
            Set(ByVal Value As Boolean)
                varIsSafeMode = Value
            End Set
        End Property
        ''' <summary>
        ''' Checked before showing dialogs; in service mode errors are logged instead of shown.
        ''' </summary>
        Private varIsServiceMode As Boolean = False
        Public Property IsServiceMode() As Boolean
            Get
                Return varIsServiceMode
            End Get
            Set(ByVal Value As Boolean)
                varIsServiceMode = Value
            End Set
        End Property

    End Module
End Namespace
