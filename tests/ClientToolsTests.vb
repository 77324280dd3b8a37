Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports Xunit
Imports SuiteTests.ClientServerTests

' The desktop client's tools against the server that RunningServer starts: export, import,
' batch change, prints and reports, settings, favorites, recent items, properties, Quick Find,
' current connections, the Window menu and the Help items.
<Collection("CoreDatabase")>
Public Class ClientToolsTests
    Implements IClassFixture(Of RunningServer), IDisposable
    Private ReadOnly UserName As String

    Public Sub New(Database As CoreDatabase, Server As RunningServer)
        UserName = Server.UserName
        WindowErrors.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndClient()
    End Sub

    ' Opens File > Import as the main window does, for the logged-on user.
    Private Function NewImport() As frmImport
        Dim Import As New frmImport
        Import.CurrentWebService = WebServicesLayer.Services.Service
        Import.CurrentUsername = UserName
        Import.CurrentPassword = "secret"
        Import.Show()
        Return Import
    End Function

    ' The reports are written here, from the templates and style sheet in the program's folder;
    ' for a test that is the runner's, so they are copied there from the client's.
    Private Shared ReadOnly Report As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "report_temp.htm")

    Private Shared Sub CopyReportTemplates()
        FileIO.FileSystem.CopyDirectory(IO.Path.Combine(RunningServer.Folder, "Report Templates"), IO.Path.Combine(Application.StartupPath, "Report Templates"), True)
        IO.File.Copy(IO.Path.Combine(RunningServer.Folder, "report.css"), IO.Path.Combine(Application.StartupPath, "report.css"), True)
        IO.File.Delete(Report)
    End Sub

    ' Runs Action and puts the client's settings file back as it was.
    Private Shared Sub KeepingSettings(ByVal Action As Action)
        Dim File As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Configuration Settings.xml")
        Dim Saved As Byte() = If(IO.File.Exists(File), IO.File.ReadAllBytes(File), Nothing)
        Try
            Action()
        Finally
            If Saved Is Nothing Then IO.File.Delete(File) Else IO.File.WriteAllBytes(File, Saved)
            DranoTro.Settings.ModSettings.LoadSettings()
        End Try
    End Sub

    ' Runs Action and returns the statistics that the statistics window it opens shows.
    Private Shared Function StatisticsShownBy(ByVal Action As Action) As ReportQuery
        Dim Viewed As ReportQuery = Nothing
        Using Viewer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Viewer.Tick, Sub()
                                        For Each Box As frmStatisticsViewer In Application.OpenForms.OfType(Of frmStatisticsViewer).ToArray
                                            Viewed = Box.ReportQuery
                                            Box.Close()
                                        Next
                                    End Sub
            Viewer.Start()
            Action()
        End Using
        Return Viewed
    End Function

    ' The count in the statistics' first group, "Totals".
    Private Shared Function WorkOrdersCounted(ByVal Statistics As ReportQuery) As Integer
        Dim Totals As ArrayList = Statistics.ReportQuery_Data(0)
        Assert.Equal("Totals", Totals(0))
        Return CInt(Totals(1)(0)(1))
    End Function

    ' The export wizard's first steps, as a user takes them: to a file of the Kind listed (0 CSV,
    ' 1 XML files, 2 work order archive), the items selected in the list, at Path.
    Private Shared Sub ExportSelectionToFile(ByVal Export As frmExport, ByVal Kind As Integer, ByVal Path As String)
        Export.Show()
        Export.chkExportToFile.Checked = True
        Export.lstExport.SelectedIndex = Kind
        Export.btnNext.PerformClick()
        Export.chkExportCurrentSelection.Checked = True
        Export.btnNext.PerformClick()
        Export.txtPath.Text = Path
        Export.btnNext.PerformClick()
    End Sub

    ' Shows the work orders of Folder and selects the one with Identifier in the list.
    Private Shared Sub SelectWorkOrder(ByVal Main As frmMain, ByVal Identifier As Integer, Optional ByVal Folder As String = "\Work Orders")
        Main.SetCurrentDirectory(Folder)
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        SelectRow(Main, Identifier)
    End Sub

    ' Export: the wizard writes the selected work order of a subfolder of Work Orders to a CSV file,
    ' a header line of the list's columns and one quoted line for the order, a value under each column,
    ' and moves the order to the folder chosen.
    <Fact>
    Public Sub ExportWritesSelectionToCsvAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Export " & UserName, .Path = "\Work Orders\Completed Work Orders"})
        SelectWorkOrder(Main, Created.ReturnID, "\Work Orders\Completed Work Orders")
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath, UserName & ".csv")
        Using Export As New frmExport
            ExportSelectionToFile(Export, 0, File)
            Export.chkMoveToFolder.Checked = True
            Export.txtExportMoveToFolder.Text = "\Work Orders"
            Export.btnNext.PerformClick()
            WaitFor(Function() Export.CurrentStep = TheCurrentStep.Finish, 60)
        End Using
        Assert.Equal("\Work Orders", WorkOrderManagement.WorkOrder_Retrieve(Created.ReturnID).ReturnObject.Path)
        Dim Lines As String() = IO.File.ReadAllLines(File)
        Assert.Equal(2, Lines.Length)
        Assert.Contains("""Summary""", Lines(0))
        Assert.Contains("""Export " & UserName & """", Lines(1))
        Assert.Equal(Lines(0).Split(","c).Length, Lines(1).Split(","c).Length)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Export to XML: each work order becomes a file named after it, and the option to move the
    ' exported orders puts them in the chosen folder.
    <Fact>
    Public Sub XmlExportWritesFilesAndMovesItemsAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Xml " & UserName, .Path = "\Work Orders"})
        SelectWorkOrder(Main, Created.ReturnID)
        Dim Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, UserName)).FullName
        Using Export As New frmExport
            ExportSelectionToFile(Export, 1, Folder)
            Export.chkMoveToFolder.Checked = True
            Export.txtExportMoveToFolder.Text = "\Work Orders\Completed Work Orders"
            Export.btnNext.PerformClick()
            WaitFor(Function() Export.CurrentStep = TheCurrentStep.Finish, 60)
            Assert.Empty(Export.CurrentErrors)
        End Using
        Dim Written As String = IO.Directory.GetFiles(Folder).Single
        Assert.EndsWith(" - ID " & Created.ReturnID & ".xml", Written)
        Assert.Contains("Xml " & UserName, IO.File.ReadAllText(Written))
        Assert.Equal("\Work Orders\Completed Work Orders", WorkOrderManagement.WorkOrder_Retrieve(Created.ReturnID).ReturnObject.Path)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Export to another server: Test Connection logs on to that server, and tells a refused
    ' password apart from a server that answers.
    <Fact>
    Public Sub ExportServerConnectionIsTestedAgainstServer()
        LogOn(UserName, "secret")
        Using Export As New frmExport
            Export.Show()
            Export.txtDtServer.Text = "127.0.0.1"
            Export.txtDtPort.Text = "1988"
            Export.txtDtUsername.Text = UserName
            Export.txtDtPassword.Text = "secret"
            Assert.Equal({"The connection to the DranoTro Server succeeded."}, MessagesShownBy(AddressOf Export.btnAdTestConnection.PerformClick))
            Export.txtDtPassword.Text = "not the password"
            Assert.Equal({"A connection to the DranoTro Server was established, but you did not specify a correct username or password.  Please try again."}, MessagesShownBy(AddressOf Export.btnAdTestConnection.PerformClick))
        End Using
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Export to another server: a second install of the server (its own folder, where its database
    ' settings file lives) on its own copy of the database, with other ports in that copy's
    ' settings. The selected work order arrives in the folder chosen there and is deleted here.
    <Fact>
    Public Sub ExportCopiesSelectionToAnotherServerAgainstServer()
        Const Copy As String = "dranotro_export"
        Dim Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, Copy)).FullName
        Dim Port As Integer = WebClientServer.FreePort
        Dim Bash = Sub(Command As String) Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", "-c """ & Command & """") With {.UseShellExecute = False}).WaitForExit(120000)
        Bash("mariadb -h 127.0.0.1 -u root -e 'DROP DATABASE IF EXISTS " & Copy & "; CREATE DATABASE " & Copy & "' && mariadb-dump --single-transaction -h 127.0.0.1 -u root dranotro | mariadb -h 127.0.0.1 -u root " & Copy)
        Dim Database As New Data.DatabaseManagement With {.DatabaseType = Data.DbType.MySql, .DatabaseProvider = Data.DbProvider.MySql,
            .DatabaseServer = "127.0.0.1", .DatabaseUsername = "root", .DatabasePassword = "", .DatabaseName = Copy}
        Dim Settings As New Data.DataAccessLayer(Database.GenerateConnectionString, Data.DbProvider.MySql)
        Settings.Database_ConnectionOpen(False)
        Settings.Transaction_START()
        SessionManagement.Session_UpdateValue("Settings_DefaultTCPipPort", Port, Settings)
        SessionManagement.Session_UpdateValue("Settings_AuxiliarTCPipPort", WebClientServer.FreePort, Settings)
        SessionManagement.Session_UpdateValue("Settings_WebClientTCPipPort", WebClientServer.FreePort, Settings)
        Data.DataManagement.DAL_Close(Settings, "")
        For Each File As String In IO.Directory.GetFiles(RunningServer.Folder)
            If IO.Path.GetFileName(File) <> "Database Configuration Settings.xml" Then IO.File.Copy(File, IO.Path.Combine(Folder, IO.Path.GetFileName(File)), True)
        Next
        Using Writer As New IO.StreamWriter(IO.Path.Combine(Folder, "Database Configuration Settings.xml"))
            Dim Serializer As New Xml.Serialization.XmlSerializer(GetType(Data.DatabaseConfigurationSettings))
            Serializer.Serialize(Writer, New Data.DatabaseConfigurationSettings With {.DatabaseType = Data.DbType.MySql, .DatabaseProvider = Data.DbProvider.MySql,
                .DatabaseAuthenticationType = Data.DatabaseConfigurationSettings.AuthenticationType.DatabaseAuthentication,
                .DatabaseServer = "127.0.0.1", .DatabaseUsername = "root", .DatabasePassword = "", .DatabaseName = Copy})
        End Using
        Dim Start As New Diagnostics.ProcessStartInfo("mono", """" & IO.Path.Combine(Folder, "DranoTro Server.exe") & """ nocheck") With {.UseShellExecute = False}
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim Second As Diagnostics.Process = Diagnostics.Process.Start(Start)
        Dim Remote As New Services.Server.ServerComponentService With {.Url = "http://127.0.0.1:" & Port & "/DranoTro.soap"}
        Try
            WaitFor(Function()
                        Try
                            Return Remote.IsConnected
                        Catch ex As Exception
                            Return False
                        End Try
                    End Function, 120)
            LogOn(UserName, "secret")
            Dim Main As frmMain = modForms.frmMain
            Dim Summary As String = "Exported " & UserName
            Dim Created = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = Summary, .Path = "\Work Orders"})
            SelectWorkOrder(Main, Created.ReturnID)
            Using Export As New frmExport
                Export.Show()
                Export.chkExportToServer.Checked = True
                Export.btnNext.PerformClick()
                Export.chkExportCurrentSelection.Checked = True
                Export.btnNext.PerformClick()
                Export.chkDelete.Checked = True
                Export.btnNext.PerformClick()
                Export.txtDtServer.Text = "127.0.0.1"
                Export.txtDtPort.Text = CStr(Port)
                Export.txtDtUsername.Text = UserName
                Export.txtDtPassword.Text = "secret"
                Export.btnNext.PerformClick()
                ' The folder list shows, and Next with no folder chosen asks for one and stays on the
                ' folder step.
                Assert.Same(Export.lstFolders, Export.pnlExportFolderSelection.GetChildAtPoint(Export.lstFolders.Location + New Drawing.Size(10, 10), GetChildAtPointSkip.Invisible))
                Assert.Equal({"Please select the export folder."}, MessagesShownBy(AddressOf Export.btnNext.PerformClick))
                Export.lstFolders.SelectedNode = Export.lstFolders.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Work Orders")
                Export.btnNext.PerformClick()
                WaitFor(Function() Export.CurrentStep = TheCurrentStep.Finish, 60)
                Assert.Empty(Export.CurrentErrors)
            End Using
            Assert.True(Remote.Objects_Exist({"Work_Order_Summary", Summary}, TheObjectType.WorkOrder))
            Assert.Null(WorkOrderManagement.WorkOrder_Retrieve(Created.ReturnID).ReturnObject)
            Answering(DialogResult.No, AddressOf Main.LogOff)
        Finally
            If Not Second.HasExited Then Second.Kill() : Second.WaitForExit()
            Bash("mariadb -h 127.0.0.1 -u root -e 'DROP DATABASE " & Copy & "'")
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    ' Export to a work order archive with a password, deleting the order afterwards, then File >
    ' Import of that archive into Incoming Work Orders, twice: it is read with the key it was
    ' written with, asks for the password and puts the order there, the second time beside the
    ' order the first put back.
    <Fact>
    Public Sub ArchiveExportIsImportedAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Archive " & UserName, .Path = "\Work Orders"})
        Dim Gone = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Gone " & UserName, .Path = "\Work Orders"})
        SelectWorkOrder(Main, Created.ReturnID)
        SelectRow(Main, Gone.ReturnID)
        ' A selected order that is gone by the time of the export is listed with the reason.
        Diagnostics.Process.Start("mariadb", "-h 127.0.0.1 -u root dranotro -e ""DELETE FROM work_orders WHERE Identifier = " & Gone.ReturnID & """").WaitForExit()
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath, UserName & ".dtw")
        Using Export As New frmExport
            ExportSelectionToFile(Export, 2, File)
            Export.chkPassword.Checked = True
            Export.txtPass1.Text = "archive"
            Export.txtPass2.Text = "archive"
            Export.btnNext.PerformClick()
            Export.chkDelete.Checked = True
            Export.btnNext.PerformClick()
            WaitFor(Function() Export.CurrentStep = TheCurrentStep.Finish, 60)
            Assert.StartsWith(dtFunctions.ErrorGenerator(TheRequestResponse.WorkOrder_NotFound) & "|", CStr(Export.CurrentErrors.Cast(Of Object).Single))
        End Using
        Assert.Null(WorkOrderManagement.WorkOrder_Retrieve(Created.ReturnID).ReturnObject)
        Dim Incoming As String = "\Work Orders\Incoming Work Orders"
        For Pass As Integer = 1 To 2
            Using Import As frmImport = NewImport(), Answer As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler Answer.Tick, Sub()
                                            For Each Box As frmArchivePassword In Application.OpenForms.OfType(Of frmArchivePassword).ToArray
                                                Box.CurrentPassword = "archive"
                                                Box.DialogResult = DialogResult.OK
                                            Next
                                        End Sub
                Import.lstImportOptions.SelectedIndex = 0
                Import.btnNext.PerformClick()
                Import.chkWorkOrderArchive.Checked = True
                Import.btnNext.PerformClick()
                Import.txtPath.Text = File
                Import.btnNext.PerformClick()
                WaitFor(Function() Import.lstFolders.SelectedNode IsNot Nothing, 60)
                Import.lstFolders.SelectedNode = dtFunctions.GetTreeNodeByPath(Incoming, Import.lstFolders.Nodes)
                Answer.Start()
                Import.btnNext.PerformClick()
                WaitFor(Function() Import.CurrentStep = TheCurrentStep.Finish, 60)
                Assert.Empty(Import.CurrentErrors)
                Assert.Equal("Imported 1 items of 1", Import.lblImportSummary.Text)
            End Using
        Next
        Main.SetCurrentDirectory(Incoming)
        Dim Imported As Func(Of Integer) = Function() Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Count(Function(i) i.Text = "Archive " & UserName)
        WaitFor(Function() Imported() = 2, 60)
        Assert.Equal(2, Imported())
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Import from CSV: the file's column mapped to Company Name adds one company for each line
    ' after the header, a line split by three spaces and a quoted name kept whole. A file with no
    ' line after the header steps back, and the same file is read again once lines are added.
    <Fact>
    Public Sub CsvImportAddsCompaniesAgainstServer()
        LogOn(UserName, "secret")
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath, UserName & "-companies.csv")
        IO.File.WriteAllLines(File, {"Name,City"})
        Using Import As frmImport = NewImport()
            Import.lstImportOptions.SelectedIndex = 2
            Import.btnNext.PerformClick()
            Import.btnNext.PerformClick()
            Import.txtPath.Text = File
            Answering(DialogResult.OK, AddressOf Import.btnNext.PerformClick)
            Assert.Equal(TheCurrentStep.Third, Import.CurrentStep)
            IO.File.WriteAllLines(File, {"Name,City", "Importco " & UserName & ",Springfield", "Spaced " & UserName & "   Shelbyville", """O'Brien's " & UserName & """,Ogdenville"})
            Import.btnNext.PerformClick()
            Dim Target As ListViewItem = Import.lstDestination.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Company Name")
            Dim Source As ListViewItem = Import.lstSourceFields.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Name")
            ' What dragging the column onto the field does.
            Target.Tag = Source.Tag
            Target.SubItems(1).Text = Source.Text
            Import.btnNext.PerformClick()
            WaitFor(Function() Import.CurrentStep = TheCurrentStep.Finish, 60)
            Assert.Empty(Import.CurrentErrors)
            Assert.Equal("Imported 3 items of 3", Import.lblImportSummary.Text)
        End Using
        Assert.NotNull(CompanyManagement.Company_Retrieve("Importco " & UserName).ReturnObject)
        Assert.NotNull(CompanyManagement.Company_Retrieve("Spaced " & UserName).ReturnObject)
        Assert.NotNull(CompanyManagement.Company_Retrieve("O'Brien's " & UserName).ReturnObject)
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Batch change: Edit > Batch-Edit Selected Item(s) opens the batch change window drawn; the
    ' priority and requester ticked there are set on each work order selected in the list, and their
    ' rows show the new requester, changed on the list's own thread.
    <Fact>
    Public Sub BatchChangeSetsFieldOnSelectedWorkOrdersAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created As Integer() = {"One", "Two"}.Select(Function(Name) WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Batch " & Name & " " & UserName, .Path = "\Work Orders"}).ReturnID).ToArray
        SelectWorkOrder(Main, Created(0))
        SelectRow(Main, Created(1))
        Dim Painted As Boolean = False, Started As Boolean = False
        Dim Until As Date = Now.AddSeconds(60)
        Using Answer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Answer.Tick, Sub()
                                        For Each Batch As BatchEditForm In Application.OpenForms.OfType(Of BatchEditForm).ToArray
                                            If Now > Until Then
                                                Batch.Close()
                                            ElseIf Painted AndAlso Not Started Then
                                                For Each Setting As String() In {New String() {"Work_Order_Priority", "Low"}, New String() {"Work_Order_Requester", UserName}}
                                                    Dim Row As BatchEditFieldControlTemplate = Batch.pnlFields.Controls.OfType(Of BatchEditFieldControlTemplate).Single(Function(r) r.CurrentFieldDefinition.Field_ReferenceName = Setting(0))
                                                    Row.Checked = True
                                                    Row.FieldControl.CurrentControlValue = Setting(1)
                                                Next
                                                Batch.btnBatch.PerformClick()
                                                Started = True
                                            ElseIf Not Painted Then
                                                AddHandler Batch.Paint, Sub() Painted = True
                                                Batch.Invalidate()
                                            End If
                                        Next
                                    End Sub
            Answer.Start()
            ' A control touched from another thread throws.
            Control.CheckForIllegalCrossThreadCalls = True
            Main.mnuBatchChange.PerformClick()
            Control.CheckForIllegalCrossThreadCalls = False
        End Using
        Assert.True(Painted)
        Assert.Equal({"Low", "Low"}, Created.Select(Function(Identifier) CType(WorkOrderManagement.WorkOrder_Retrieve(Identifier).ReturnObject, WorkOrder).WoPriority.ToString))
        Dim Column As Integer = Main.GenerateListViewFieldIndex("Requester")
        Assert.Equal({UserName, UserName}, Main.CenterListViewPanel.lstMain.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.SubItems(Column).Text))
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Print: File > Print Current Listing and Print Selected Item write HTML reports from the
    ' client's templates (no browser opens them here; its message is answered).
    <Fact>
    Public Sub ListingAndItemPrintAsHtmlAgainstServer()
        CopyReportTemplates()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Report " & UserName, .Path = "\Work Orders"})
        SelectWorkOrder(Main, Created.ReturnID)
        Answering(DialogResult.OK, AddressOf Main.mnuPrintCurrentListing.PerformClick)
        Dim Listing As String = IO.File.ReadAllText(Report)
        Assert.Contains("<h1>Work Order Listing</h1>", Listing)
        Assert.Contains("<TD>Report " & UserName & "</TD>", Listing)
        IO.File.Delete(Report)
        Answering(DialogResult.OK, AddressOf Main.Item_Print)
        Assert.Contains("<h1>Work Order " & Created.ReturnID & ": Report " & UserName & "</h1>", IO.File.ReadAllText(Report))
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Reports (F10): the wizard's standard work order report lists the orders in an HTML report,
    ' and its statistics count them.
    <Fact>
    Public Sub ReportWizardReportsAndCountsWorkOrdersAgainstServer()
        CopyReportTemplates()
        LogOn(UserName, "secret")
        WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Wizard " & UserName, .Path = "\Work Orders"})
        Dim Viewed As ReportQuery
        Using Wizard As New ReportWizardDialog
            Wizard.Show()
            Wizard.lstReports.SelectedItem = Wizard.lstReports.Items.Cast(Of MagnoListBoxItem).Single(Function(i) i.Text = "Standard Work Orders report|General report")
            Wizard.btnNext.PerformClick()
            Wizard.btnNext.PerformClick()
            Answering(DialogResult.OK, AddressOf Wizard.btnGenerateReport.PerformClick)
            Viewed = StatisticsShownBy(AddressOf Wizard.btnGenerateStatistics.PerformClick)
        End Using
        Dim Html As String = IO.File.ReadAllText(Report)
        Assert.Contains("<h1>Work Orders Query</h1>", Html)
        Assert.Contains("Wizard " & UserName, Html)
        Assert.True(WorkOrdersCounted(Viewed) > 0)
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Tools > Statistics (F11) counts the work orders on the server.
    <Fact>
    Public Sub StatisticsWizardCountsWorkOrdersAgainstServer()
        LogOn(UserName, "secret")
        WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Statistics " & UserName, .Path = "\Work Orders"})
        Using Wizard As New ReportStatisticsWizard
            Wizard.Show()
            Assert.True(WorkOrdersCounted(StatisticsShownBy(AddressOf Wizard.btnGenerate.PerformClick)) > 0)
        End Using
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' The report wizard's columns (frmChooseDetails) and a report saved under a name
    ' (frmCustomReportQueryName) come back as a custom report that prints those columns.
    <Fact>
    Public Sub CustomReportKeepsItsColumnsAgainstServer()
        CopyReportTemplates()
        LogOn(UserName, "secret")
        WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Custom " & UserName, .Path = "\Work Orders"})
        Dim Columns As String = TheObjectType.WorkOrder.ToString & "_ReportColumns"
        Dim OldColumns As Object = dtFunctions.Settings(Columns)
        Dim OldQueries As New ArrayList(CType(dtFunctions.Settings("SavedReportQueries", New ArrayList), ArrayList))
        Try
            Using Wizard As New ReportWizardDialog, Answer As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler Answer.Tick, Sub()
                                            For Each Box As frmChooseDetails In Application.OpenForms.OfType(Of frmChooseDetails).ToArray
                                                For i As Integer = 0 To Box.lstFields.Items.Count - 1
                                                    Box.lstFields.SetItemChecked(i, {"Identifier", "Summary"}.Contains(CStr(Box.lstFields.Items(i))))
                                                Next
                                                Box.btnOK.PerformClick()
                                            Next
                                            For Each Box As frmCustomReportQueryName In Application.OpenForms.OfType(Of frmCustomReportQueryName).ToArray
                                                Box.txtName.Text = "Query " & UserName
                                                Box.btnOK.PerformClick()
                                            Next
                                        End Sub
                Answer.Start()
                Wizard.Show()
                Wizard.btnCustomizeReportColumns.PerformClick()
                Wizard.lstReports.SelectedItem = Wizard.lstReports.Items.Cast(Of MagnoListBoxItem).Single(Function(i) i.Text = "Standard Work Orders report|General report")
                Wizard.btnNext.PerformClick()
                Wizard.btnSaveAsCustomReport.PerformClick()
                Wizard.lstReports.SelectedItem = Wizard.lstReports.Items.Cast(Of MagnoListBoxItem).Single(Function(i) i.Text = "Query " & UserName)
                Wizard.btnNext.PerformClick()
                Wizard.btnNext.PerformClick()
                Answering(DialogResult.OK, AddressOf Wizard.btnGenerateReport.PerformClick)
            End Using
            Dim Html As String = IO.File.ReadAllText(Report)
            Assert.Contains("<TR Class=""CssFieldName""><TD>Identifier</TD><TD>Summary</TD></TR>", Html)
            Assert.Contains("Custom " & UserName, Html)
        Finally
            dtFunctions.Settings(Columns) = OldColumns
            dtFunctions.Settings("SavedReportQueries") = OldQueries
        End Try
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Tools > Settings, which the user's restrictions allow, keeps the organization's name in the
    ' settings file; Identification gives the server this computer's name.
    <Fact>
    Public Sub SettingsAreSavedAndIdentificationReachesServer()
        KeepingSettings(
            Sub()
                LogOn(UserName, "secret")
                Dim Main As frmMain = modForms.frmMain
                Using Answer As New System.Windows.Forms.Timer With {.Interval = 200}
                    AddHandler Answer.Tick, Sub()
                                                ' The client's settings window (004 has one of that name too).
                                                For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Assembly Is GetType(frmMain).Assembly AndAlso f.GetType.Name = "frmSettings").ToArray
                                                    Box.Controls.Find("txtCompanyName", True).Single.Text = "Org " & UserName
                                                    CType(Box.Controls.Find("btnOK", True).Single, Button).PerformClick()
                                                Next
                                            End Sub
                    Answer.Start()
                    Main.mnuSettings.PerformClick()
                End Using
                DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName = ""
                DranoTro.Settings.ModSettings.LoadSettings()
                Assert.Equal("Org " & UserName, DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName)
                ' Past the first run, whose identification stays on this computer.
                DranoTro.Settings.ModSettings.FirstRun = False
                Using Window As New frmIdentification
                    Window.Show()
                    Window.txtName.Text = "Desk " & UserName
                    Window.btnOK.PerformClick()
                End Using
                Dim Listed As Func(Of Boolean) = Function() CType(WebServicesLayer.Services.Service.Server_GetClients(), Object()).Any(Function(c) CStr(CType(c, Object())(1)) = "Desk " & UserName)
                WaitFor(Listed, 60)
                Assert.True(Listed())
                Answering(DialogResult.No, AddressOf Main.LogOff)
            End Sub)
    End Sub

    ' Tools > Settings for a user whose restrictions leave settings out shows the security notice
    ' and not the settings window.
    <Fact>
    Public Sub SettingsAreRefusedWithoutTheirPermissionAgainstServer()
        Dim Restricted As New UserSecurityPolicy
        Restricted.RestrictedOperations.Add(TheSecurityOperation.SettingsAllowed.ToString)
        Dim Name As String = "tech" & Guid.NewGuid.ToString("N").Substring(0, 12)
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {.User_Name = Name, .User_Password = "secret",
            .User_Type = TheUserType.Administrator, .Path = "\Users", .User_SecurityRestrictions = Restricted}).Response)
        LogOn(Name, "secret")
        Dim Shown As New List(Of String)
        Using Answer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Answer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray
                                            Shown.Add(Box.GetType.Name)
                                            Box.Close()
                                        Next
                                    End Sub
            Answer.Start()
            modForms.frmMain.mnuSettings.PerformClick()
        End Using
        Assert.Equal({"frmSecurityDialog"}, Shown)
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Tools > View Session Information opens the settings window on its last tab, the organization's
    ' contact information.
    <Fact>
    Public Sub SessionInformationOpensSettingsOnContactTabAgainstServer()
        LogOn(UserName, "secret")
        Dim Shown As String = Nothing
        Using Answer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Answer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Assembly Is GetType(frmMain).Assembly AndAlso f.GetType.Name = "frmSettings").ToArray
                                            Shown = CType(Box.Controls.Find("tbMain", True).Single, TabControl).SelectedTab.Text
                                            Box.Close()
                                        Next
                                    End Sub
            Answer.Start()
            modForms.frmMain.mnuTools.Items.Cast(Of Components.Toolbar.MagnoBarItem).Single(Function(i) i Is modForms.frmMain.mnuSessionInformation).PerformClick()
        End Using
        Assert.Equal("Reporting and Contact Information", Shown)
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Properties: of the selected work order, its folder as the server keeps it; with nothing
    ' selected, of the shown folder, with the count of the orders it holds.
    <Fact>
    Public Sub ItemAndFolderPropertiesAgainstServer()
        Dim Target As String = "\Work Orders\Properties " & UserName
        Assert.Equal(TheRequestResponse.True, FolderManagement.Folder_Create(New Folder(TheFolderType.Folder, Target)))
        Dim Created = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Properties " & UserName, .Path = Target})
        WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Properties " & UserName, .Path = Target})
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.SetCurrentDirectory(Target)
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        SelectRow(Main, Created.ReturnID)
        Main.ViewProperties()
        Using Item As frmProperties = Application.OpenForms.OfType(Of frmProperties).Single
            WaitFor(Function() Item.txtLocation.Text <> "", 60)
            Assert.Equal(Target, Item.txtLocation.Text)
        End Using
        Main.CenterListViewPanel.lstMain.SelectedItems.Clear()
        Dim Shown As String = Nothing
        Dim Until As Date = Now.AddSeconds(60)
        Using Answer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Answer.Tick, Sub()
                                        For Each Box As frmFolderProperties In Application.OpenForms.OfType(Of frmFolderProperties).ToArray
                                            Shown = Box.txtFolderName.Text & "|" & Box.txtFolderPath.Text & "|" & Box.txtFolderContains.Text
                                            If Box.txtFolderPath.Text <> "" OrElse Now > Until Then Box.Close()
                                        Next
                                    End Sub
            Answer.Start()
            Main.ViewProperties()
        End Using
        Assert.Equal("Properties " & UserName & "|" & Target & "|2 Item(s)", Shown)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Favorites: the search shown in the list is added from the Favorites menu, and the favorite,
    ' listed in that menu, runs that search again; a folder made in Organize Favorites is kept in
    ' the settings file.
    <Fact>
    Public Sub SearchFavoriteIsAddedAndOpenedAgainstServer()
        KeepingSettings(
            Sub()
                LogOn(UserName, "secret")
                Dim Main As frmMain = modForms.frmMain
                DranoTro.Settings.ModSettings.FavoritesFolder = New Folder_OLDVERSION
                Dim Created = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Favorite " & UserName, .Path = "\Work Orders"})
                Main.SetCurrentDirectory("\Work Orders")
                SelectRow(Main, Created.ReturnID)
                Main.CurrentManagementMode = TheCurrentManagementMode.Search
                Main.pnlFenraNor.MagnoSearchPanel.txtCriteria.Text = "Favorite " & UserName
                Main.pnlFenraNor.MagnoSearchPanel.btnSearch.PerformClick()
                Main.mnuFavorites.PerformDropDown()
                Main.mnuAddFavorite.PerformClick()
                Dim Added As DranoTro.Management.Favorites.Favorite = DranoTro.Settings.ModSettings.FavoritesFolder.FolderItems.Cast(Of DranoTro.Management.Favorites.Favorite).Single
                Main.CenterListViewPanel.lstMain.Items.Clear()
                Main.mnuFavorites.PerformDropDown()
                Main.mnuFavorites.Items.Cast(Of Components.Toolbar.MagnoBarItem).Single(Function(i) i.Tag Is Added).PerformClick()
                Dim Column As Integer = Main.GenerateListViewFieldIndex("Identifier")
                Assert.Equal({CStr(Created.ReturnID)}, Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(Column).Text))
                Using Answer As New System.Windows.Forms.Timer With {.Interval = 200}
                    AddHandler Answer.Tick, Sub()
                                                For Each Box As frmFavoritesOrganize In Application.OpenForms.OfType(Of frmFavoritesOrganize).ToArray
                                                    Answer.Stop()
                                                    Box.btnNewFolder.PerformClick()
                                                    Box.btnCancel.PerformClick()
                                                Next
                                            End Sub
                    Answer.Start()
                    Main.mnuOrganizeFavorites.PerformClick()
                End Using
                DranoTro.Settings.ModSettings.LoadSettings()
                Assert.Equal({"New Folder"}, DranoTro.Settings.ModSettings.FavoritesFolder.Folders.Cast(Of Folder_OLDVERSION).Select(Function(f) f.FolderName))
                Answering(DialogResult.No, AddressOf Main.LogOff)
            End Sub)
    End Sub

    ' Recent items: an opened work order is listed under Go > Recent Work Orders, and that entry
    ' opens it again.
    <Fact>
    Public Sub RecentWorkOrderReopensFromGoMenuAgainstServer()
        KeepingSettings(
            Sub()
                LogOn(UserName, "secret")
                Dim Main As frmMain = modForms.frmMain
                Dim Created = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Recent " & UserName, .Path = "\Work Orders"})
                Dim Entry As Func(Of Components.Toolbar.MagnoBarItem) = Function() Main.mnuRecentWorkOrders.Items.Cast(Of Components.Toolbar.MagnoBarItem).SingleOrDefault(Function(i) i.Caption.EndsWith("Work Order #" & Created.ReturnID & ": Recent " & UserName))
                Main.Open_WorkOrderItem(Created.ReturnID, True)
                WaitFor(Function() Entry() IsNot Nothing, 60)
                Main.CenterDocumentContainer.ActiveDocument = Main.CenterDocument
                Entry().PerformClick()
                Assert.Equal(Created.ReturnID, CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder).CurrentWorkOrderID)
                Answering(DialogResult.No, AddressOf Main.LogOff)
            End Sub)
    End Sub

    ' Quick Find (F12): the work order found by its summary, through the server and with no
    ' database of the client's own, opens in a tab.
    <Fact>
    Public Sub QuickFindOpensFoundWorkOrderAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Quick " & UserName, .Path = "\Work Orders"})
        Main.mnuQuickFind.PerformClick()
        Dim Search As QuickSearchDialog = Application.OpenForms.OfType(Of QuickSearchDialog).Single
        Search.lstFindType.SelectedIndex = 0
        ' A search that finds nothing leaves nothing to open: Open keeps the dialog up.
        Search.txtFindCriteria.Text = "Absent " & UserName
        Search.btnFind.PerformClick()
        WaitFor(Function() Search.btnFind.Text = "&Find", 60)
        Answering(DialogResult.OK, AddressOf Search.btnOpen.PerformClick)
        Assert.True(Search.Visible)
        Search.txtFindCriteria.Text = "Quick " & UserName
        Dim DatabaseErrors As New List(Of String)
        Dim Recorder As Data.DataManagement.OnDatabaseErrorEventHandler = AddressOf DatabaseErrors.Add
        Dim Connection As String = Data.DataManagement.DataConnectionString
        Data.DataManagement.DataConnectionString = "Server=127.0.0.1;Port=1"
        AddHandler Data.DataManagement.OnDatabaseError, Recorder
        Try
            Search.btnFind.PerformClick()
            WaitFor(Function() Search.AcceptButton Is Search.btnOpen, 60)
        Finally
            RemoveHandler Data.DataManagement.OnDatabaseError, Recorder
            Data.DataManagement.DataConnectionString = Connection
        End Try
        Assert.Empty(DatabaseErrors)
        Search.btnOpen.PerformClick()
        WaitFor(Function() TypeOf Main.CenterDocumentContainer.ActiveDocument.Controls(0) Is ctrlWorkOrder, 60)
        Assert.Equal(Created.ReturnID, CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder).CurrentWorkOrderID)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' View > Current Connections lists the clients on the server; Message sends a note over the
    ' server's message channel to the one selected, here a second client on a plain socket.
    <Fact>
    Public Sub CurrentConnectionsSendsMessageToClientAgainstServer()
        LogOn(UserName, "secret")
        Using Peer As New Net.Sockets.TcpClient("127.0.0.1", 1989)
            Peer.ReceiveTimeout = 60000
            Dim Buffer(4095) As Byte
            Dim Received As Func(Of String) = Function() Text.Encoding.ASCII.GetString(Buffer, 0, Peer.GetStream.Read(Buffer, 0, Buffer.Length))
            Dim PeerGUID As String = Received().Split("|"c)(1)
            WebServicesLayer.Services.Service.Server_CreateClient("peer", dtFunctions.GetSerializedClass(New ClientProperties With {.Client_GUID = PeerGUID, .Client_Name = "Peer " & UserName}, GetType(ClientProperties)))
            Dim Clicked As Boolean = False, Sent As Boolean = False
            Dim Until As Date = Now.AddSeconds(60)
            Using Answer As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler Answer.Tick, Sub()
                                            For Each Box As frmMessage In Application.OpenForms.OfType(Of frmMessage).ToArray
                                                Box.txtMessage.Text = "Hello " & UserName
                                                Box.btnSend.PerformClick()
                                                Sent = True
                                                Exit Sub
                                            Next
                                            For Each Box As frmClientManager In Application.OpenForms.OfType(Of frmClientManager).ToArray
                                                Dim Row As ListViewItem = Box.lstClients.Items.Cast(Of ListViewItem).SingleOrDefault(Function(i) i.Text = PeerGUID)
                                                If Sent OrElse Now > Until Then
                                                    Box.Close()
                                                ElseIf Row IsNot Nothing AndAlso Not Clicked Then
                                                    ' After this tick, which does not run again while it runs.
                                                    Row.Selected = True
                                                    Box.BeginInvoke(New Action(AddressOf Box.btnMessage.PerformClick))
                                                    Clicked = True
                                                End If
                                            Next
                                        End Sub
                Answer.Start()
                modForms.frmMain.mnuCurrentConnections.PerformClick()
            End Using
            Dim Message As String = ""
            While Not Message.Contains("Hello " & UserName)
                Dim Part As String = Received()
                If Part = "" Then Exit While
                Message &= Part
            End While
            Assert.Equal({"Message", DranoTro.Settings.ModSettings.ClientProperties.Client_GUID, PeerGUID, "Hello " & UserName}, Message.Substring(Message.IndexOf("Message|")).Split("|"c).Take(4))
        End Using
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' The Window menu lists the open documents; an entry brings its document to the front.
    <Fact>
    Public Sub WindowMenuSwitchesBetweenOpenWorkOrdersAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim First = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "First " & UserName, .Path = "\Work Orders"})
        Dim Second = WorkOrderManagement.WorkOrder_Create(UserName, "secret", New WorkOrder With {.WoSummary = "Second " & UserName, .Path = "\Work Orders"})
        Main.Open_WorkOrderItem(First.ReturnID, True)
        Main.Open_WorkOrderItem(Second.ReturnID, True)
        Dim Orders As Func(Of IEnumerable(Of ctrlWorkOrder)) = Function() Main.CenterDocumentContainer.Documents.Select(Function(d) d.Controls(0)).OfType(Of ctrlWorkOrder)()
        WaitFor(Function() Orders().Count(Function(o) o.txtSummary.Text.EndsWith(" " & UserName)) = 2, 60)
        Main.mnuWindow.PerformDropDown()
        Main.mnuWindow.Items.Cast(Of Components.Toolbar.MagnoBarItem).Single(Function(i) i.Caption.EndsWith(":  First " & UserName)).PerformClick()
        Assert.Equal(First.ReturnID, CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder).CurrentWorkOrderID)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Help > Check for Updates, Register and Submit Feedback ask the Central stand-in on this
    ' machine: it finds no update, refuses the licence key and receives the feedback.
    <Fact>
    Public Sub HelpItemsAskCentralAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Refused As String = "You have specified an incorrect license for this software.  Please try again."
        Dim Shown As New List(Of String)
        Using Central As Net.HttpListener = Global.Central.StandIn.Start(Global.Central.StandIn.DefaultPrefix), Answer As New System.Windows.Forms.Timer With {.Interval = 200}
            ' Whatever shows a message box runs after this tick, which does not run again while it runs.
            AddHandler Answer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form).ToArray
                                            Select Case Box.GetType.Name
                                                Case "MessageBoxForm"
                                                    Shown.Add(CStr(Box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)))
                                                    Box.Close()
                                                Case "frmUpdate"
                                                    Dim Status As String = Box.Controls.Find("lblStatus", True).Single.Text
                                                    If Not Status.StartsWith("Checking") Then Shown.Add(Status) : Box.Close()
                                                Case "ProductRegistrationDialog"
                                                    Dim Registration As ProductRegistrationDialog = Box
                                                    If Shown.Contains(Refused) Then
                                                        Box.Close()
                                                    ElseIf Registration.txtLicenseKey.Text = "" Then
                                                        Registration.txtLicenseKey.Text = "ABCD1234-EFGH5678"
                                                        Box.BeginInvoke(New Action(AddressOf Registration.RegisterOnline))
                                                    End If
                                                Case "frmFeedback"
                                                    Dim Feedback As frmFeedback = Box
                                                    If Feedback.txtSummary.Text = "" Then
                                                        Feedback.txtSummary.Text = "Feedback " & UserName
                                                        Feedback.txtDescription.Text = "Works"
                                                        Feedback.txtEmail.Text = "pat@example.com"
                                                        Box.BeginInvoke(New Action(AddressOf Feedback.btnSubmit.PerformClick))
                                                    End If
                                            End Select
                                        Next
                                    End Sub
            Answer.Start()
            Main.mnuCheckForUpdates.PerformClick()
            Main.mnuRegister.PerformClick()
            Main.mnuSubmitFeedback.PerformClick()
        End Using
        Assert.Equal({"No available software updates.", Refused, "Thank you for taking the time to submit.  Your submission has been successfully received."}, Shown)
        Assert.False(RegistrationManagement.GetRegistered(RegistrationManagement.RegisteredProduct.DesktopClient))
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Tools > Launch Web Client opens the web client's Home.aspx on the port the server names. Mono
    ' hands an address to no browser: it runs it as a file under the current folder where one is
    ' there, so a script at that path stands for the browser and writes down what it was given.
    <Fact>
    Public Sub LaunchWebClientOpensHomePageAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Port As Integer = DranoTro.RemoteAccess.Service.modService.Server_GetWebClientPort()
        Assert.NotEqual(0, Port)
        Dim Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "browser" & Guid.NewGuid.ToString("N"))).FullName
        Dim Opened As String = IO.Path.Combine(Folder, "opened")
        Dim Browser As String = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "http:", "127.0.0.1:" & Port)).FullName, "Home.aspx")
        IO.File.WriteAllText(Browser, "#!/bin/sh" & vbLf & "echo ""$0"" > """ & Opened & """" & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & Browser & """").WaitForExit()
        Dim Current As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = Folder
            Main.mnuWebClient.PerformClick()
            WaitFor(Function() IO.File.Exists(Opened) AndAlso IO.File.ReadAllText(Opened) <> "", 30)
            Assert.Equal(Folder & "/http://127.0.0.1:" & Port & "/Home.aspx", IO.File.ReadAllText(Opened).Trim())
        Finally
            Environment.CurrentDirectory = Current
            IO.Directory.Delete(Folder, True)
        End Try
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

End Class
