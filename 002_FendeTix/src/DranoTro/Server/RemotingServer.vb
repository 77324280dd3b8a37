' Hosts the server's .NET Remoting endpoint over HTTP and, optionally, the integrated web client
' server, and tracks whether startup succeeded. StartServer registers a SOAP HTTP channel on the
' configured port and a single-call well-known service type. It then starts the web server inside
' its own handler, so a web failure does not undo the remoting channel. StopServer unregisters the
' channel and stops the web server. Both interactive repair paths call StopServer and then
' StartServer again, which relies on the type registration surviving the stop.
Imports System.ServiceProcess
Imports System.Runtime.Remoting.Channels.Http
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting
Imports System.IO

Namespace DranoTro.Server
    Public Class RemotingServer
        ''' <summary>
        ''' Becomes True after the channel and service type are registered. StopServer and a failed
        ''' start reset it.
        ''' </summary>
        Dim xServerStarted As Boolean
        Public ReadOnly Property ServerStarted() As Boolean
            Get
                Return xServerStarted
            End Get
        End Property
        Dim httpChannel As HttpServerChannel
        Dim httpWebServer As FendeTix.Components.WebServer.Server
        Public Sub New()
            xServerStarted = False

        End Sub
        Public Sub StartServer()
            Try
                'Start DranoTro Server
                'Option(1) Lan/Wan http
                'Create, register and start Remoting Channel
                Dim ChannelProperties As New Hashtable
                ChannelProperties("port") = FendeTix.DranoTro.Session.CurrentSession.Settings_DefaultTCPipPort
                ' The SoapIdSinkProvider sits ahead of the SOAP formatter sink in the chain, so
                ' every incoming message passes through it before formatting.
                Dim SinkProvider As New SoapIdSinkProvider
                SinkProvider.Next = New SoapServerFormatterSinkProvider
                httpChannel = New HttpServerChannel(ChannelProperties, SinkProvider)
                ChannelServices.RegisterChannel(httpChannel, False)
                ' The remoting application name forms part of every service URL. With SingleCall
                ' mode, each remote call gets a fresh ServerComponent instance, so no state is
                ' kept in it between calls.
                If RemotingConfiguration.ApplicationName <> "Fendetix" Then RemotingConfiguration.ApplicationName = "Fendetix"

                ' The type stays registered after StopServer (only the channel goes), so a later start
                ' serves it again without registering its URI twice.
                If Not RemotingConfiguration.GetRegisteredWellKnownServiceTypes().Any(Function(Entry) Entry.ObjectUri = "DranoTro.soap") Then RemotingConfiguration.RegisterWellKnownServiceType(GetType(Server.ServerComponent), "DranoTro.soap", Runtime.Remoting.WellKnownObjectMode.SingleCall)

                ' Web server failures are caught here, so the remoting server still counts as
                ' started.
                Try
                    If FendeTix.DranoTro.Session.CurrentSession.Settings_WebServerEnabled = True Then
                        httpWebServer = New FendeTix.Components.WebServer.Server(FendeTix.DranoTro.Session.CurrentSession.Settings_WebClientTCPipPort, "/", Application.StartupPath & "\Web Client")
                        httpWebServer.Start()
                        dtFunctions.GenerateSystemLogEntry("Web Client started on port " & FendeTix.DranoTro.Session.CurrentSession.Settings_WebClientTCPipPort.ToString, EventLogEntryType.Information, False)
                        ' The main remoting port, not the web port, is written into the web client
                        ' folder.
                        WritePortSetting(FendeTix.DranoTro.Session.CurrentSession.Settings_DefaultTCPipPort)
                    Else
                        dtFunctions.GenerateSystemLogEntry("Web Client disabled by user option (To enable, check ""Enable integrated web server"" under Configure Server Options.", EventLogEntryType.Information, False)
                    End If
                Catch ex As FileNotFoundException
                    ' A missing file means a component the web server needs is absent. Only
                    ' interactive mode shows a dialog, but the error is always logged.
                    If FendeTix.DranoTro.Session.Server.IsServiceMode = False Then
                        MessageBox.Show("A certain component which is required by the DranoTro Web Client is missing.  Please try reinstalling " & _
                    Application.ProductName & " or contacting Fendetix Support at support@vendor.example." & vbCrLf & vbCrLf & _
                    "You may continue to use the " & Application.ProductName & ", but you will not be able to access the DranoTro Web Client.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    dtFunctions.GenerateSystemLogEntry(ex)
                Catch ex As Exception
                    ' In interactive mode any other web server error opens the conflict dialog,
                    ' and confirming it stops and restarts the whole server by re-entering
                    ' StartServer. In service mode the error is only logged.
                    If FendeTix.DranoTro.Session.Server.IsServiceMode = False Then
                        Dim oWebClientConflict As New Forms.frmWebClientConflict
                        Dim Response As DialogResult = oWebClientConflict.ShowDialog
                        If Response = Windows.Forms.DialogResult.OK Then
                            StopServer()
                            StartServer()
                        End If
                    Else
                        dtFunctions.GenerateSystemLogEntry(ex)
                    End If
                End Try

                xServerStarted = True
            Catch ex As Exception
                ' Failures in the channel setup land here. An interactive user may open the TCP
                ' settings form, and confirming that form restarts the server.
                If FendeTix.DranoTro.Session.Server.IsServiceMode = False Then
                    Select Case MessageBox.Show("A TCP/IP conflict occurred while attempting to start the DranoTro Server.  This error could have resulted from the default TCP/IP port (" & FendeTix.DranoTro.Session.CurrentSession.Settings_DefaultTCPipPort & ") being in use by another application.  To modify the advanced TCP/IP configuration settings for this server, click 'Configure Server Options' on the server window, then click 'Advanced' under the 'Connection Settings' group box.  The error returned was:" & vbCrLf & vbCrLf & "Error 0001: " & ex.Message & vbCrLf & vbCrLf & "Would you like to repair this?", "Server TCP/IP Configuration Conflict", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        Case Windows.Forms.DialogResult.Yes
                            Dim ConfigForm As frmConfigTcp = New frmConfigTcp
                            ConfigForm.ShowNotification = False
                            Dim Response As DialogResult = ConfigForm.ShowDialog()
                            If Response = Windows.Forms.DialogResult.OK Then
                                StopServer()
                                StartServer()
                            End If
                        Case Windows.Forms.DialogResult.No

                    End Select
                End If
                dtFunctions.GenerateSystemLogEntry(ex)
                xServerStarted = False
            End Try
        End Sub
        ''' <summary>
        ''' A failure while unregistering the channel is swallowed and leaves ServerStarted
        ''' unchanged. A failure while stopping the web server is ignored on its own, so the flag is
        ''' still cleared.
        ''' </summary>
        Public Sub StopServer()
            Try
                ChannelServices.UnregisterChannel(httpChannel)
                Try
                    If httpWebServer IsNot Nothing Then httpWebServer.Stop()
                Catch ex As Exception
                End Try

                xServerStarted = False
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Overwrites the file, since the append flag is False, with the port number as plain text.
        ''' </summary>
        Public Sub WritePortSetting(ByVal Port As Integer)
            Try
                Dim wFile As StreamWriter = New StreamWriter(Application.StartupPath & "\Web Client\WebClientPort.cfg", False)
                wFile.Write(Port)
                wFile.Close()
            Catch ex As Exception
                dtFunctions.GenerateSystemLogEntry(ex)
            End Try

        End Sub
    End Class
End Namespace
