Imports System
Imports System.IO
Imports System.IO.Pipes
Imports System.Threading
Imports System.Security.Principal

Namespace DranoTro.Components
''' <summary>
''' Each connection carries one command line in and one reply out, then the pipe is dropped and a
''' new instance waits for the next client.
''' </summary>
Public Class NamedPipeManagement

    Dim NamedPipeServerName As String = "DranoTroPipeServer"
    Dim varIsWindowsServiceMode As Boolean = False
    Public ServerEnabled As Boolean = True

    ''' <summary>
    ''' Gets or sets if this server is in windows service mode or not.
    ''' </summary>
    Public Property IsWindowsServiceMode As Boolean
        Set(ByVal value As Boolean)
            varIsWindowsServiceMode = value
        End Set
        Get
            Return varIsWindowsServiceMode
        End Get
    End Property
    ''' <summary>
    ''' Shared by all instances: once set, every waiting server loop exits, and new loops exit at
    ''' their first wait until it is reset.
    ''' </summary>
    Public Shared CloseApplicationEvent As New System.Threading.ManualResetEvent(False)

    Public Event CommandReceived(ByVal Command As String)

    ''' <summary>
    ''' Starts the named pipe
    ''' </summary>
    Public Sub StartServer(ByVal ServerName As String)
        Me.NamedPipeServerName = ServerName

        Me.ServerThread = New System.Threading.Thread(AddressOf PipehandlerServerThread)
        ServerThread.SetApartmentState(ApartmentState.STA)
        ServerThread.Start(ServerThread)
    End Sub


    ''' <summary>
    ''' Sends a command to the named pipe server
    ''' </summary>
    Public Function SendCommand(ByVal ServerName As String, ByVal Command As String) As String
        'Creates a client which sends commands to the server
        Dim ReturnString As String = ""
        Try
            Dim NamedPipeClient As New NamedPipeClientStream(".", ServerName, PipeDirection.InOut)
            Try
                Dim NamedPipeReader As New StreamReader(NamedPipeClient)
                Dim NamedPipeWriter As New StreamWriter(NamedPipeClient)

                ' Waits up to ten seconds for a server with this name to accept; past that the
                ' TimeoutException is caught below and an empty reply is returned.
                NamedPipeClient.Connect(10000)

                NamedPipeWriter.WriteLine(Command)
                NamedPipeWriter.Flush()

                ' A service-mode server replies "Service", otherwise "OK" without a line break,
                ' which ReadLine returns once the server closes.
                ReturnString = NamedPipeReader.ReadLine()

            Catch ex As Exception
            Finally
                NamedPipeClient.Close()
            End Try
        Catch ex As Exception
        End Try
        Return ReturnString
    End Function

    ''' <summary>
    ''' Under Mono another program's process is named after the runtime (mono-sgen), so a Mono process
    ''' also counts when its command line runs the program InstanceName.exe. A process that ends while
    ''' the list is read does not count.
    ''' </summary>
    Public Shared Function GetProcessesByName(ByVal InstanceName As String) As System.Diagnostics.Process()
        Return System.Diagnostics.Process.GetProcesses().Where(Function(p)
                                                                   Try
                                                                       Return p.ProcessName = InstanceName OrElse
            (p.ProcessName.StartsWith("mono") AndAlso IO.File.Exists("/proc/" & p.Id & "/cmdline") AndAlso
             IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Split(ChrW(0)).Any(Function(a) IO.Path.GetFileName(a.Replace("\", "/")) = InstanceName & ".exe"))
                                                                   Catch ex As Exception
                                                                       Return False
                                                                   End Try
                                                               End Function).ToArray()
    End Function

    Public ServerThread As Thread

    Public Sub PipehandlerServerThread(ByVal ServerThread As Thread)
        Dim NamedPipeServer As NamedPipeServerStream = Nothing
        Try

            ' Checked only between connections; clearing it does not end a pending wait.
            While ServerEnabled
                Dim AccessRule As PipeAccessRule
                Dim PipeSecurityDescriptor As PipeSecurity = Nothing

                ' Pipe access rules exist on Windows only; elsewhere the pipe keeps the system's defaults.
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                PipeSecurityDescriptor = New PipeSecurity()
                Dim identity As SecurityIdentifier = WindowsIdentity.GetCurrent().User
                AccessRule = New PipeAccessRule(identity, PipeAccessRights.FullControl, Security.AccessControl.AccessControlType.Allow)
                PipeSecurityDescriptor.AddAccessRule(AccessRule)
                If IsWindowsServiceMode = True Then
                    'The service pipe only answers queries and never relays commands, so any local user may connect
                    Dim worldIdentity As SecurityIdentifier = New SecurityIdentifier(WellKnownSidType.WorldSid, Nothing)
                    PipeSecurityDescriptor.AddAccessRule(New PipeAccessRule(worldIdentity, PipeAccessRights.ReadWrite, Security.AccessControl.AccessControlType.Allow))
                End If
                End If

                ' At most one instance, so only one client is served at a time.
                NamedPipeServer = New NamedPipeServerStream(NamedPipeServerName, PipeDirection.InOut, 1, PipeTransmissionMode.Byte, PipeOptions.Asynchronous, 1, 1, PipeSecurityDescriptor)

                Try
                    Dim AsyncRS As IAsyncResult = NamedPipeServer.BeginWaitForConnection(Nothing, Nothing)
                    Dim WaitHandles As WaitHandle() = New WaitHandle() {AsyncRS.AsyncWaitHandle, CloseApplicationEvent}

                    Dim WaitResult As Integer = WaitHandle.WaitAny(WaitHandles)

                    Select Case WaitResult
                        Case 0
                            NamedPipeServer.EndWaitForConnection(AsyncRS)
                            ProcessPipeCommand(NamedPipeServer)
                        Case 1
                            NamedPipeServer.Close()
                            Exit While
                        Case Else
                            NamedPipeServer.Close()
                    End Select


                Catch ex As Exception
                End Try
            End While
        Catch ex As Exception
            ServerEnabled = False
        End Try
    End Sub


    Public Sub ProcessPipeCommand(ByVal NamedPipe As NamedPipeServerStream)
        ' Replies before raising CommandReceived, so handlers run on the server thread and no new
        ' connection is accepted until they return; the command is Nothing if the client sent no
        ' line.
        Dim CommandReceived As String = Nothing
        Dim NamedPipeReader As StreamReader = New StreamReader(NamedPipe)
        Dim NamedPipeWriter As StreamWriter = New StreamWriter(NamedPipe)
        CommandReceived = NamedPipeReader.ReadLine()

        If IsWindowsServiceMode = True Then
            NamedPipeWriter.WriteLine("Service")
        Else
            NamedPipeWriter.Write("OK")
        End If
        NamedPipeWriter.Close()
        NamedPipeReader.Close()
        If NamedPipe.IsConnected = True Then
            NamedPipe.Disconnect()
        End If
        If IsWindowsServiceMode = False Then
            RaiseEvent CommandReceived(CommandReceived)
        End If
    End Sub

End Class
End Namespace
