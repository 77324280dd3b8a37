Imports System.ServiceProcess
Imports System.Windows.Forms

Public Class dtService
    Inherits System.ServiceProcess.ServiceBase

    'dtService overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        End
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ServiceControllerMain As System.ServiceProcess.ServiceController
    Friend WithEvents DatabaseManager As DranoTro.Components.Data.DatabaseManagement
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ServiceControllerMain = New System.ServiceProcess.ServiceController("DranoTro Server Service")
        Me.DatabaseManager = New DranoTro.Components.Data.DatabaseManagement
        '
        'ServiceControllerMain
        '
        ' The name goes to the constructor: on Mono the ServiceName setter is not implemented.
        '
        'DatabaseManager
        '
        Me.DatabaseManager.CurrentThread = Nothing
        Me.DatabaseManager.DatabaseAuthenticationType = DranoTro.Components.Data.DatabaseManagement.AuthenticationType.WindowsAuthentication
        Me.DatabaseManager.DatabaseName = "dranotro"
        Me.DatabaseManager.DatabasePassword = ""
        Me.DatabaseManager.DatabaseProvider = DranoTro.Components.Data.DbProvider.SqlServer
        Me.DatabaseManager.DatabaseServer = Nothing
        Me.DatabaseManager.DatabaseType = DranoTro.Components.Data.DbType.SqlServer
        Me.DatabaseManager.DatabaseUsername = "Admin"
        '
        'dtService
        '
        Me.ServiceName = "DranoTro Server Service"

    End Sub
    Dim ServiceController As New ServiceController
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        ' The event is shared, and it is hooked before management starts, so errors raised during
        ' startup also reach the handler.
        AddHandler DranoTro.Components.Data.DataManagement.OnDatabaseError, AddressOf OnErrorOccurred
        DranoTro.Session.Server.CurrentManagement.Start()
    End Sub

    Protected Sub OnErrorOccurred(ByVal Message As String)
        ' The flag means only one restart request is made, however many database errors are
        ' reported.
        If AutoRestartInitiated = False Then
            AutoRestartInitiated = True
            ' The console must sit beside the service executable. It is given "restart" as its
            ' only argument. Path.Combine: Mono takes the program's folder from a path joined with "/".
            Process.Start(IO.Path.Combine(Application.StartupPath, "Service Management Console.exe"), "restart")
        End If
    End Sub

    Protected Overrides Sub OnStop()
        DranoTro.Session.Server.CurrentManagement.Stop()
    End Sub

    ''' <summary>
    ''' On system shutdown, management stops the same way as in OnStop.
    ''' </summary>
    Protected Overrides Sub OnShutdown()
        DranoTro.Session.Server.CurrentManagement.Stop()
    End Sub
End Class
