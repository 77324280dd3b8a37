Imports System.IO
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Fields
Imports Xunit

<Collection("CoreDatabase")>
Public Class ServerTests

    ' The upgrade's copy of the database takes its tables from the shared one.
    Public Sub New(Database As CoreDatabase)
    End Sub

    ' An old data file as the 2005 server wrote it: one folder holding one work order with a
    ' user-defined field, one user and one department.
    Private Const OldDataFile As String = "<?xml version=""1.0""?>" &
        "<Organization xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" &
        "<Folders><Folders><anyType xsi:type=""Folder""><FolderName>Work Orders</FolderName><Folders /><FolderItems>" &
        "<anyType xsi:type=""WorkOrder""><WoId>7</WoId><WoPath>\Work Orders</WoPath><WoSummary>Printer jam</WoSummary>" &
        "<WoTechnician><anyType xsi:type=""xsd:string"">pat</anyType></WoTechnician><WoUserDefinedInformation>" &
        "<anyType xsi:type=""ArrayOfAnyType""><anyType xsi:type=""xsd:string"">Asset Tag</anyType><anyType xsi:type=""xsd:string"">A-1</anyType></anyType>" &
        "</WoUserDefinedInformation></anyType></FolderItems><FolderType>WorkOrders</FolderType>" &
        "<FolderPath><anyType xsi:type=""xsd:string"">Work Orders</anyType></FolderPath></anyType></Folders></Folders>" &
        "<Users><anyType xsi:type=""User""><User_ID>1</User_ID><User_Name>pat</User_Name><User_Password>pw</User_Password></anyType></Users>" &
        "<Departments><anyType xsi:type=""xsd:string"">IT</anyType></Departments></Organization>"

    ' The upgrade tool converts an old data file into database_upgraded.xml, the backup that the
    ' server one folder up restores when the tool starts it with "migrate": here a copy of bin/ on
    ' its own empty copy of the database's tables, whose users then hold the file's user.
    <Fact>
    Public Sub UpgradeToolConvertsAnOldDataFile()
        Const Copy As String = "dranotro_upgrade"
        Dim Bash = Function(Command As String) As String
                       Using Shell As Process = Process.Start(New ProcessStartInfo("bash", "-c """ & Command & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                           Return Shell.StandardOutput.ReadToEnd()
                       End Using
                   End Function
        Bash("mariadb -h 127.0.0.1 -u root -e 'DROP DATABASE IF EXISTS " & Copy & "; CREATE DATABASE " & Copy & "' && mariadb-dump --no-data -h 127.0.0.1 -u root dranotro | mariadb -h 127.0.0.1 -u root " & Copy)
        Dim Work As String = Path.Combine(Path.GetTempPath(), "dranotro-upgrade-" & Guid.NewGuid.ToString("N"))
        Dim Tool As String = Path.Combine(Work, "Upgrade")
        Directory.CreateDirectory(Tool)
        ' The tests run from bin/tests, beside bin/Upgrade.
        For Each F As String In Directory.GetFiles(RunningServer.Folder)
            If Path.GetFileName(F) <> "Database Configuration Settings.xml" Then File.Copy(F, Path.Combine(Work, Path.GetFileName(F)))
        Next
        For Each F As String In Directory.GetFiles(Path.Combine(RunningServer.Folder, "Upgrade"))
            File.Copy(F, Path.Combine(Tool, Path.GetFileName(F)))
        Next
        Using Writer As New StreamWriter(Path.Combine(Work, "Database Configuration Settings.xml"))
            Call New Xml.Serialization.XmlSerializer(GetType(DatabaseConfigurationSettings)).Serialize(Writer, New DatabaseConfigurationSettings With {
                .DatabaseType = DbType.MySql, .DatabaseProvider = DbProvider.MySql, .DatabaseServer = "127.0.0.1", .DatabaseUsername = "root", .DatabasePassword = "", .DatabaseName = Copy})
        End Using
        Dim OldFile As String = Path.Combine(Work, "Collection.dt")
        File.WriteAllText(OldFile, OldDataFile)

        Dim Servers = Function() NamedPipeManagement.GetProcessesByName("DranoTro Server")
        Dim Running = Servers().Select(Function(Server) Server.Id).ToList()
        Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Tool, "DranoTro Server.exe") & """ """ & OldFile & """")
        Info.UseShellExecute = False
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim Upgrade As Process = Process.Start(Info)
        Dim Result As New DataSet
        Dim Output As String = Path.Combine(Tool, "database_upgraded.xml")
        Dim Users As String = ""
        Dim ToolEnded As Boolean
        Try
            For Attempt As Integer = 1 To 120
                Threading.Thread.Sleep(500)
                If File.Exists(Output) Then
                    Try
                        Result.ReadXml(Output)
                        Exit For
                    Catch ex As Exception
                        Result = New DataSet
                    End Try
                End If
            Next
            For Attempt As Integer = 1 To 120
                Threading.Thread.Sleep(500)
                Users = Bash("mariadb -h 127.0.0.1 -u root -N -e 'SELECT User_Name, Path FROM " & Copy & ".users'")
                If Users <> "" Then Exit For
            Next
            ' Once it has started the server, the tool closes.
            ToolEnded = Upgrade.WaitForExit(30000)
        Finally
            ' The tool and the server that it started, which waits behind the restore's window.
            For Each Server As Process In Servers().Where(Function(Started) Not Running.Contains(Started.Id))
                Server.Kill()
            Next
            Bash("mariadb -h 127.0.0.1 -u root -e 'DROP DATABASE " & Copy & "'")
        End Try
        Assert.Equal("pat" & vbTab & "\\Users" & vbLf, Users)
        Assert.True(ToolEnded)

        Dim WorkOrder As DataRow = Result.Tables("work_orders").Rows(0)
        Assert.Equal("7", WorkOrder("Identifier"))
        Assert.Equal("Printer jam", WorkOrder("Work_Order_Summary"))
        Assert.Equal("\Work Orders", WorkOrder("Path"))
        Assert.Equal("Asset_Tag", Result.Tables("work_orders_fields_data").Rows(0)("Field_Reference_Name"))
        Assert.Equal("pat", Result.Tables("work_orders_technicians").Rows(0)("Work_Order_Technician"))
        Assert.Equal("pat", Result.Tables("users").Rows(0)("User_Name"))
        Assert.Equal("IT", Result.Tables("departments").Rows(0)("Department"))
        Assert.Equal(1, Result.Tables("settings").Select("Setting = 'Settings_RecentlyUpgraded' AND Data = 'True'").Length)
        Directory.Delete(Work, True)
    End Sub

    ' A file that is no old data file: after the warning that it could not be read, the tool ends
    ' on its own message, not on one that sends the user to reinstall (the template is there).
    <Fact>
    Public Sub UpgradeToolRefusesAFileThatIsNoDataFile()
        Dim Notes As String = Path.Combine(Path.GetTempPath(), "notes-" & Guid.NewGuid.ToString("N") & ".dt")
        File.WriteAllText(Notes, "Call the printer vendor on Monday.")
        Dim Tool As Reflection.Assembly = Reflection.Assembly.LoadFile(Path.Combine(RunningServer.Folder, "Upgrade", "DranoTro Server.exe"))
        Dim Wizard As Windows.Forms.Form = CType(Tool.CreateInstance("FendeTix.UpgradeWizard"), Windows.Forms.Form)
        Wizard.GetType.GetProperty("CurrentUpgradePath").SetValue(Wizard, Notes)
        AnswerMessage(Windows.Forms.DialogResult.OK)
        Wizard.Show()
        Dim Status As Windows.Forms.Label = Member(Wizard, "lblStatus")
        Try
            ClientServerTests.WaitFor(Function() Member(Wizard, "btnCancel").Text = "&Close", 30)
            Assert.Equal("Unable to upgrade the selected data file.  Please try again or use an alternative data file.", Status.Text)
        Finally
            EndPendingAnswers()
            Wizard.Close()
            File.Delete(Notes)
        End Try
    End Sub

End Class

' The server's own start pieces on the database that the shared CoreDatabase fixture creates
' through DatabaseManagement; the server as its program starts it (RunningServer, beside the
' client's tests).
<Collection("CoreDatabase")>
Public Class ServerDatabaseTests
    Implements IClassFixture(Of RunningServer)
    Private ReadOnly Name As String

    Public Sub New(Database As CoreDatabase, Server As RunningServer)
        Assert.Equal(DatabaseManagement.CreationStatus.Complete, Database.Status)
        Name = Server.UserName
    End Sub

    ' A new database gets database_template.xml restored as a backup, as the wizard does it; its
    ' field definitions are what the forms and the directory plug-in read an object's fields by.
    <Fact>
    Public Sub TemplateRestoresTheFieldDefinitions()
        Dim Username As FieldDefinition = FieldManagement.Field_Retrieve("User_Name", TheObjectType.User)
        Assert.Equal("Username", Username.Field_Name)
        Assert.Equal("users", Username.Field_Table)
        Assert.Equal("work_orders", FieldManagement.Field_Retrieve("Work_Order_Summary", TheObjectType.WorkOrder).Field_Table)
    End Sub

    ' The remoting endpoint DranoTro.soap on the settings' port answers 010's SOAP proxy: the
    ' connection check, a user's password (a wrong one refused), and a folder's contents, asked
    ' for with an array of field names.
    <Fact>
    Public Sub RemotingEndpointAnswersTheProxy()
        Dim Proxy As New Services.Server.ServerComponentService
        Assert.True(Proxy.IsConnected())
        Assert.True(Proxy.User_Authenticate(Name, "secret"))
        Assert.False(Proxy.User_Authenticate(Name, "wrong"))
        Dim Contents As Object() = Proxy.Folders_GetFolderContentsList(Name, "secret", "\Users", {"Username", "Identifier"})
        Assert.Contains(Contents.OfType(Of Object()), Function(Row) Row.Contains(Name))
    End Sub

    ' What the proxy writes and Mono's reader does not take as it is: an empty array, and a
    ' parameter that is Nothing, which the proxy leaves out.
    <Fact>
    Public Sub RemotingEndpointReadsEmptyArraysAndLeftOutParameters()
        Dim Proxy As New Services.Server.ServerComponentService
        Dim Contents As Object() = Proxy.Folders_GetFolderContentsList(Name, "secret", "\Users", New String() {})
        Assert.Contains(Contents.OfType(Of Object()), Function(Row) Row.Contains("User"))
        Assert.False(Proxy.User_Authenticate(Name, Nothing))
    End Sub

    ' The server lets a user in only with the password in its own letter case, hands a work
    ' order's call log only to a caller whose password is right, and a user asked for by name
    ' alone without the password.
    <Fact>
    Public Sub ServerAnswersOnlyTheRightPassword()
        Dim Proxy As New Services.Server.ServerComponentService
        Assert.False(Proxy.User_Authenticate(Name, "SECRET"))
        Dim Named As User = CType(dtFunctions.GetDeserializedClass(Proxy.User_GetUserByUsername(Name), GetType(User)), User)
        Assert.Equal(Name, Named.User_Name)
        Assert.Null(Named.User_Password)
        Dim Order As Integer = WorkOrderManagement.WorkOrder_Create(Name, "secret", New WorkOrder With {.WoSummary = "Call log " & Name, .Path = "\Work Orders"}).ReturnID
        Assert.NotNull(Proxy.Objects_RetrieveCallLogCollection(Name, "secret", {Order}, TheObjectType.WorkOrder))
        Assert.Null(Proxy.Objects_RetrieveCallLogCollection(Name, "wrong", {Order}, TheObjectType.WorkOrder))
    End Sub

    ' A second start while the server runs offers Configuration Mode; declining the offer ends the
    ' second start, and the first server goes on serving.
    <Fact>
    Public Sub SecondStartOffersConfigurationMode()
        Dim Start As New ProcessStartInfo("mono", """" & Path.Combine(RunningServer.Folder, "DranoTro Server.exe") & """") With {.UseShellExecute = False}
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using Second As Process = Process.Start(Start)
            Try
                Dim Offer As String = ""
                For Attempt As Integer = 1 To 60
                    Threading.Thread.Sleep(1000)
                    Offer = XdoTool("search --onlyvisible --name ""^Configuration Mode$""").Split({vbLf}, StringSplitOptions.None)(0)
                    If Offer <> "" OrElse Second.HasExited Then Exit For
                Next
                Assert.NotEqual("", Offer)
                ' Escape is sent again, 3 s apart, while the offer stays: a key that came before the
                ' window took keys is lost.
                For Attempt As Integer = 1 To 10
                    SendKey(Offer, "Escape")
                    If Second.WaitForExit(3000) Then Exit For
                Next
                Assert.True(Second.HasExited)
            Finally
                If Not Second.HasExited Then Second.Kill()
            End Try
        End Using
        Assert.True(New Services.Server.ServerComponentService().IsConnected())
    End Sub

End Class
