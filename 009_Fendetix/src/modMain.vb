' Routes a command-line argument to one of two companion programs, a server and a desktop client.
' Main picks the target from the first argument. The matching Send routine looks for a running
' process by name through NamedPipeManagement and passes the command over a named pipe if one
' exists. Otherwise it starts that program's executable from the startup folder with the command
' as its argument. Errors are shown in a message box, and the application exits once Main has
' dispatched.
Imports System
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports FendeTix.DranoTro.Components
Public Module modMain

    ''' <summary>
    ''' Reports whether at least one process with the given name is found, and treats a null result
    ''' or any exception as none found. The True or False result is returned boxed as Object and is
    ''' converted back where the caller tests it.
    ''' </summary>
    Function ExistingInstance(Optional ByVal InstanceName As String = "DranoTro Server") As Object
        Try
            Dim Processes As System.Diagnostics.Process() _
                = NamedPipeManagement.GetProcessesByName(InstanceName)
            If Not Processes Is Nothing Then
                If Processes.Length > 0 Then
                    Return True
                Else
                    Return False
                End If

            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Differs from ExistingInstance only in needing more than one matching process: for example, 2
    ''' found gives True and 1 found gives False.
    ''' </summary>
    Function IsSecondInstanceAvailable(Optional ByVal InstanceName As String = "DranoTro Server") As Boolean
        Try
            Dim Processes As System.Diagnostics.Process() _
                = NamedPipeManagement.GetProcessesByName(InstanceName)
            If Not Processes Is Nothing Then
                If Processes.Length > 1 Then
                    Return True
                Else
                    Return False
                End If

            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub SendCommandToServer(ByVal Command As String)
        Try
            Dim ReturnValue As String
            If ExistingInstance("DranoTro Server") Then
                Try
                    Dim CommChannel As New NamedPipeManagement

                    ReturnValue = CommChannel.SendCommand("DranoTro-Server", Command)

                    ' A reply of "Service" sends the command on to the config pipe. Any other
                    ' reply ends the routine without launching anything.
                    If ReturnValue = "Service" Then
                        ' The Server is actually a Windows Service. We need a second instance of the 
                        ' Server App configured to accept commands through the config pipe.
                        If IsSecondInstanceAvailable("DranoTro Server") Then
                            ' A second instance is available. Send the command to the second instance
                            Dim CommChannel2 As New NamedPipeManagement
                            ' Only an "OK" reply stops here. Any other reply, or no second
                            ' instance, falls through to starting a new server process below.
                            ReturnValue = CommChannel.SendCommand("DranoTro-Server-Config", Command)
                            If ReturnValue = "OK" Then
                                Exit Sub
                            End If
                        End If

                    Else
                        Exit Sub
                    End If
                Catch ex As Exception
                    ' A pipe failure ends the routine without starting a new process.
                    MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

            End If


            ' Reached when no server process exists, or when the service path did not get an "OK"
            ' reply.
            Dim oProc As New Diagnostics.ProcessStartInfo
            oProc.FileName = IO.Path.Combine(Application.StartupPath, "DranoTro Server.exe")
            oProc.Arguments = Command
            ' Errors from Start are caught by the outer Catch and shown to the user.
            Process.Start(oProc)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Public Sub SendCommandToClient(ByVal Command As String)
        Try
            If ExistingInstance("DranoTro Desktop Client") Then

                Try
                    Dim CommChannel As New NamedPipeManagement

                    ' The client's reply is ignored, and once the send returns, no new client is
                    ' started.
                    CommChannel.SendCommand("DranoTro-Client", Command)
                    Exit Sub
                Catch ex As Exception
                    MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End If
            Dim oProc As New Diagnostics.ProcessStartInfo
            oProc.FileName = IO.Path.Combine(Application.StartupPath, "DranoTro Desktop Client.exe")
            oProc.Arguments = Command
            Process.Start(oProc)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    <STAThread()> _
    Public Sub Main(ByVal args() As String)
        Try
            ' Only the first argument is read, and any further arguments are ignored.
            If Not args Is Nothing AndAlso args.Length > 0 Then
                ' Args(0) contains command line argument
                Select Case args(0).ToString
                    Case "Server-Configure-Server-Options"
                        SendCommandToServer(args(0))

                    Case "Server-Configure-Automation"
                        SendCommandToServer(args(0))

                    Case "Server-Configure-Email-Notifications"
                        SendCommandToServer(args(0))
                    Case "Server-Add-User"
                        SendCommandToServer(args(0))

                    Case "dbconfig"
                        SendCommandToServer(args(0))


                    Case "Client-New-WO"
                        SendCommandToClient(args(0))

                    Case "Client-New-User"
                        SendCommandToClient(args(0))

                    Case "Client-New-Company"
                        SendCommandToClient(args(0))

                    Case "Client-New-KB"
                        SendCommandToClient(args(0))
                    Case "Client-New-Asset"
                        SendCommandToClient(args(0))
                    Case Else
                        ' An unknown argument goes to the client only if it is numeric or contains
                        ' a backslash. A backslash argument is wrapped in double quotes so that a
                        ' path with spaces stays one argument. Anything else is dropped.
                        If IsNumeric(args(0)) Then
                            SendCommandToClient(args(0))

                        ElseIf args(0).ToString.Contains("\") Then
                            SendCommandToClient(Chr(34) & args(0) & Chr(34))

                        End If
                End Select

                ' Exit Application
            Else
                ' No command line argument was passed to this instance of the program
            End If

        Catch ex As Exception
        End Try
        ' Runs after every path, including a swallowed exception, so this program closes once it
        ' has dispatched the command.
        Application.Exit()
    End Sub

End Module
