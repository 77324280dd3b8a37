' Stands in for System.ServiceProcess.ServiceController (and the few types beside it that the service
' console names), because this machine has no Windows Service Control Manager. The one installed service
' is the server in service mode: its program, beside the calling program, runs under Mono's mono-service,
' whose lock file holds the process id. Start runs it, Stop ends it (SIGTERM, which calls OnStop), and the
' status is read from the lock file each time it is asked for.
Imports System.IO
Imports System.Diagnostics
Imports System.Security.Permissions

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        Running = 4
        Paused = 7
    End Enum

    Public Class ServiceController

        ' The installed services: service name, program and its arguments.
        Private Shared ReadOnly InstalledServices As String(,) = {{"DranoTro Server Service", "DranoTro Server.exe", "service"}}

        Public Property ServiceName As String
        Public Property MachineName As String = "."

        Public ReadOnly Property DisplayName As String
            Get
                Return ServiceName
            End Get
        End Property

        Public Shared Function GetServices() As ServiceController()
            Dim Services As New List(Of ServiceController)
            For i As Integer = 0 To InstalledServices.GetUpperBound(0)
                Services.Add(New ServiceController With {.ServiceName = InstalledServices(i, 0)})
            Next
            Return Services.ToArray()
        End Function

        ' The server depends on no other service.
        Public ReadOnly Property ServicesDependedOn As ServiceController()
            Get
                Return New ServiceController() {}
            End Get
        End Property

        Public ReadOnly Property DependentServices As ServiceController()
            Get
                Return New ServiceController() {}
            End Get
        End Property

        Private ReadOnly Property Index As Integer
            Get
                For i As Integer = 0 To InstalledServices.GetUpperBound(0)
                    If String.Equals(InstalledServices(i, 0), ServiceName, StringComparison.OrdinalIgnoreCase) Then Return i
                Next
                Throw New InvalidOperationException("Service " & ServiceName & " was not found on computer '" & MachineName & "'.")
            End Get
        End Property

        Private ReadOnly Property LockFile As String
            Get
                Return Path.Combine(Path.GetTempPath(), InstalledServices(Index, 0) & ".lock")
            End Get
        End Property

        Private ReadOnly Property ProcessId As Integer
            Get
                Dim Id As Integer = 0
                If File.Exists(LockFile) AndAlso Integer.TryParse(File.ReadAllText(LockFile).Trim(), Id) Then
                    Try
                        If Not Process.GetProcessById(Id).HasExited Then Return Id
                    Catch ex As ArgumentException
                    End Try
                End If
                Return 0
            End Get
        End Property

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                If ProcessId = 0 Then Return ServiceControllerStatus.Stopped
                Return ServiceControllerStatus.Running
            End Get
        End Property

        Public Sub Start()
            If Status <> ServiceControllerStatus.Stopped Then Throw New InvalidOperationException("Cannot start service " & ServiceName & ": it is already running.")
            ' mono-service refuses to start while a lock file is left from a run that has ended.
            File.Delete(LockFile)
            Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
            ' The service's Application.StartupPath is the folder of its host program, so mono-service runs
            ' from a copy beside the service's program.
            Dim Host As String = Path.Combine(Folder, "mono-service.exe")
            If Not File.Exists(Host) Then File.Copy(Path.Combine(Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory(), "mono-service.exe"), Host)
            Dim Info As New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName,
                String.Format("""{0}"" ""-l:{1}"" ""-n:{2}"" ""-d:{3}"" ""{4}"" {5}", Host, LockFile, InstalledServices(Index, 0), Folder, Path.Combine(Folder, InstalledServices(Index, 1)), InstalledServices(Index, 2)))
            Info.UseShellExecute = False
            Process.Start(Info)
        End Sub

        Public Sub [Stop]()
            Signal("TERM")
        End Sub

        Public Sub [Continue]()
            Signal("USR2")
        End Sub

        Private Sub Signal(ByVal Name As String)
            Dim Id As Integer = ProcessId
            If Id = 0 Then Throw New InvalidOperationException("Service " & ServiceName & " is not running.")
            Process.Start("kill", "-" & Name & " " & Id).WaitForExit()
        End Sub

        ' The status is read from the lock file each time, so nothing is cached to refresh.
        Public Sub Refresh()
        End Sub

        ' No handle is held, so nothing is released.
        Public Sub Dispose()
        End Sub

        Public Sub WaitForStatus(ByVal DesiredStatus As ServiceControllerStatus, ByVal Timeout As TimeSpan)
            Dim Deadline As Date = Date.UtcNow.Add(Timeout)
            While Status <> DesiredStatus
                If Date.UtcNow > Deadline Then Throw New TimeoutException("Time out has expired and the operation has not been completed.")
                Threading.Thread.Sleep(250)
            End While
        End Sub

    End Class

    Public Class TimeoutException
        Inherits SystemException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    ' Windows checks the caller's right to control services; here every caller may.
    Public Class ServiceControllerPermission
    End Class

    Public Class ServiceControllerPermissionAttribute
        Public Sub New(ByVal Action As SecurityAction)
        End Sub
    End Class

End Namespace
