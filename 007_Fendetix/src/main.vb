''' <summary>
''' Runs as a command-line helper or opens ServiceManagementConsole when there are no arguments.
''' With "restart", when the loaded configuration has automatic restart on, it stops the service
''' named by CurrentServiceName. It then starts the service again only while ServiceAutoRestartCount
''' is below ServiceAutoRestartMax, saving the raised count first: with count 2 and max 3 the count
''' becomes 3 and the service starts, and the next call only stops it. "start" uses the same counter
''' but launches the server executable from the program folder. A missing configuration or unknown
''' argument does nothing, and any exception is traced and sets exit code 1.
''' </summary>
Public Class Main

    Private Shared varCurrentServiceName As String = "DranoTro Server Service"

    Public Shared Property CurrentServiceName As String
        Get
            Return varCurrentServiceName
        End Get
        Set(value As String)
            varCurrentServiceName = value
        End Set
    End Property

    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())

        Application.EnableVisualStyles()

        Try
            If (Not args Is Nothing) Then
                If (args.Length > 0) Then

                    Dim parm As String = args(0).ToString

                    If (parm = "restart") Then
                        Dim varConfig = FendeTix.DranoTro.Components.Data.DatabaseConfigurationSettings.LoadConfiguration()

                        If (varConfig Is Nothing) Then Exit Try

                        If (varConfig.ServiceAutoRestart = True) Then

                            'Make sure it's stopped
                            Dim varServiceManager = New Fendetix.ServiceControlManager()
                            varServiceManager.ControlServices(CurrentServiceName, "Stop")

                            If (varConfig.ServiceAutoRestartCount < varConfig.ServiceAutoRestartMax) Then

                                varConfig.ServiceAutoRestartCount += 1
                                varConfig.SaveConfiguration()

                                'Now start it again
                                varServiceManager.ControlServices(CurrentServiceName, "Start")

                            End If


                        End If

                    ElseIf (parm = "start") Then

                        Dim varConfig = FendeTix.DranoTro.Components.Data.DatabaseConfigurationSettings.LoadConfiguration()

                        If (varConfig Is Nothing) Then Exit Try

                        If (varConfig.ServiceAutoRestart = True) Then

                            If (varConfig.ServiceAutoRestartCount < varConfig.ServiceAutoRestartMax) Then

                                varConfig.ServiceAutoRestartCount += 1
                                varConfig.SaveConfiguration()

                                'Start the other server
                                ' Joined with Path.Combine: Mono takes the program's folder from a path joined with "/".
                                System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "DranoTro Server.exe"))

                            End If

                        End If

                    End If

                Else

                    Application.Run(New ServiceManagementConsole)

                End If
            Else

                Application.Run(New ServiceManagementConsole)

            End If
        Catch ex As Exception
            System.Diagnostics.Trace.TraceError(ex.ToString())
            Environment.ExitCode = 1

        End Try

        Application.Exit()

    End Sub


End Class
