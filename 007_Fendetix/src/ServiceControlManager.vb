' Stops, starts and deletes Windows services by name, using ServiceController for state changes
' and advapi32 handles for deletion. ControlServices is the entry point. "Stop" walks dependent
' services depth-first so that each is stopped before the service it depends on. "Start" walks the
' services depended on so that each starts first, and "Reset" does both in turn. The helpers
' report failures through the shared exceptioncaught field, which ControlServices reads and then
' sets back to 0.
Imports System.ServiceProcess
Imports System.Security.Permissions

Public Class ServiceControlManager

#Region "Class-level Declarations and API functions"

    Private Const c_sBefore As String = "<IDEAConfiguration><Group><Name>Global</Name><BATList uselist=""No""/>"
    Private Const c_sAfter As String = "</Group></IDEAConfiguration>"

    ''' <summary>
    ''' Declare Auto binds to the Unicode or ANSI export to suit the platform. A return of
    ''' IntPtr.Zero means the connection failed, which UninstallService checks before going on.
    ''' </summary>
    Public Declare Auto Function OpenSCManager Lib "advapi32.dll" ( _
         ByVal sMachineName As String, _
         ByVal sDbName As String, _
         ByVal iAccess As Integer) As IntPtr

    Public Declare Auto Function CreateService Lib "advapi32.dll" ( _
         ByVal hSCM As IntPtr, _
         ByVal sName As String, _
         ByVal sDisplay As String, _
         ByVal iAccess As Integer, _
         ByVal iServiceType As Integer, _
         ByVal iStartType As Integer, _
         ByVal iError As Integer, _
         ByVal sPath As String, _
         ByVal sGroup As String, _
         ByVal iTag As Integer, _
         ByVal sDepends As String, _
         ByVal sUser As String, _
         ByVal sPass As String) As IntPtr

    ''' <summary>
    ''' Each handle from OpenSCManager or OpenService is passed here once, with the service handle
    ''' released before the manager handle, including on the delete-failure path.
    ''' </summary>
    Public Declare Auto Function CloseServiceHandle Lib "advapi32.dll" ( _
         ByVal iHandle As IntPtr) As Integer

    Public Declare Auto Function OpenService Lib "advapi32.dll" ( _
         ByVal hSCM As IntPtr, _
         ByVal sServiceName As String, _
         ByVal iDesiredAccess As Integer) As IntPtr

    Public Declare Auto Function DeleteService Lib "advapi32.dll" ( _
         ByVal hService As IntPtr) As Boolean

    Private Enum ServiceTypeEnum As Integer
        Win32OwnProcess = &H10
        ' ... other service types not needed here.
        AutoStart = 2
        ErrorNormal = 1
    End Enum

    ' Only the constants that we need are included here:
    Private Enum ServiceAccessTypeEnum As Integer
        QueryConfig = &H1
        ChangeConfig = &H2
        QueryStatus = &H4
        EnumerateDependents = &H8
        Start = &H10
        [Stop] = &H20
        PauseContinue = &H40
        Interrogate = &H80
        UserDefinedControl = &H100
        AllAccess = &HF01FF
        StandardRightsRequired = &HF0000
    End Enum

    ' Only the constants that we need are included here:
    Private Enum ServiceControlManagerEnum As Integer
        Connect = &H1
        CreateService = &H2
        EnumerateService = &H4
        Lock = &H8
        QueryLockStatus = &H10
        ModifyBootConfig = &H20
        AllAccess = &HF003F
        StandardRightsRequired = &HF0000
    End Enum

    Private Enum ServiceControlTypeEnum As Integer
        OwnProcess = 16
        ShareProcess = 32
        KernelDriver = 1
        FileSystemDriver = 2
        InteractiveProcess = 256
    End Enum

#End Region

#Region "UninstallService Method"
    ' <summary>
    ' This method will uninstall the service if it exists.
    ' </summary>
    Public Sub UninstallService(ByVal sServiceName As String)

        Console.WriteLine("Running Uninstall Service...")

        ' A name that is not installed makes the method return quietly without opening the service
        ' manager.
        If (IsServiceInstalled(sServiceName)) Then

            ' Going through ControlServices stops dependents first, and StopService only logs its
            ' failures, so a service that will not stop still reaches the delete step.
            ControlServices(sServiceName, "Stop")       'Stop the service before we try to remove it

            'Connect to the SCM
            Dim hSCM As IntPtr = OpenSCManager(vbNullString, vbNullString, ServiceControlManagerEnum.AllAccess)
            If (hSCM = IntPtr.Zero) Then
                Throw New Exception("Could not delete service. [1]")
            End If

            ' Get a handle to the service.
            Dim hService As IntPtr = OpenService(hSCM, sServiceName, ServiceAccessTypeEnum.AllAccess Or ServiceAccessTypeEnum.StandardRightsRequired)
            ' If the service cannot be opened, deletion is skipped without an error and only the
            ' manager handle is released.
            If hService <> IntPtr.Zero Then
                ' ... delete the service from the SCM
                Dim bReturn As Boolean = DeleteService(hService) ' Delete Service

                If Not bReturn Then
                    CloseServiceHandle(hService)
                    CloseServiceHandle(hSCM)
                    Throw New Exception("Could not delete service. [2]")
                End If

                ' Release the service handle.
                CloseServiceHandle(hService)
            End If

            ' Release the SC Manager.
            CloseServiceHandle(hSCM)
        End If

        Return
    End Sub
#End Region

#Region "Functions for Controlling Services"

    ' <summary>
    ' This method will check if a service is installed or not.
    ' </summary>
    ' <returns>
    ' TRUE if the service is installed, FALSE otherwise.
    ' </returns>
    Public Function IsServiceInstalled(ByVal sServiceName As String) As Boolean
        Dim bRet As Boolean = False
        Dim scServices As ServiceController()

        ' GetServices lists the local machine's services; the loop ends at the first match, and
        ' with no match bRet keeps its initial False.
        scServices = ServiceController.GetServices()

        Dim sc As ServiceController
        Dim sService As String
        Dim scp As ServiceControllerPermission
        Dim sca As ServiceControllerPermissionAttribute
        For Each sc In scServices
            ' Both sides are trimmed and upper-cased, so " myservice " matches a service named
            ' "MyService"; the match is on ServiceName, not DisplayName.
            sService = sc.ServiceName.Trim().ToUpper()
            If sService = sServiceName.Trim.ToUpper() Then
                sca = New ServiceControllerPermissionAttribute(Security.Permissions.SecurityAction.Demand)
                scp = New ServiceControllerPermission()

                Try
                    ' ... This will fail if user does not have permissions.
                    If "*" Then scp.ToString()
                Catch
                    ' Ignore
                End Try

                bRet = True
                Exit For
            End If
        Next sc

        Return bRet
    End Function

    ''' <summary>
    ''' sTask is matched case-sensitively against "Reset", "Start" and "Stop"; any other value
    ''' changes nothing and only prints an empty line at the end.
    ''' </summary>
    Public Function ControlServices(ByVal sServiceName As String, ByVal sTask As String)

        Dim ScTools As New ServiceController()

        ' Status is read lazily, so a name with no matching service fails at the first Status read
        ' with the InvalidOperationException handled below.
        ScTools.ServiceName = sServiceName

        Dim oReturnMsg As String

        Try

            Select Case sTask
                Case "Reset"
                    If ScTools.Status = ServiceControllerStatus.Running Then
                        CheckForChildServices(sServiceName, "Stop")
                    End If
                    ' The controller caches the status read above, so without Refresh the next
                    ' check would still see Running after the stop.
                    ScTools.Refresh()
                    ' A service that was Paused is neither stopped nor started. StartService reads
                    ' a fresh status, so after CheckForParentServices has started the service the
                    ' extra call does nothing.
                    If ScTools.Status = ServiceControllerStatus.Stopped Then
                        CheckForParentServices(sServiceName, "Start")
                        Call StartService(sServiceName)
                    End If
                Case "Start"
                    If ScTools.Status = ServiceControllerStatus.Stopped Then
                        CheckForParentServices(sServiceName, "Start")
                        ' StartService rethrows after setting the flag, so a failed start leaves
                        ' through the Catch below instead of continuing here.
                        If exceptioncaught = 0 Then
                            oReturnMsg = "Successfully Started"
                        Else
                            oReturnMsg = "Could not Start " & ScTools.DisplayName
                            exceptioncaught = 0
                        End If

                    End If
                Case "Stop"
                    ' Any state but Stopped enters here, yet StopService acts only on Running
                    ' services, so a Paused or pending service stays as it is.
                    If ScTools.Status <> ServiceControllerStatus.Stopped Then
                        CheckForChildServices(sServiceName, "Stop")
                        ' StopService swallows its errors, so the flag is the only sign that the
                        ' service or a dependent failed to stop; it is cleared after being read.
                        If exceptioncaught = 0 Then
                            oReturnMsg = "Successfully Stopped"
                        Else
                            exceptioncaught = 0
                            oReturnMsg = "Could not Stop " & ScTools.DisplayName
                        End If
                    End If
            End Select
        Catch sex As InvalidOperationException
            Console.WriteLine("Service does not exist")
            Throw sex

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw ex
        Finally
            ScTools.Dispose()
        End Try
        Console.WriteLine(oReturnMsg)

    End Function

    ''' <summary>
    ''' Recurses through ServicesDependedOn before starting itself. If A depends on B and B on C,
    ''' the order is C, B, A; a shared dependency is revisited, but StartService skips it once it is
    ''' no longer Stopped.
    ''' </summary>
    Private Sub CheckForParentServices(ByVal sServiceName As String, ByVal NextService As String)

        Dim ScTools As New ServiceController()

        ScTools.ServiceName = sServiceName


        For Each service In ScTools.ServicesDependedOn 'Loop Through the ServicesDependedOn Collection
            CheckForParentServices(service.ServiceName, NextService)
        Next

        If NextService = "Start" Then
            Call StartService(sServiceName)
        End If

    End Sub
    Private Sub StartService(ByVal sServiceName As String)

        Dim ScTools As New ServiceController()
        ScTools.ServiceName = sServiceName


        If ScTools.Status = ServiceControllerStatus.Stopped Then

            Try

                ScTools.Start()
                ' WaitForStatus polls for up to 20 seconds and throws the TimeoutException caught
                ' below if Running is not reached.
                ScTools.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(20))

            Catch se As ServiceProcess.TimeoutException
                Console.WriteLine("Could not Start " & sServiceName & " - TimeOut expired")
                exceptioncaught = 1
                Throw se

            Catch ex As Exception
                Console.WriteLine("Could not Start " & sServiceName & " - " & ex.Message)
                exceptioncaught = 1
                Throw ex
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Recurses through DependentServices before acting on itself. If C depends on B and B on A,
    ''' stopping A stops C, then B, then A.
    ''' </summary>
    Private Sub CheckForChildServices(ByVal sServiceName As String, ByVal NextService As String)

        Dim ScTools As New ServiceController()

        ScTools.ServiceName = sServiceName

        For Each service In ScTools.DependentServices 'Loop Through the DependentService Collection
            CheckForChildServices(service.ServiceName, NextService)
        Next service

        If NextService = "Stop" Then
            Call StopService(sServiceName)
        Else
            Call ContinueService(sServiceName)
        End If

    End Sub
    Private Sub StopService(ByVal sServiceName As String)

        Dim ScTools As New ServiceController()

        ScTools.ServiceName = sServiceName

        ' Only a Running service is stopped. Errors set the flag and are logged but not rethrown,
        ' so the walk goes on to the remaining services.
        If ScTools.Status = ServiceControllerStatus.Running Then

            Try
                ScTools.Stop()
                ScTools.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(20))

            Catch se As ServiceProcess.TimeoutException
                exceptioncaught = 1
                Console.WriteLine("Could not Stop " & sServiceName & " - TimeOut expired")

            Catch ex As Exception
                exceptioncaught = 1
                Console.WriteLine("Could not Stop " & sServiceName & " - " & ex.Message)

            End Try


        End If


    End Sub
    Private Sub ContinueService(ByVal sServiceName As String)


        Dim ScTools As New ServiceController()

        ScTools.ServiceName = sServiceName

        If ScTools.Status = ServiceControllerStatus.Paused Then

            Try
                ScTools.Continue()
                ScTools.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(20))

            Catch se As ServiceProcess.TimeoutException
                exceptioncaught = 1
                Console.WriteLine("Could not change status from Paused To Continue for " & sServiceName & " - TimeOut expired")
            Catch ex As Exception
                exceptioncaught = 1
                Console.WriteLine("Could not change status from Paused To Continue for " & sServiceName & " - " & ex.Message)
            End Try

        End If

        If ScTools.Status = ServiceControllerStatus.Stopped Then

            StopService(sServiceName) 'Found in Microsoft Knowledge Base Article - 816169

        End If

    End Sub

    ''' <summary>
    ''' Failure flag shared by the helpers and ControlServices, where 1 marks a failed start, stop
    ''' or continue. It is per instance, so separate ServiceControlManager objects keep separate
    ''' flags.
    ''' </summary>
    Private exceptioncaught As Object
#End Region

#Region "Other Functions"
    ''' <summary>
    ''' Returns True only when the service on MachineName is Stopped; Running, Paused and pending
    ''' states give False, and a missing service makes the Status read throw.
    ''' </summary>
    Function CheckStatusOfService(ByVal ServiceName As String, ByVal MachineName As String)

        Dim ServiceStatus As Boolean = False
        Dim scTools As ServiceController


        scTools = New ServiceController
        scTools.ServiceName = ServiceName
        scTools.MachineName = MachineName

        If scTools.Status = ServiceControllerStatus.Stopped Then ServiceStatus = True

        Return ServiceStatus
    End Function
#End Region

End Class
