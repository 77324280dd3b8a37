Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.Components.Toolbar
Imports FendeTix.DranoTro.Forms
Imports Xunit

' Jobs that need the server: it is started from the folder of the client when nothing listens on
' 127.0.0.1:1988 (the server needs its database, see .ci/run).
Public Class ClientServerTests

    Private Shared Sub StartServer()
        Using Probe As New TcpClient
            Try
                Probe.Connect("127.0.0.1", 1988)
                Exit Sub
            Catch ex As SocketException
            End Try
        End Using
        Dim Folder As String = IO.Path.GetDirectoryName(GetType(frmLogin).Assembly.Location)
        Dim Start As New Diagnostics.ProcessStartInfo("mono", """" & IO.Path.Combine(Folder, "DranoTro Server.exe") & """")
        Start.UseShellExecute = False
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Diagnostics.Process.Start(Start)
        For i As Integer = 1 To 120
            Thread.Sleep(1000)
            Using Probe As New TcpClient
                Try
                    Probe.Connect("127.0.0.1", 1988)
                    Exit Sub
                Catch ex As SocketException
                End Try
            End Using
        Next
    End Sub

    ' Logs on through the log-on window, as its Log On button does, and waits until the main
    ' window shows or the window is ready for another try.
    Private Shared Function LogOn(ByVal UserName As String, ByVal Password As String) As frmLogin
        StartServer()
        modForms.frmMain = Nothing
        DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser = Nothing
        DranoTro.Settings.ModSettings.Host = "127.0.0.1"
        DranoTro.Settings.ModSettings.Port = 1988
        modForms.frmLogin = New frmLogin
        Dim Window As frmLogin = modForms.frmLogin
        Window.Show()
        Window.txtUserName.Text = UserName
        Window.txtPassword.Text = Password
        Window.btnLogin.PerformClick()
        WaitFor(Function() (modForms.frmMain IsNot Nothing AndAlso modForms.frmMain.Visible) OrElse Window.btnLogin.Enabled, 180)
        Return Window
    End Function

    Private Shared Sub WaitFor(ByVal Condition As Func(Of Boolean), ByVal Seconds As Integer)
        Dim Until As Date = Now.AddSeconds(Seconds)
        While Not Condition() AndAlso Now < Until
            Application.DoEvents()
            Thread.Sleep(50)
        End While
    End Sub

    ' Log in and browse: the main window opens on the server's folders, and a folder's contents
    ' are listed.
    <Fact>
    Public Sub LogOnListsFolderAgainstServer()
        LogOn("Administrator", "")
        Assert.NotNull(DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser)
        Dim Main As frmMain = modForms.frmMain
        Assert.True(Main.Visible)
        WaitFor(Function() Main.pnlFenraNor.lstFolders.Nodes.Count > 0, 60)
        Main.SetCurrentDirectory("\Users")
        WaitFor(Function() Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = "Administrator"), 60)
        Assert.Contains(Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem), Function(i) i.Text = "Administrator")
        Main.LogOff()
    End Sub

    ' Log in: the server answers, refuses a wrong password, and no session starts.
    <Fact>
    Public Sub WrongPasswordIsRefusedAgainstServer()
        Dim Window As frmLogin = LogOn("Administrator", "not the password")
        Assert.Equal("Authenticating Administrator...", Window.lblStat.Text)
        Assert.Null(modForms.frmMain)
        Assert.Null(DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser)
        Assert.True(Window.btnLogin.Enabled)
        Window.Hide()
    End Sub

End Class
