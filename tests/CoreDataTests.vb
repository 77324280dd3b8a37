Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Fields
Imports System.Windows.Forms
Imports Xunit

' The data layer of 010 in Database mode on the private MariaDB of .ci/run (127.0.0.1, root).
Public Class CoreDatabase
    Public Status As DatabaseManagement.CreationStatus
    Public StatusMessage As String

    Public Sub New()
        Dim Database As New DatabaseManagement With {.DatabaseType = DbType.MySql, .DatabaseProvider = DbProvider.MySql,
            .DatabaseServer = "127.0.0.1", .DatabaseUsername = "root", .DatabasePassword = "", .DatabaseName = "mysql"}
        Dim Finished As New Threading.ManualResetEvent(False)
        AddHandler Database.OnCreationStatusUpdated,
            Sub(State As DatabaseManagement.CreationStatus, Message As String, Percent As Integer)
                If State = DatabaseManagement.CreationStatus.Complete OrElse Percent = 100 AndAlso Message.StartsWith("Error") Then
                    Status = State : StatusMessage = Message : Finished.Set()
                End If
            End Sub
        ' The server sets its data mode before its wizard creates the database.
        DataManagement.CurrentDataMode = TheDataMode.Database
        Database.CreateDatabase()
        Finished.WaitOne(120000)
        ' The server's wizard then restores its database_template.xml, whose field definitions are
        ' what an object's fields are read and set by (the rest would empty the folders made here).
        Dim Template As New DataSet
        Template.ReadXml(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "database_template.xml"))
        For I As Integer = Template.Tables.Count - 1 To 0 Step -1
            If Not Template.Tables(I).TableName.EndsWith("_fields_definitions") Then Template.Tables.RemoveAt(I)
        Next
        BackupManagement.Restore_DataSet(Template)
    End Sub
End Class

<CollectionDefinition("CoreDatabase")>
Public Class CoreDatabaseCollection
    Implements ICollectionFixture(Of CoreDatabase)
End Class

<Collection("CoreDatabase")>
Public Class CoreDataTests
    Private ReadOnly Database As CoreDatabase

    Public Sub New(Database As CoreDatabase)
        Me.Database = Database
    End Sub

    Private Shared Function NewCompany(Name As String) As Company
        Dim Result As New Company With {.Company_Name = Name, .Path = "\Companies"}
        Assert.Equal(TheRequestResponse.True, CompanyManagement.Company_Create(Result).Response)
        Return Result
    End Function

    Private Shared Function Retrieve(Identifier As Integer) As Company
        Dim Found As Response = CompanyManagement.Company_Retrieve(Identifier)
        If Found.Response <> TheRequestResponse.True Then Return Nothing
        Return Company.FromRecordBase(Found.ReturnObject)
    End Function

    <Fact>
    Public Sub CreatingTheDatabaseBuildsItsTablesAndFolders()
        Assert.Equal(DatabaseManagement.CreationStatus.Complete, Database.Status)
        For Each TableName As String In New DatabaseManagement().GenerateTableNames()
            Assert.NotNull(DataManagement.Objects_ExecuteDataSet("SELECT * FROM " & TableName))
        Next
        Assert.Equal(TheFolderType.Company, FolderManagement.Folder_Retrieve("\Companies").FolderType)
    End Sub

    <Fact>
    Public Sub CompanyIsCreatedSavedReadBackAndDeleted()
        Dim Name As String = "Acme " & Guid.NewGuid.ToString("N")
        Dim Created As Company = NewCompany(Name)
        Dim Identifier As Integer = Created.Identifier
        Assert.True(Identifier > 0)
        Assert.Equal(Identifier, CInt(CompanyManagement.Company_Retrieve(Name).ReturnObject.Identifier))

        Dim Stored As Company = Retrieve(Identifier)
        Stored.Company_City = "Springfield"
        Assert.Equal(TheRequestResponse.True, CompanyManagement.Company_Edit(Identifier, Stored).Response)
        Assert.Equal("Springfield", Retrieve(Identifier).Company_City)

        Assert.Equal(TheRequestResponse.True, CompanyManagement.Company_Delete(Identifier).Response)
        Assert.Null(Retrieve(Identifier))
    End Sub

    <Fact>
    Public Sub CompanyMovesOnlyIntoAFolderThatExists()
        Dim Created As Company = NewCompany("Moved " & Guid.NewGuid.ToString("N"))
        Dim Destination As String = "\Companies\Clients " & Guid.NewGuid.ToString("N")
        Dim ByIdentifier As New Field("Identifier", Created.Identifier)
        Assert.Equal(TheRequestResponse.Folder_NotFound, ObjectManagement.Objects_Move(ByIdentifier, TheObjectType.Company, Destination).Response)

        Assert.Equal(TheRequestResponse.True, FolderManagement.Folder_Create(New Folder(TheFolderType.Folder, Destination)))
        Assert.Equal(TheRequestResponse.True, ObjectManagement.Objects_Move(ByIdentifier, TheObjectType.Company, Destination).Response)
        Assert.Equal(Destination, Retrieve(Created.Identifier).Path)

        Dim Copy As Response = ObjectManagement.Objects_Copy(ByIdentifier, TheObjectType.Company, "\Companies")
        Assert.Equal(TheRequestResponse.True, Copy.Response)
        Assert.NotEqual(Created.Identifier, Copy.ObjectParent.Identifier)
        Assert.Equal(Created.Company_Name, Retrieve(Copy.ObjectParent.Identifier).Company_Name)
    End Sub

    <Fact>
    Public Sub BackupFileRestoresADeletedCompany()
        Dim Created As Company = NewCompany("Kept " & Guid.NewGuid.ToString("N"))
        Dim BackupFile As String = IO.Path.Combine(IO.Path.GetTempPath, "CoreDataTests " & Guid.NewGuid.ToString("N") & ".xml")
        Assert.True(BackupManagement.Backup(BackupFile))

        Assert.Equal(TheRequestResponse.True, CompanyManagement.Company_Delete(Created.Identifier).Response)
        Assert.Null(Retrieve(Created.Identifier))

        Assert.True(BackupManagement.Restore(BackupFile))
        Assert.Equal(Created.Company_Name, Retrieve(Created.Identifier).Company_Name)
        IO.File.Delete(BackupFile)
    End Sub

    ' A table whose first definition is no column is still created, as the database wizard creates
    ' its tables, and a column of it renamed.
    <Fact>
    Public Sub TableLedByANonColumnIsCreatedAndItsColumnRenamed()
        Dim Table As String = "scratch" & Guid.NewGuid.ToString("N").Substring(0, 12)
        Dim Grid As New FieldDefinitionGrid
        Grid.AddNewDefinition("Attachments", "scratch_attachments", FieldDataType.Attachment, TheObjectType.WorkOrder, Table, 255, False, Nothing, False)
        Grid.AddNewDefinition("Name", "Scratch_Name", FieldDataType.Text, Table, 60)
        Dim Target As New DataAccessLayer(DataManagement.DataConnectionString, DataManagement.DataProvider)
        Target.Database_ConnectionOpen(False)
        Target.Database_CreateTable(Grid, DatabaseManagement.ManagementMode.Create)
        Target.Database_ConnectionClose()

        Dim ActionID As String = Guid.NewGuid.ToString
        Dim Dal As DataAccessLayer = DataManagement.DAL_Open("Renaming a column", ActionID)
        Assert.True(Dal.Database_RenameColumn(Table, "Scratch_Name", New FieldDefinition("Scratch_Title", FieldDataType.Text, 60)))
        DataManagement.DAL_Close(Dal, ActionID)
        Assert.NotNull(DataManagement.Objects_ExecuteDataSet("SELECT Scratch_Title FROM " & Table))
    End Sub

    ' The import reads an archive as the desktop client's export writes it (001 frmExport:
    ' dtFunctions.Encode with the suite's AssemblyKey) and creates what it holds.
    <Fact>
    Public Sub ImportCreatesTheUserOfAnExportedArchive()
        Dim Name As String = "archived" & Guid.NewGuid.ToString("N").Substring(0, 12)
        Dim Written As New Archive With {.Archive_Description = "Export"}
        Written.Archive_Data.Add(New User With {.User_Name = Name})
        ' A work order needs the folder the import is told; with none, it fails and is listed.
        Written.Archive_Data.Add(New WorkOrder With {.WoSummary = Name})
        Dim ArchiveFile As String = IO.Path.GetTempFileName
        IO.File.WriteAllText(ArchiveFile, dtFunctions.Encode(dtFunctions.GetSerializedClass(Written, GetType(Archive)), "YOUR_ASSEMBLY_KEY"))
        Using Import As New frmImport
            Import.Show()
            Import.Controls.Find("txtPath", True)(0).Text = ArchiveFile
            Assert.Empty(MessagesShownBy(AddressOf Import.BeginImport_WorkOrderArchive))
            Dim Until As Date = Now.AddSeconds(30)
            While Import.CurrentStep <> TheCurrentStep.Finish AndAlso Now < Until
                Application.DoEvents()
            End While
            Assert.Single(Import.CurrentErrors)
            Assert.Equal("Imported 1 items of 2", Import.lblImportSummary.Text)
        End Using
        Assert.True(UserManagement.User_Exists(Name))
        IO.File.Delete(ArchiveFile)
    End Sub

    ' A user renamed to a name that another user holds in other letter case is refused, as at
    ' creation.
    <Fact>
    Public Sub UserRenamedToAnotherUsersNameInOtherCaseIsRefused()
        Dim Taken As String = "taken" & Guid.NewGuid.ToString("N").Substring(0, 12)
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {.User_Name = Taken, .Path = "\Users"}).Response)
        Dim Renamed As New User With {.User_Name = "renamed" & Guid.NewGuid.ToString("N").Substring(0, 12), .Path = "\Users"}
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(Renamed).Response)
        Dim Previous As String = Renamed.User_Name
        Renamed.User_Name = Taken.ToUpper
        Assert.Equal(TheRequestResponse.User_UsernameAlreadyUsed, UserManagement.User_Edit(Previous, Renamed).Response)
        Assert.True(UserManagement.User_Exists(Previous))
    End Sub

    ' An automation rule's condition on a Number field compares values, not text.
    <Fact>
    Public Sub RuleConditionOnANumberFieldComparesNumbers()
        Dim MoreThanNine As New RuleCondition With {.ConditionFieldDefinition = FieldManagement.Field_Retrieve("Work_Order_Hours", TheObjectType.WorkOrder),
            .ConditionOperator = RuleCondition.ConditionOperatorType.MoreThan, .ConditionValue = "9"}
        Assert.True(New Rule().IsMatch(New WorkOrder With {.WoHours = "10"}, MoreThanNine, Nothing))
        Assert.False(New Rule().IsMatch(New WorkOrder With {.WoHours = "8"}, MoreThanNine, Nothing))
    End Sub

End Class

' Jobs of 010 that need no database.
Public Class CoreLocalTests

    <Fact>
    Public Sub SavedDatabaseConfigurationKeepsThePasswordEncrypted()
        Dim Settings As New DatabaseConfigurationSettings With {.DatabasePassword = "s3cret Pa55", .DatabaseType = DbType.MySql}
        Assert.True(Settings.SaveConfiguration())
        Try
            Assert.DoesNotContain("s3cret Pa55", IO.File.ReadAllText(DatabaseConfigurationSettings.ConfigurationPath))
            Dim Loaded As DatabaseConfigurationSettings = DatabaseConfigurationSettings.LoadConfiguration()
            Assert.Equal("s3cret Pa55", Loaded.DatabasePassword)
            Assert.Equal(DbType.MySql, Loaded.DatabaseType)
        Finally
            IO.File.Delete(DatabaseConfigurationSettings.ConfigurationPath)
        End Try
    End Sub

    <Fact>
    Public Sub TrialRunsFifteenDaysAndThenEnds()
        Dim Product As RegistrationManagement.RegisteredProduct = RegistrationManagement.RegisteredProduct.Other8
        Dim KeyPath As String = RegistrationManagement.RegistrationPath(Product)
        Dim Events As New List(Of String)
        Dim Handler As RegistrationManagement.OnRegistrationEventEventHandler = Sub(State, DaysLeft) Events.Add(State.ToString & " " & DaysLeft)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        AddHandler RegistrationManagement.OnRegistrationEvent, Handler
        Try
            Assert.False(CBool(RegistrationManagement.RegistrationComplete(Product)))
            RegistrationManagement.CheckRegistration(Product)
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(KeyPath).SetValue("SystemProvider2", Now.AddDays(-1))
            Assert.True(CBool(RegistrationManagement.RegistrationComplete(Product)))
            RegistrationManagement.CheckRegistration(Product)
            Assert.Equal({"TrialReminder 14", "TrialComplete 0"}, Events.ToArray)
        Finally
            RemoveHandler RegistrationManagement.OnRegistrationEvent, Handler
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        End Try
    End Sub

    <Fact>
    Public Sub CommandSentThroughThePipeReachesTheServer()
        Dim PipeName As String = "DranoTro-CoreTest-" & Guid.NewGuid.ToString("N")
        Dim Server As New NamedPipeManagement
        Dim Received As String = Nothing
        Dim Arrived As New Threading.ManualResetEvent(False)
        AddHandler Server.CommandReceived, Sub(Command As String)
                                               Received = Command
                                               Server.ServerEnabled = False
                                               Arrived.Set()
                                           End Sub
        ' Before the server listens, a send gives up and answers nothing.
        Dim Unanswered = Threading.Tasks.Task.Run(Function() New NamedPipeManagement().SendCommand(PipeName, "Client-New-WO"))
        Assert.True(Unanswered.Wait(30000))
        Assert.Equal("", Unanswered.Result)
        Server.StartServer(PipeName)
        Assert.Equal("OK", New NamedPipeManagement().SendCommand(PipeName, "Client-New-WO"))
        Assert.True(Arrived.WaitOne(10000))
        Assert.Equal("Client-New-WO", Received)
    End Sub

    ' A date criterion written with the month's name matches the records of that day: the year
    ' after the comma is its own, and "to" inside "October" is no range.
    <Fact>
    Public Sub DateCriterionWithMonthNameMatchesThatDay()
        Assert.True(ConditionManagement.DateIsCriteria("March 5, 2023", #3/5/2023#))
        Assert.True(ConditionManagement.DateIsCriteria("5 October 2023", #10/5/2023#))
    End Sub

    ' A notification's short code is replaced whatever its letter case, as it is found.
    <Fact>
    Public Sub NotificationShortCodeIsReplacedInAnyLetterCase()
        Assert.Equal("Work order 7 is done", Notification.ReplaceValue("Work order [Id] is done", "[id]", "7"))
    End Sub

End Class
