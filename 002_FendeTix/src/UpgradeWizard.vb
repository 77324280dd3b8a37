' Converts a legacy organization data file into rows of a template DataSet, then hands the result
' to the server for migration. UpgradeWizard_Load starts BeginUpgrade on a worker thread. Every
' step that touches a control or shows a dialog is sent back to the UI thread through Invoke and
' the delegates declared below. The Generate_ methods append {table name, column values} pairs to
' one shared ArrayList, which BeginUpgrade groups by table name and adds by column position to the
' matching template tables. The filled DataSet is written as XML with its schema next to the
' application. It is then either passed to the server executable with a migrate argument or
' offered to the user to save.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Data.OleDb
Imports System.Environment
Imports System.IO
Imports System.IO.StringWriter
Imports System.Collections
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Security.Cryptography.CspParameters
Imports System.Security.Cryptography.RSACryptoServiceProvider
Imports System.Security.Cryptography.CryptoStream
Imports System.Web
Imports System.Windows.Forms
Imports System.Threading
Imports FendeTix.DranoTro.Components


''' <summary>
''' Holds the state of one upgrade run: the file being upgraded, the worker thread, the loaded
''' organization, the template DataSet being filled, and the duplicate-tracking tables that the
''' record generators share while they build the record list.
''' </summary>
Public Class UpgradeWizard

#Region "Delegates"
    ''' <summary>
    ''' These signatures match the methods that Control.Invoke runs on the UI thread for the worker:
    ''' status text, the attachments-folder prompt, the backup save prompt and the progress list.
    ''' Calling those methods directly from the worker would touch controls from the wrong thread.
    ''' </summary>
    Delegate Sub UpdateStatus_Delegate(ByVal StatusMessage As String, ByVal IsError As Boolean)
    Delegate Function LocateAttachmentsFolder_Delegate() As Object
    Delegate Sub SaveBackupFile_Delegate(ByVal BackupPath As String)
    Delegate Sub UpdateUpgradeData_Delegate(ByVal Tag As Object, ByVal Data As String)
#End Region

#Region "Declarations"
    Private varCurrentUpgradePath As String
    Private varCurrentThread As Thread
    Private varCurrentCollection As Organization
    ''' <summary>
    ''' Cached by CurrentAttachmentsFolder once resolved. While it is Nothing, every read repeats
    ''' the lookup and may prompt the user again.
    ''' </summary>
    Private varCurrentAttachmentsFolder As String
    ''' <summary>
    ''' Built lazily by AttachmentsSavePath on its first read. Nothing means the default folder
    ''' under the user's documents is used.
    ''' </summary>
    Private varAttachmentSavePath As String = Nothing
    ''' <summary>
    ''' The template DataSet loaded by BeginUpgrade. Generate_Settings reads its field-definition
    ''' table before BeginUpgrade adds the upgraded rows to its tables.
    ''' </summary>
    Private varCurrentDataSet As DataSet
    ''' <summary>
    ''' Maps an item's text (its ToString) to an ArrayList of the IDs already seen under that text.
    ''' DuplicateIdExists fills it as records are generated, so its contents depend on the order in
    ''' which the generators run.
    ''' </summary>
    Dim PreviousIDs As New Hashtable

    ''' <summary>
    ''' Receives one text line per migrated user-defined value, such as "12 - Cost Center: 400" for
    ''' work order 12, in Generate_WorkOrder_UserDefinedFields_Record.
    ''' </summary>
    Dim PreviousUDF As New ArrayList
#End Region

#Region "Upgrade Status Update"
    ''' <summary>
    ''' Must run on the UI thread. A non-error call only replaces the label text. An error call also
    ''' restores the cursor, shows the error image and relabels the cancel button, which still
    ''' closes the form through btnCancel_Click.
    ''' </summary>
    Public Sub UpdateStatus(ByVal StatusMessage As String, ByVal IsError As Boolean)
        Me.lblStatus.Text = StatusMessage
        If IsError Then
            Me.Cursor = Cursors.Default
            Me.imgStandard.Image = Me.imgError.Image
            Me.btnCancel.Text = "&Close"
        End If
    End Sub
    ''' <summary>
    ''' The worker calls this for every status update. Invoke blocks the worker until UpdateStatus
    ''' has finished on the UI thread, so messages appear in the order they are sent and none are
    ''' lost.
    ''' </summary>
    Public Sub UpdateStatus_OutOfThread(ByVal StatusMessage As String, ByVal IsError As Boolean)
        Me.Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), New Object() {StatusMessage, IsError})
    End Sub
#End Region

#Region "Backup"
    ''' <summary>
    ''' Reached through Invoke from BeginUpgrade when the server executable is missing, with the
    ''' whole DataSet XML as text. If the user declines either the message box or the save dialog,
    ''' nothing is written and the form stays open; BeginUpgrade then returns.
    ''' </summary>
    Public Sub SaveBackupXML(ByVal XML As String)
        If MessageBox.Show("The upgrade process completed successfully.  A " _
                            & "backup file was created during the upgrade process.  Please restore " _
                            & "this backup file using the Backup & Restore feature found in the " _
                            & "DranoTro Server Settings window." & vbCrLf & vbCrLf _
                            & "You will now be prompted to save this backup file.", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            Dim Dialog As New SaveFileDialog
            Dialog.Filter = "DranoTro Backup File|*.xml"
            Dialog.Title = "Save Backup File"
            Dim DialogResults As DialogResult = Dialog.ShowDialog
            If DialogResults = DialogResult.OK Then
                If File.Exists(Dialog.FileName) = True Then File.Delete(Dialog.FileName)
                Dim FileW As New StreamWriter(Dialog.FileName, False)
                FileW.Write(XML)
                FileW.Close()
                ' Closing the form raises UpgradeWizard_Closing, which aborts CurrentThread if it
                ' is still set. The application is then asked to exit.
                Me.Close()
                Application.Exit()
            End If
        End If
    End Sub
#End Region

#Region "Attachments"
    ''' <summary>
    ''' Has three outcomes: the chosen folder path when the user picks one, the text "none" when the
    ''' user answers No, and Nothing when the folder dialog is cancelled. With Nothing,
    ''' CurrentAttachmentsFolder keeps no value and asks again on its next read.
    ''' </summary>
    Public Function LocateAttachmentsFolder() As String
        If MessageBox.Show("The Upgrade and Migration Wizard was not able to locate the folder that " _
                            & "contains the work order attachments.  This folder is typically located " _
                            & "in a folder called ""Attachments"" under the DranoTro Server's Program " _
                            & "Files directory, like C:\Program Files\Fendetix Systems\DranoTro System 2005\DranoTro Server\Attachments." _
                            & vbCrLf & vbCrLf & "Would you like to manually locate this folder?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Dim Dialog As New FolderBrowserDialog
            Dialog.Description = "Select the path to the DranoTro Server's ""Attachments"" folder, typically located under ""C:\Program Files\Fendetix Systems\DranoTro System 2005\DranoTro Server\Attachments."""
            ' The dialog opens at the default install location. ShowNewFolderButton is off, so
            ' only an existing folder can be picked.
            Dialog.SelectedPath = "C:\Program Files\Fendetix Systems\DranoTro System 2005\DranoTro Server\Attachments"
            Dialog.ShowNewFolderButton = False
            Dialog.RootFolder = Environment.SpecialFolder.MyComputer
            Dim DialogResults As DialogResult = Dialog.ShowDialog
            If DialogResults = DialogResult.OK Then
                Return Dialog.SelectedPath
            End If
        Else
            Return "none"
        End If
    End Function
    ''' <summary>
    ''' Returns the folder where migrated attachment copies are written, creating it on first use.
    ''' Generate_Settings stores this path as Settings_AttachmentsSavePath, and
    ''' Generate_WorkOrder_Attachments_Record copies files into it.
    ''' </summary>
    Public ReadOnly Property AttachmentsSavePath() As String
        Get
            'Build the default save path if none is specified.
            If varAttachmentSavePath = Nothing Then
                ' SpecialFolder.Personal is the user's documents folder.
                varAttachmentSavePath = GetFolderPath(SpecialFolder.Personal)
                ' Checking the trailing separator avoids a doubled backslash: "C:\Docs\" and
                ' "C:\Docs" both yield "C:\Docs\DranoTro Files\DranoTro Attachments".
                If varAttachmentSavePath(varAttachmentSavePath.Length - 1) = "\" Then
                    varAttachmentSavePath = GetFolderPath(SpecialFolder.Personal) & _
                                            "DranoTro Files\DranoTro Attachments"
                Else
                    varAttachmentSavePath = GetFolderPath(SpecialFolder.Personal) & _
                                            "\DranoTro Files\DranoTro Attachments"
                End If
            End If

            'If the folder doesn't exist, try to create it.
            If Directory.Exists(varAttachmentSavePath) = False Then
                ' CreateDirectory also creates any missing intermediate folder. A failure here
                ' raises an exception in the caller, because the getter does not catch it.
                Directory.CreateDirectory(varAttachmentSavePath)
            End If

            'Return the path.
            Return varAttachmentSavePath
        End Get
    End Property
#End Region


#Region "Properties"
    ''' <summary>
    ''' Must name an existing file by the time the form loads, or UpgradeWizard_Load starts no
    ''' worker. Its folder is also where CurrentAttachmentsFolder first looks for attachments.
    ''' </summary>
    Public Property CurrentUpgradePath() As String
        Get
            Return varCurrentUpgradePath
        End Get
        Set(ByVal value As String)
            varCurrentUpgradePath = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the worker started in UpgradeWizard_Load. BeginUpgrade sets it to Nothing when it
    ''' finishes normally, so UpgradeWizard_Closing does not abort a thread that has already ended.
    ''' </summary>
    Public Property CurrentThread() As Thread
        Get
            Return varCurrentThread
        End Get
        Set(ByVal value As Thread)
            varCurrentThread = value
        End Set
    End Property
    ''' <summary>
    ''' Assigned by BeginUpgrade from RestoreTemplateDataSetbackup, and read by Generate_Settings.
    ''' </summary>
    Public Property CurrentDataSet() As DataSet
        Get
            Return varCurrentDataSet
        End Get
        Set(ByVal value As DataSet)
            varCurrentDataSet = value
        End Set
    End Property
    ''' <summary>
    ''' The organization loaded from CurrentUpgradePath. Generate_Settings passes it to
    ''' GenerateRecords_UserDefinedFieldsUpgrade.
    ''' </summary>
    Public Property CurrentCollection() As Organization
        Get
            Return varCurrentCollection
        End Get
        Set(ByVal value As Organization)
            varCurrentCollection = value
        End Set
    End Property
    ''' <summary>
    ''' Resolves the legacy attachments folder once, then returns the cached value. It first tries
    ''' the Attachments folder beside the data file, then asks the user. Any exception yields an
    ''' empty string for that read.
    ''' </summary>
    Public ReadOnly Property CurrentAttachmentsFolder() As String
        Get
            'Retrieve the location of the attachments folder
            Try
                If varCurrentAttachmentsFolder = Nothing Then
                    ' For a data file at D:\Data\org.dat, the first guess is D:\Data\Attachments.
                    varCurrentAttachmentsFolder = Path.GetDirectoryName(CurrentUpgradePath) & "\Attachments"
                    If Directory.Exists(varCurrentAttachmentsFolder) = False Then
                        ' The property is read from the worker inside
                        ' Generate_WorkOrder_Attachments_Record, so the prompt goes through
                        ' Invoke. Its String result comes back typed as Object.
                        varCurrentAttachmentsFolder = Me.Invoke(New LocateAttachmentsFolder_Delegate(AddressOf LocateAttachmentsFolder))
                    End If
                End If
                Return varCurrentAttachmentsFolder
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' Runs on the worker thread and drives the whole upgrade. It loads the organization, loads the
    ''' template, collects records from every generator, groups them by table, fills the template
    ''' tables, writes database_upgraded.xml, then launches the server or offers the file for
    ''' saving. Each failure point ends in an error status instead of an exception.
    ''' </summary>
    Public Sub BeginUpgrade()
        UpdateStatus_OutOfThread("Upgrading and migrating data file: " & CurrentUpgradePath, False)
        Thread.Sleep(1000)

        'Retrieve the organization.
        Dim WorkingCollection As Organization = FendeTix.DranoTro.Organization.modOrganization.DataLoad(CurrentUpgradePath, False)
        If WorkingCollection IsNot Nothing Then
            CurrentCollection = WorkingCollection
            UpdateStatus_OutOfThread("Loading template map...", False)
            'Load the template dataset
            CurrentDataSet = Me.RestoreTemplateDataSetbackup(Application.StartupPath & "\database_template.xml")
            If CurrentDataSet IsNot Nothing Then
                UpdateStatus_OutOfThread("Generating upgrade map...", False)
                'Create the records and tables collections
                Dim RecordsCollection As New ArrayList
                ' Maps a table name to the ArrayList of records meant for it. It is built from
                ' RecordsCollection in the loop below.
                Dim TableCollection As New Hashtable

                'Update Information
                Me.GenerateRecords(WorkingCollection.Folders, RecordsCollection)
                Me.GenerateRecords(WorkingCollection, RecordsCollection)

                UpdateStatus_OutOfThread("Generating upgrade map for user-defined fields...", False)
                ' Records is passed, so each definition is added as a
                ' work_orders_fields_definitions row. Generate_Settings calls the same method
                ' again with Nothing, only to get the list of definitions.
                Me.GenerateRecords_UserDefinedFieldsUpgrade(WorkingCollection, RecordsCollection)

                UpdateStatus_OutOfThread("Generating upgrade map for server settings...", False)
                ' Generate_Settings reads CurrentDataSet's field-definition table. It must
                ' therefore run after the template is loaded and before any upgraded rows are
                ' added to the tables.
                Me.Generate_Settings(WorkingCollection, RecordsCollection)

                UpdateStatus_OutOfThread("Generating upgrade map for statuses, categories, departments, locations and product types...", False)
                GenerateRecords_WorkOrderStatuses(WorkingCollection, RecordsCollection)
                GenerateRecords_KbCategories(WorkingCollection, RecordsCollection)
                GenerateRecords_WorkOrderCategories(WorkingCollection, RecordsCollection)
                GenerateRecords_Departments(WorkingCollection, RecordsCollection)
                GenerateRecords_Locations(WorkingCollection, RecordsCollection)
                GenerateRecords_ProductTypes(WorkingCollection, RecordsCollection)
                ' Runs after all folder records exist, because it adds only the standard top-level
                ' folders it cannot find among them.
                ValidateFolders(RecordsCollection)

                UpdateStatus_OutOfThread("Processing upgrade items...", False)
                ' Groups records by their table name. For example, three "users" records and one
                ' "settings" record become two entries: "users" with a list of three and
                ' "settings" with a list of one. A record whose key cannot be read is skipped by
                ' the empty Catch.
                For Each ThisRecord As Object() In RecordsCollection
                    Try
                        If ThisRecord IsNot Nothing Then
                            Dim CurrentKey As String = CType(ThisRecord(0), String)
                            If TableCollection.Contains(CurrentKey) = True Then
                                Dim Collect As ArrayList = TableCollection.Item(CurrentKey)
                                Collect.Add(ThisRecord)
                            Else
                                Dim NewRecord As New ArrayList
                                NewRecord.Add(ThisRecord)
                                TableCollection.Add(CurrentKey, NewRecord)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                    ' The position shown comes from IndexOf, so the fourth of ten records reports
                    ' "Processing upgrade items 4 of 10...".
                    Me.UpdateStatus_OutOfThread("Processing upgrade items " & CStr(RecordsCollection.IndexOf(ThisRecord) + 1) & " of " & RecordsCollection.Count & "...", False)
                    Application.DoEvents()
                Next
                ' A template with no tables falls to the Else and reports the template error.
                If CurrentDataSet.Tables.Count > 0 Then
                    Try
                        For Each ThisTable As DataTable In CurrentDataSet.Tables
                            ' Tables are visited in template order. A table with no grouped
                            ' records keeps its template rows unchanged.
                            UpdateStatus_OutOfThread("Upgrading " & ThisTable.TableName & " table...", False)
                            'Retrieve and update the contents of the data collection by adding rows to the DataSet.
                            If TableCollection.Contains(ThisTable.TableName) = True Then
                                ' For tables listed in ClearTableRows, the template rows are
                                ' removed so the upgraded values replace them. For any other table
                                ' the template rows stay and the upgraded rows are added after
                                ' them.
                                If ClearTableRows(ThisTable.TableName) = True Then
                                    ThisTable.Rows.Clear()
                                End If
                                ' Each element is one record pair, and Row(1) holds its column
                                ' values.
                                Dim UpgradeRows As ArrayList = TableCollection.Item(ThisTable.TableName)
                                For Each Row As Object() In UpgradeRows
                                    Try
                                        'Add the row when it belongs to this table.
                                        If Row(0) = ThisTable.TableName Then
                                            'Get the Value/s
                                            Try
                                                ' Rows.Add fills the columns by position, so every
                                                ' generator must emit its values in exactly the
                                                ' template table's column order. A row whose values
                                                ' do not fit the table throws here and is dropped
                                                ' and listed as an error, while the remaining rows
                                                ' still go in.
                                                ThisTable.Rows.Add(FormatValues(Row(1)))
                                            Catch ex As Exception
                                                ' The exception object is the progress-list tag, so
                                                ' each failed row gets its own line in
                                                ' lstUpgradeData.
                                                UpdateUpgradeData(ex, "Error upgrading a row of the " & ThisTable.TableName & " table")
                                            End Try
                                        End If
                                    Catch ex As Exception

                                    End Try
                                Next
                            End If
                        Next
                        'Write the XML backup for the new dataset and save it to the startup path 
                        'so that it will automatically update the new files.
                        UpdateStatus_OutOfThread("Finalizing the upgrade process...", False)
                        ' The file is fixed to this name beside the executable, and the server is
                        ' pointed at it below.
                        Dim XMLBackupPath As String = Application.StartupPath & "\database_upgraded.xml"
                        Dim BackupData As New StringWriter()
                        ' WriteSchema embeds the table definitions in the XML, so a reader gets
                        ' the same tables and column types back along with the rows.
                        CurrentDataSet.WriteXml(BackupData, XmlWriteMode.WriteSchema)
                        BackupData.Close()
                        ' A StringWriter keeps its text after Close, so ToString still returns the
                        ' whole XML document.
                        Dim BackupXML = BackupData.ToString
                        Try
                            ' A failed delete is ignored. The StreamWriter below opens the file
                            ' with append set to False, so it overwrites any existing content.
                            If File.Exists(XMLBackupPath) Then
                                File.Delete(XMLBackupPath)
                            End If
                        Catch ex As Exception

                        End Try

                        Dim FileW As New StreamWriter(XMLBackupPath, False)
                        FileW.Write(BackupXML)
                        FileW.Close()

                        ' The server is looked for one folder above the startup path. With a
                        ' startup path of C:\App\Upgrade, the executable is expected in C:\App.
                        Dim AppStartUpPath As String = Directory.GetParent(Application.StartupPath).FullName
                        Dim AppPath As String = IO.Path.Combine(AppStartUpPath, "DranoTro Server.exe")

                        'Try to relaunch the DranoTro Server to process the upgrade files.
                        Try
                            If File.Exists(AppPath) Then
                                UpdateStatus_OutOfThread("Launching DranoTro Server instance...", False)
                                ' The server receives "migrate" followed by the XML path in
                                ' quotes, so a path containing spaces stays one argument.
                                Process.Start(AppPath, "migrate """ & XMLBackupPath & """")
                            Else
                                ' Invoke blocks here until SaveBackupXML returns. The worker then
                                ' leaves with CurrentThread still set.
                                Me.Invoke(New SaveBackupFile_Delegate(AddressOf SaveBackupXML), New Object() {BackupXML})
                                Exit Sub
                            End If
                            ' The worker ends here, so the form's Closing has no thread to abort:
                            ' aborting this one would land in the Catch below.
                            CurrentThread = Nothing
                            Application.Exit()
                        Catch ex As Exception
                            ' Covers failures while checking for or starting the server process.
                            ' It shows the same template message as the other branches.
                            UpdateStatus_OutOfThread("An error occurred while attempting to find the database_template.xml file.  Please reinstall the application or contact your local administrator.", True)
                        End Try
                    Catch ex As Exception
                        ' Covers failures while filling the tables or writing
                        ' database_upgraded.xml.
                        UpdateStatus_OutOfThread("An error occurred while attempting to find the database_template.xml file.  Please reinstall the application or contact your local administrator.", True)
                    End Try
                Else
                    ' Reached when the template loaded but contains no tables.
                    UpdateStatus_OutOfThread("An error occurred while attempting to find the database_template.xml file.  Please reinstall the application or contact your local administrator.", True)
                End If
            Else
                ' Reached when the template file could not be read into a DataSet.
                UpdateStatus_OutOfThread("An error occurred while attempting to find the database_template.xml file.  Please reinstall the application or contact your local administrator.", True)
            End If
        Else
            ' Reached when the organization file could not be loaded.
            UpdateStatus_OutOfThread("Unable to upgrade the selected data file.  Please try again or use an alternative data file.", True)
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole file into memory and parses it into a new DataSet. Any failure, such as a
    ''' missing file or malformed XML, returns Nothing instead of throwing. Shared, so it needs no
    ''' form instance.
    ''' </summary>
    Public Shared Function RestoreTemplateDataSetbackup(ByVal Path As String) As DataSet
        Dim objReader As StreamReader
        Try
            objReader = New StreamReader(Path)
            Dim XML As String = objReader.ReadToEnd
            Dim BackupData As StringReader = New StringReader(XML)
            Dim BackupDataSet As New DataSet("DranoTro")
            ' ReadXml takes the tables, columns and rows from the XML, using an inline schema if
            ' the file has one.
            BackupDataSet.ReadXml(BackupData)
            BackupData.Close()
            Return BackupDataSet
        Catch ex As Exception
            Return Nothing
        Finally
            ' objReader is still Nothing when the StreamReader constructor throws, so the check
            ' keeps Finally from failing on a reader that was never opened.
            If objReader IsNot Nothing Then
                objReader.Close()
                objReader = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Walks the folder tree depth first: the folder's own record, then its items, then each
    ''' subfolder recursively. A parent folder's record therefore enters Records before any record
    ''' from its subfolders.
    ''' </summary>
    Public Function GenerateRecords(ByVal Folder As Folder, ByRef Records As ArrayList)
        UpdateStatus_OutOfThread("Processing folders...", False)

        GenerateTableRecord(Folder, Records)
        ' Items are dispatched by runtime type. Types that GenerateTableRecord does not recognise
        ' add nothing.
        For Each ThisItem As Object In Folder.FolderItems
            GenerateTableRecord(ThisItem, Records)
        Next

        UpdateStatus_OutOfThread("Processing work orders...", False)
        For Each ThisFolder As Folder In Folder.Folders
            GenerateRecords(ThisFolder, Records)
        Next
    End Function
    ''' <summary>
    ''' Adds records for the organization's users, companies, equipment and bulletins. Companies and
    ''' equipment exist in the legacy file only as plain lists, so they are turned into new Company
    ''' and Asset objects first.
    ''' </summary>
    Public Function GenerateRecords(ByVal Collection As Organization, ByRef Records As ArrayList)
        ' An error in any statement is skipped and execution moves to the next one. A failing
        ' user, company, asset or bulletin does not stop the rest, but it may leave that item
        ' partly processed.
        On Error Resume Next
        UpdateStatus_OutOfThread("Processing folders...", False)

        'Generate the user records.
        UpdateStatus_OutOfThread("Processing users...", False)
        For Each User As User In Collection.Users
            Generate_User_Record(User, Records)
        Next

        'Generate the companies' records.
        UpdateStatus_OutOfThread("Processing companies...", False)
        ' Companies get sequential IDs in list order, starting at 1. For example, "Acme" and
        ' "Beta" become IDs 1 and 2, and only their names carry over.
        Dim CompanyCount As Integer = 0
        For Each CompanyString As String In Collection.Companies
            CompanyCount += 1
            Dim Company As New Company
            Company.Company_Name = CompanyString
            Company.Company_ID = CompanyCount
            Generate_Company_Record(Company, Records)
        Next

        'Generate the assets collection.
        UpdateStatus_OutOfThread("Processing equipment and assets...", False)
        ' Equipment entries are numbered the same way from 1. They share the "assets" table with
        ' assets found in the folder tree, which have their own IDs.
        Dim AssetCounter As Integer = 0
        For Each Equipment As Equipment In Collection.Equipment
            AssetCounter += 1
            Dim Asset As New Asset
            Asset.Asset_ID = AssetCounter
            ' Only these seven equipment properties map onto the asset. Generate_Asset_Record
            ' writes the other asset columns from the new object's unset members.
            Asset.Asset_Name = Equipment.Equipment_Name
            Asset.Asset_Comments = Equipment.Equipment_Description
            Asset.Asset_AllocatedTo = Equipment.Equipment_Owner
            Asset.Asset_Cost = Equipment.Equipment_Price
            Asset.Asset_SerialNo = Equipment.Equipment_Serial
            Asset.Asset_Vendor = Equipment.Equipment_Vender

            Generate_Asset_Record(Asset, Records)
        Next

        'Generate the bulletins collection.
        UpdateStatus_OutOfThread("Processing bulletins...", False)
        Dim BulletinCounter As Integer = 0
        For Each Record As Bulletin In Collection.Bulletins
            BulletinCounter += 1
            Generate_Bulletin_Record(Record, Records)
        Next
    End Function
    ''' <summary>
    ''' Lists the tables whose template rows BeginUpgrade removes before adding upgraded rows. A
    ''' name not listed falls out of the Select Case, and the Function returns its default, False,
    ''' so that table keeps its template rows.
    ''' </summary>
    Public Function ClearTableRows(ByVal TableName As String) As Boolean
        Select Case TableName
            Case "folders"
                Return True
            Case "users"
                Return True
            Case "settings"
                Return True
            Case "departments"
                Return True
            Case "locations"
                Return True
            Case "work_orders_statuses"
                Return True
            Case "work_orders_categories"
                Return True
            Case "knowledge_base_categories"
                Return True
            Case "products_types"
                Return True
        End Select
    End Function
    ''' <summary>
    ''' Maps an object's runtime type to its target table. An unrecognised type reaches the end of
    ''' the Function and returns Nothing, which makes the record's key Nothing.
    ''' </summary>
    Public Function GenerateTableName(ByVal Subobject As Object) As String
        If TypeOf (Subobject) Is WorkOrder Then
            Return "work_orders"
        ElseIf TypeOf (Subobject) Is User Then
            Return "users"
        ElseIf TypeOf (Subobject) Is Company Then
            Return "companies"
        ElseIf TypeOf (Subobject) Is KnowledgeBaseArticle Then
            Return "knowledge_base"
        ElseIf TypeOf (Subobject) Is Asset Then
            Return "assets"
        ElseIf TypeOf (Subobject) Is Folder Then
            Return "folders"
        ElseIf TypeOf (Subobject) Is Bulletin Then
            Return "bulletins"
        ElseIf TypeOf (Subobject) Is WorkOrderItem Then
            Return "work_orders_notes"
        ElseIf TypeOf (Subobject) Is WorkOrderAttachment Then
            Return "work_orders_attachments"
        ElseIf TypeOf (Subobject) Is WorkOrderAsset Then
            Return "work_orders_assets"
        End If
    End Function
    ''' <summary>
    ''' Dispatches one folder-tree object to its generator. Only work orders, users, companies,
    ''' knowledge base articles, assets and folders are handled here; bulletins, notes, attachments
    ''' and work order assets are reached from other callers.
    ''' </summary>
    Public Sub GenerateTableRecord(ByVal Subobject As Object, ByRef Records As ArrayList)
        Dim Collection As New ArrayList
        'Generate the record for the object's type
        If TypeOf (Subobject) Is WorkOrder Then
            Generate_WorkOrder_Record(CType(Subobject, WorkOrder), Records)
        ElseIf TypeOf (Subobject) Is User Then
            Generate_User_Record(CType(Subobject, User), Records)
        ElseIf TypeOf (Subobject) Is Company Then
            Generate_Company_Record(CType(Subobject, Company), Records)
        ElseIf TypeOf (Subobject) Is KnowledgeBaseArticle Then
            Generate_KB_Record(CType(Subobject, KnowledgeBaseArticle), Records)
        ElseIf TypeOf (Subobject) Is Asset Then
            Generate_Asset_Record(CType(Subobject, Asset), Records)
        ElseIf TypeOf (Subobject) Is Folder Then
            Generate_Folder_Record(CType(Subobject, Folder), Records)
        End If


    End Sub

#Region "Settings"
    ''' <summary>
    ''' Builds one FieldDefinition per legacy user-defined field and returns them all. When Records
    ''' is not Nothing, it also appends a two-column work_orders_fields_definitions row for each:
    ''' the reference name and the serialized definition.
    ''' </summary>
    Public Function GenerateRecords_UserDefinedFieldsUpgrade(ByVal Collection As Organization, ByVal Records As ArrayList) As ArrayList
        Dim ReturnFields As New ArrayList
        Try
            For Each UDF As UserDefinedField In Collection.Settings_UserDefinedFields
                Dim fdUpgrade As Fields.FieldDefinition

                'Get the Version information
                Dim DefinitionArray As New ArrayList
                ' Spaces become underscores in the reference name, so "Cost Center" is stored as
                ' "Cost_Center". Generate_WorkOrder_UserDefinedFields_Record makes the same
                ' replacement, which keeps the field data rows matched to this definition.
                DefinitionArray.Add(UDF.Field_Name.Replace(" ", "_"))

                'Write the field definition
                fdUpgrade = New Fields.FieldDefinition
                fdUpgrade.Field_ReferenceName = UDF.Field_Name.Replace(" ", "_")
                fdUpgrade.Field_IsUserDefined = True
                fdUpgrade.Field_Name = UDF.Field_Name

                'Process field values
                fdUpgrade.Field_Values = New ArrayList
                For Each ValueEntry As Object In UDF.Field_Items
                    fdUpgrade.Field_Values.Add(ValueEntry)
                Next
                ' Every upgraded definition is attached to work orders and the work_orders table,
                ' whatever object the legacy field belonged to.
                fdUpgrade.Field_ObjectType = TheObjectType.WorkOrder
                fdUpgrade.Field_Table = "work_orders"
                fdUpgrade.Field_DataType = UDF.Field_DataType

                'Process Properties
                fdUpgrade.Field_DefinitionQueryPolicy = New Fields.FieldDefinitionQueryPolicy

                ' Each upgraded field is made visible and editable on both the web client's submit
                ' form and its edit form.
                Dim FieldDataPolicies As New ArrayList

                FieldDataPolicies.Add("VisibleOnWebClientSubmitForm")
                FieldDataPolicies.Add("EditableOnWebClientSubmitForm")
                FieldDataPolicies.Add("VisibleOnWebClientEditForm")
                FieldDataPolicies.Add("EditableOnWebClientEditForm")

                fdUpgrade.Field_Properties = FieldDataPolicies
                ' Reflection lists the public fields of FieldQueryPolicy. IsLiteral keeps only its
                ' Const values.
                For Each Field As FieldInfo In GetType(Fields.FieldQueryPolicy).GetFields
                    ' Each constant except All is switched on in both the definition's query
                    ' policy and its current policy. A constant added to FieldQueryPolicy later is
                    ' therefore enabled here without changes to this code.
                    If Field.IsLiteral = True AndAlso Not Field.GetValue(Nothing) = Fields.FieldQueryPolicy.All Then
                        fdUpgrade.Field_DefinitionQueryPolicy(Field.GetValue(Nothing)) = True
                        fdUpgrade.Field_DefinitionCurrentPolicy(Field.GetValue(Nothing)) = True
                    End If
                Next

                ReturnFields.Add(fdUpgrade)


                'Serialize the Class and process the deserialization before sending it to the Data Server.
                DefinitionArray.Add(dtFunctions.GetSerializedClass(fdUpgrade, fdUpgrade.GetType))

                ' Generate_Settings passes Nothing here, so it gets the definitions without adding
                ' duplicate rows to the record list.
                If Records IsNot Nothing Then Records.Add(New Object() {"work_orders_fields_definitions", DefinitionArray.ToArray})
            Next
        Catch ex As Exception

        End Try
        Return ReturnFields
    End Function
    ''' <summary>
    ''' Each department name becomes a one-column "departments" row. This table is cleared first in
    ''' BeginUpgrade, so the migrated names replace the template's. An exception stops the loop and
    ''' keeps the rows added so far. The five sibling generators below follow the same pattern.
    ''' </summary>
    Public Sub GenerateRecords_Departments(ByVal Collection As Organization, ByVal Records As ArrayList)
        Try
            For Each Department As String In Collection.Departments
                Dim Departments As New ArrayList
                Departments.Add(Department)

                'Add the record to the collection.
                Records.Add(New Object() {"departments", Departments.ToArray})
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one single-column "locations" row per legacy location name, replacing the template's
    ''' locations.
    ''' </summary>
    Public Sub GenerateRecords_Locations(ByVal Collection As Organization, ByVal Records As ArrayList)
        Try
            For Each Location As String In Collection.Locations
                Dim Locations As New ArrayList
                Locations.Add(Location)

                'Add the record to the collection.
                Records.Add(New Object() {"locations", Locations.ToArray})
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one single-column "work_orders_statuses" row per legacy status name.
    ''' </summary>
    Public Sub GenerateRecords_WorkOrderStatuses(ByVal Collection As Organization, ByVal Records As ArrayList)
        Try
            For Each Status As String In Collection.WorkOrderStatuses
                Dim Statuses As New ArrayList
                Statuses.Add(Status)

                'Add the record to the collection.
                Records.Add(New Object() {"work_orders_statuses", Statuses.ToArray})
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one single-column "work_orders_categories" row per legacy work order category.
    ''' </summary>
    Public Sub GenerateRecords_WorkOrderCategories(ByVal Collection As Organization, ByVal Records As ArrayList)
        Try
            For Each Category As String In Collection.WorkOrderCategories
                Dim Categories As New ArrayList
                Categories.Add(Category)

                'Add the record to the collection.
                Records.Add(New Object() {"work_orders_categories", Categories.ToArray})
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one single-column "knowledge_base_categories" row per legacy category.
    ''' </summary>
    Public Sub GenerateRecords_KbCategories(ByVal Collection As Organization, ByVal Records As ArrayList)
        Try
            For Each Category As String In Collection.KnowledgeBaseCategories
                Dim Categories As New ArrayList
                Categories.Add(Category)

                'Add the record to the collection.
                Records.Add(New Object() {"knowledge_base_categories", Categories.ToArray})
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one single-column "products_types" row per legacy product type.
    ''' </summary>
    Public Sub GenerateRecords_ProductTypes(ByVal Collection As Organization, ByVal Records As ArrayList)
        Try
            For Each ProductType As String In Collection.ProductTypes
                Dim ProductTypes As New ArrayList
                ProductTypes.Add(ProductType)

                'Add the record to the collection.
                Records.Add(New Object() {"products_types", ProductTypes.ToArray})
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Ensures the seven standard top-level folders exist. It scans the folder records generated so
    ''' far and adds a new folder record for each one not found.
    ''' </summary>
    Public Sub ValidateFolders(ByVal Records As ArrayList)
        Dim FolderCompanies As Boolean = False
        Dim FolderKnowledgeBase As Boolean = False
        Dim FolderAssets As Boolean = False
        Dim FolderProducts As Boolean = False
        Dim FolderBulletins As Boolean = False
        Dim FolderFollowUps As Boolean = False
        Dim FolderUsers As Boolean = False

        'Validate which folders exist.
        For Each ThisRecord As Object() In Records
            If ThisRecord(0) = "folders" Then
                'Extract the folder path from the record.
                Dim ThisFolder As Object() = ThisRecord(1)
                ' Generate_Folder_Record adds the folder path as the last value, so the last
                ' element is the path. Only the exact top-level paths in the Select Case count;
                ' for example "\Companies" matches, but "\Archive\Companies" does not.
                Dim FolderName As String = ThisFolder(ThisFolder.Length - 1).ToString
                Select Case FolderName
                    Case "\Companies"
                        FolderCompanies = True
                    Case "\Knowledge Base"
                        FolderKnowledgeBase = True
                    Case "\Assets"
                        FolderAssets = True
                    Case "\Products"
                        FolderProducts = True
                    Case "\Bulletins"
                        FolderBulletins = True
                    Case "\Follow-ups"
                        FolderFollowUps = True
                    Case "\Users"
                        FolderUsers = True
                End Select
            End If
        Next

        'Create any new folders if they don't exist.
        If FolderCompanies = False Then
            ' New folders go through Generate_Folder_Record like migrated ones. That method adds
            ' nothing when GetFolderPath is empty, which is why FolderPath is filled before each
            ' call.
            Dim NewFolder As New Folder("Companies", TheFolderType.Company)
            NewFolder.FolderPath.Add("Companies")
            Generate_Folder_Record(NewFolder, Records)
        End If
        If FolderKnowledgeBase = False Then
            Dim NewFolder As New Folder("Knowledge Base", TheFolderType.KnowledgeBase)
            NewFolder.FolderPath.Add("Knowledge Base")
            Generate_Folder_Record(NewFolder, Records)
        End If
        If FolderAssets = False Then
            Dim NewFolder As New Folder("Assets", TheFolderType.Asset)
            NewFolder.FolderPath.Add("Assets")
            Generate_Folder_Record(NewFolder, Records)
        End If
        If FolderProducts = False Then
            Dim NewFolder As New Folder("Products", TheFolderType.Products)
            NewFolder.FolderPath.Add("Products")
            Generate_Folder_Record(NewFolder, Records)
        End If
        If FolderBulletins = False Then
            Dim NewFolder As New Folder("Bulletins", TheFolderType.Bulletins)
            NewFolder.FolderPath.Add("Bulletins")
            Generate_Folder_Record(NewFolder, Records)
        End If
        If FolderFollowUps = False Then
            ' Follow-ups has no folder type of its own here and is created as Custom.
            Dim NewFolder As New Folder("Follow-ups", TheFolderType.Custom)
            NewFolder.FolderPath.Add("Follow-ups")
            Generate_Folder_Record(NewFolder, Records)
        End If
        If FolderUsers = False Then
            Dim NewFolder As New Folder("Users", TheFolderType.Users)
            NewFolder.FolderPath.Add("Users")
            Generate_Folder_Record(NewFolder, Records)
        End If
    End Sub
#End Region

#Region "Folders"
    ''' <summary>
    ''' Adds one "folders" row unless the path is empty, the Recycle Bin or Archives. Its value
    ''' order is: type, serialized permissions, creation date, restricted flag, modification date,
    ''' an empty IV and, last, the path that ValidateFolders reads.
    ''' </summary>
    Public Sub Generate_Folder_Record(ByVal Folder As Folder, ByVal Records As ArrayList)
        If Folder.GetFolderPath <> "" Then
            If Folder.GetFolderPath = "\Recycle Bin" Then Exit Sub
            If Folder.GetFolderPath = "\Archives" Then Exit Sub
            Dim RecordCollection As New ArrayList


            'Assign the folder type.
            RecordCollection.Add(CInt(Folder.FolderType))

            ' Legacy permission entries are copied field by field into the upgraded permission
            ' classes, so they can be serialized into the folder row.
            Dim FPEC As New UpgradedMembers.FolderPermissionEntryCollection

            Try
                For Each ThisEntry As FolderPermissionEntry In Folder.FolderPermissionEntries

                    'Convert the FolderPermissionEntry into the UpgradedMembers.FolderPermissionEntry class
                    Try
                        Dim FPENew As New UpgradedMembers.FolderPermissionEntry
                        FPENew.Delete = ThisEntry.Delete
                        FPENew.ListContents = ThisEntry.ListContents
                        FPENew.Modify = ThisEntry.Modify
                        FPENew.Read = ThisEntry.Read
                        FPENew.User = ThisEntry.User
                        FPENew.ViewInHierarchy = ThisEntry.ViewInHierarchy
                        FPENew.Write = ThisEntry.Write
                        FPENew.Type = ThisEntry.Type

                        FPEC.Add(FPENew)

                    Catch ex As Exception

                    End Try
                Next
            Catch ex As Exception

            End Try
            ' The collection is stored serialized in one column, even when it is empty.
            RecordCollection.Add(dtFunctions.GetSerializedClass(FPEC, FPEC.GetType))
            RecordCollection.Add(FormatDate(Folder.FolderDateCreated))

            'Assign if the folder is restricted
            RecordCollection.Add(Folder.FolderIsRestricted)

            'Assign the date last modified
            RecordCollection.Add(FormatDate(Now))

            'Assign the file IV
            RecordCollection.Add("")

            'Assign the file path
            RecordCollection.Add(Folder.GetFolderPath)

            Records.Add(New Object() {GenerateTableName(Folder), RecordCollection.ToArray})
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns True only when this exact ItemName and ID pair was registered before. Otherwise it
    ''' registers the pair and returns False. For example, ("X", 5) first gives False; a second
    ''' ("X", 5) gives True, while ("X", 6) gives False and is added. An exception counts as not a
    ''' duplicate.
    ''' </summary>
    Public Function DuplicateIdExists(ByVal ItemName As String, ByVal CurrentID As Integer) As Boolean
        Try
            If PreviousIDs.Contains(ItemName) Then
                Dim Records As ArrayList = PreviousIDs.Item(ItemName)
                For Each ThisRecord As Integer In Records
                    If ThisRecord = CurrentID Then
                        Return True
                    End If
                Next
                ' New IDs are appended to the existing list, so items sharing the same text
                ' accumulate their IDs in one entry.
                Records.Add(CurrentID)
            Else
                Dim NewRecord As New ArrayList
                NewRecord.Add(CurrentID)
                PreviousIDs.Add(ItemName, NewRecord)
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
#Region "Work Orders"
    ''' <summary>
    ''' Adds the work order's row and then its child rows, all linked by a new GUID. A work order
    ''' whose text and WoId pair was already seen adds nothing, and neither do its children. Any
    ''' failure is listed in the progress list instead of stopping the upgrade.
    ''' </summary>
    Public Sub Generate_WorkOrder_Record(ByVal WorkOrder As WorkOrder, ByVal Records As ArrayList)
        Try
            ' A new GUID is made for every conversion. Child rows store this value rather than
            ' WoId, which is what links them to the parent row.
            Dim WorkOrderGuid As String = Guid.NewGuid.ToString
            If DuplicateIdExists(WorkOrder.ToString, WorkOrder.WoId) = True Then Exit Sub

            Dim RecordCollection As New ArrayList

            'Add in WorkOrderID/Guid
            RecordCollection.Add(WorkOrder.WoId)

            'Add in file GUID
            RecordCollection.Add(WorkOrderGuid)

            'Add in work order summary
            RecordCollection.Add(Format(WorkOrder.WoSummary, 255))

            'Add in company
            RecordCollection.Add(Format(WorkOrder.WoCompany, 255))

            'Add in department
            RecordCollection.Add(Format(WorkOrder.WoDepartment, 255))

            'Add in location
            RecordCollection.Add(WorkOrder.WoLocation)

            'Add in category
            RecordCollection.Add(WorkOrder.WoCategory)

            'Add in priority
            RecordCollection.Add(CInt(WorkOrder.WoPriority))

            'Add in status
            RecordCollection.Add(WorkOrder.WoStatus)

            'Add in technician
            RecordCollection.Add(WorkOrder.WoSupportRepresentative)

            'Add in requester
            RecordCollection.Add(WorkOrder.WoRequester)

            'Add in date assigned
            RecordCollection.Add(FormatDate(WorkOrder.WoDateAssigned))

            'Add in date due
            RecordCollection.Add(FormatDate(WorkOrder.WoDateDue))

            'Add in date completed
            RecordCollection.Add(FormatDate(WorkOrder.WoDateCompleted))

            'Add in problem description
            RecordCollection.Add(FormatLargeText(WorkOrder.WoProblemDescription))

            'Add in problem resolution
            RecordCollection.Add(FormatLargeText(WorkOrder.WoProblemResolution))

            'Add in created by
            RecordCollection.Add(WorkOrder.WoCreatedBy)

            'Add in hours
            RecordCollection.Add(WorkOrder.WoHours)

            'Add in charge
            RecordCollection.Add(WorkOrder.WoCharge)

            'Add in approved
            RecordCollection.Add(WorkOrder.WoApproved)

            'Add in date created
            RecordCollection.Add(FormatDate(WorkOrder.WoProperties.Wo_DateCreated))

            'Add in date modified
            RecordCollection.Add(FormatDate(WorkOrder.WoProperties.Wo_DateModified))

            'Add in history
            Try
                ' The history column starts with a single line giving the upgrade time.
                RecordCollection.Add("Upgraded on " & Now.ToString)
            Catch ex As Exception
                RecordCollection.Add("Upgraded...")
            End Try

            'Add in directory path.
            RecordCollection.Add(WorkOrder.WoPath)

            'Add the record to the collection.
            Records.Add(New Object() {GenerateTableName(WorkOrder), RecordCollection.ToArray})

            'Update the user interface
            UpdateUpgradeData(WorkOrder.WoPath, WorkOrder.WoPath)

            'Add in all sub-items of the work order.
            Generate_WorkOrder_Assets_Record(WorkOrderGuid, WorkOrder, Records)
            Generate_WorkOrder_Attachments_Record(WorkOrderGuid, WorkOrder, Records)
            Generate_WorkOrder_UserDefinedFields_Record(WorkOrder.WoId, WorkOrderGuid, WorkOrder, Records)
            Generate_WorkOrder_Notes_Record(WorkOrderGuid, WorkOrder, Records)
            Generate_WorkOrder_Technicians_Record(WorkOrderGuid, WorkOrder, Records)
            Generate_WorkOrder_AutomationEntryHistory(WorkOrderGuid, WorkOrder, Records)
        Catch ex As Exception
            Try
                'Update the user interface
                UpdateUpgradeData(ex, "Error converting work order " & WorkOrder.WoId)
            Catch exa As Exception
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Writes one "work_orders_assets" row per linked asset: the parent GUID, the asset name and
    ''' the asset ID.
    ''' </summary>
    Public Sub Generate_WorkOrder_Assets_Record(ByVal GUID As String, ByVal WorkOrder As WorkOrder, ByVal Records As ArrayList)
        Try
            For Each Asset As WorkOrderAsset In WorkOrder.WoAssetInformation
                Dim RecordCollection As New ArrayList
                RecordCollection.Add(GUID)
                RecordCollection.Add(Asset.Asset_Name)
                RecordCollection.Add(Asset.Asset_ID)
                Records.Add(New Object() {GenerateTableName(Asset), RecordCollection.ToArray})
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies each attachment's stored file into AttachmentsSavePath under a readable name, and
    ''' adds a row only after the copy is confirmed. A missing source file or a failed copy skips
    ''' that attachment alone.
    ''' </summary>
    Public Sub Generate_WorkOrder_Attachments_Record(ByVal GUID As String, ByVal WorkOrder As WorkOrder, ByVal Records As ArrayList)
        Try
            For Each Attachment As WorkOrderAttachment In WorkOrder.WoFileAttachments
                UpdateStatus_OutOfThread("Migrating attachment " & Attachment.AttachmentFileName & "...", False)
                Try
                    ' Legacy attachments are stored as the attachment GUID plus ".dta" in the
                    ' attachments folder. If the folder lookup gave "none" or an empty string, no
                    ' file is found and the attachment is skipped.
                    Dim AttachmentFileName As String = CurrentAttachmentsFolder & "\" & Attachment.AttachmentGUID & ".dta"
                    If File.Exists(AttachmentFileName) Then
                        'Copy the file.
                        Dim AttachmentFilenameOnly As String = Attachment.AttachmentFileName.Replace(Attachment.AttachmentExtension, "")
                        Dim NewAttachmentFileExtension As String = Attachment.AttachmentExtension
                        Dim NewAttachmentLocalFilename As String = AttachmentFilenameOnly & "_" & Attachment.AttachmentGUID & NewAttachmentFileExtension
                        Dim NewAttachmentLocalFullPath As String = AttachmentsSavePath & "\" & NewAttachmentLocalFilename
                        ' File.Copy without overwrite throws if the target already exists. The
                        ' inner Catch then skips the attachment, so a second run into the same
                        ' folder adds no attachment rows for files already copied.
                        File.Copy(AttachmentFileName, NewAttachmentLocalFullPath)

                        If File.Exists(NewAttachmentLocalFullPath) Then
                            Dim RecordCollection As New ArrayList
                            RecordCollection.Add(GUID)
                            RecordCollection.Add(AttachmentFilenameOnly)    'Filename
                            ' The physical and logical paths stay empty; the file is located
                            ' through the save path setting, the name and the extension.
                            RecordCollection.Add("")    'Physical path
                            RecordCollection.Add("")    'Logical path
                            RecordCollection.Add(NewAttachmentFileExtension)  'File extension
                            RecordCollection.Add(0)   'File type ID
                            RecordCollection.Add(0) 'Source ID
                            RecordCollection.Add(Attachment.AttachmentGUID)    'File IV
                            Records.Add(New Object() {GenerateTableName(Attachment), RecordCollection.ToArray})
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes one "work_orders_fields_data" row per user-defined value, after confirming the parent
    ''' work order row exists. Each entry is an ArrayList whose first item is the field name and
    ''' whose second is the value.
    ''' </summary>
    Public Sub Generate_WorkOrder_UserDefinedFields_Record(ByVal ID As Integer, ByVal GUID As String, ByVal WorkOrder As WorkOrder, ByVal Records As ArrayList)
        Try
            If ParentRecordExists(GUID, "work_orders", Records) = True Then
                For Each UserDefinedRecord As ArrayList In WorkOrder.WoUserDefinedInformation
                    Dim RecordCollection As New ArrayList
                    RecordCollection.Add(GUID)
                    ' The same space-to-underscore replacement as the definitions, so "Cost
                    ' Center" here matches the "Cost_Center" reference name.
                    RecordCollection.Add(UserDefinedRecord.Item(0).Replace(" ", "_"))
                    RecordCollection.Add(UserDefinedRecord.Item(1).ToString)
                    Records.Add(New Object() {"work_orders_fields_data", RecordCollection.ToArray})
                    ' ID is the legacy WoId. The line records the original field name with its
                    ' spaces.
                    PreviousUDF.Add(ID.ToString + " - " + UserDefinedRecord(0) + ": " + UserDefinedRecord(1))
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one "work_orders_notes" row per work order item. The columns are the parent GUID
    ''' followed by the item's times, hours, technician, date, task, details and requester, in that
    ''' order.
    ''' </summary>
    Public Sub Generate_WorkOrder_Notes_Record(ByVal GUID As String, ByVal WorkOrder As WorkOrder, ByVal Records As ArrayList)
        Try
            For Each Item As WorkOrderItem In WorkOrder.WoItems
                Dim RecordCollection As New ArrayList
                RecordCollection.Add(GUID)
                RecordCollection.Add(Item.Item_Time1)
                RecordCollection.Add(Item.Item_Time2)
                RecordCollection.Add(Item.Item_Hours)
                RecordCollection.Add(Item.Item_Technician)
                RecordCollection.Add(Item.Item_Date)
                RecordCollection.Add(Item.Item_Task)
                RecordCollection.Add(Item.Item_Details)
                RecordCollection.Add(Item.Item_Requester)
                Records.Add(New Object() {GenerateTableName(Item), RecordCollection.ToArray})
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one "work_orders_technicians" row per assigned technician name, only when the parent
    ''' row is found.
    ''' </summary>
    Public Sub Generate_WorkOrder_Technicians_Record(ByVal GUID As String, ByVal WorkOrder As WorkOrder, ByVal Records As ArrayList)
        Try
            If ParentRecordExists(GUID, "work_orders", Records) = True Then
                For Each Technician As String In WorkOrder.WoTechnician
                    Dim RecordCollection As New ArrayList
                    RecordCollection.Add(GUID)
                    RecordCollection.Add(Technician)
                    Records.Add(New Object() {"work_orders_technicians", RecordCollection.ToArray})
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one "related_items" row per automation entry: the parent GUID, the fixed kind
    ''' "AutomationEntry", the entry itself and an empty last column.
    ''' </summary>
    Public Sub Generate_WorkOrder_AutomationEntryHistory(ByVal GUID As String, ByVal WorkOrder As WorkOrder, ByVal Records As ArrayList)
        Try
            For Each Entry As Object In WorkOrder.WoAutomations
                Dim RecordCollection As New ArrayList
                RecordCollection.Add(GUID)
                RecordCollection.Add("AutomationEntry")
                RecordCollection.Add(Entry)
                RecordCollection.Add("")
                Records.Add(New Object() {"related_items", RecordCollection.ToArray})
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Users"
    ''' <summary>
    ''' Adds one "users" row plus the user's notes, skipping a user whose text and ID pair was seen
    ''' before. Users can arrive both from the folder tree and from the organization's user list;
    ''' whichever comes first is kept.
    ''' </summary>
    Public Sub Generate_User_Record(ByVal User As User, ByVal Records As ArrayList)
        Try
            ' The check runs before the GUID is made, so a skipped user also skips its notes.
            If DuplicateIdExists(User.ToString, User.User_ID) Then Exit Sub

            ' The notes rows use this GUID, not User_ID, to link back to the user.
            Dim UserFileGuid As String = Guid.NewGuid.ToString
            Dim RecordCollection As New ArrayList


            'Add the ID of the user.
            RecordCollection.Add(User.User_ID)

            'Add the GUID created for the file.
            RecordCollection.Add(UserFileGuid)

            'Add the username to the database.
            RecordCollection.Add(User.User_Name)

            'Add the user password to the database.
            RecordCollection.Add(User.User_Password)

            'Add the serialized security restrictions
            RecordCollection.Add(dtFunctions.GetSerializedClass(User.User_SecurityRestrictions, User.User_SecurityRestrictions.GetType))

            'Assign the user role.
            RecordCollection.Add(User.User_Type)

            'Assign contact information
            RecordCollection.Add(User.User_LastName)
            RecordCollection.Add(User.User_FirstName)
            RecordCollection.Add(User.User_Email)
            RecordCollection.Add(User.User_Phone)
            RecordCollection.Add(User.User_Department)
            RecordCollection.Add(User.User_Location)
            RecordCollection.Add(User.User_Company)
            RecordCollection.Add(User.User_Comments)
            RecordCollection.Add(User.User_HourlyRate)
            RecordCollection.Add(User.User_AuthenticateActiveDirectory)

            'Add in date created
            RecordCollection.Add(FormatDate(Now))

            'Add in date modified
            RecordCollection.Add(FormatDate(Now))

            'Add in user history
            RecordCollection.Add("")

            'Add in user path
            RecordCollection.Add("\Users")

            'Add the record to the collection.
            Records.Add(New Object() {GenerateTableName(User), RecordCollection.ToArray})

            'Update the user interface
            UpdateUpgradeData("users", "Users")

            'Add the user's notes.
            Generate_User_Notes_Record(UserFileGuid, User, Records)

        Catch ex As Exception
            Try
                'Update the user interface
                UpdateUpgradeData(ex, "Error converting user " & User.User_Name)
            Catch exa As Exception
            End Try
        End Try

    End Sub
    ''' <summary>
    ''' Each legacy note is one text line of fields separated by "|". It keeps at most the first
    ''' three pieces after the parent GUID; for example "a|b|c|d" becomes GUID, a, b, c. A note with
    ''' fewer pieces gives a shorter row, which BeginUpgrade may fail to add.
    ''' </summary>
    Public Sub Generate_User_Notes_Record(ByVal GUID As String, ByVal User As User, ByVal Records As ArrayList)
        Try
            For Each Row As Object In User.User_Notes
                Dim RecordCollection As New ArrayList
                RecordCollection.Add(GUID)
                Dim RowWords() As String
                RowWords = Row.ToString.Split("|")
                Dim WordCounter As Integer
                Try
                    For WordCounter = 0 To RowWords.Length - 1
                        Select Case WordCounter
                            Case 0, 1, 2
                                RecordCollection.Add(RowWords(WordCounter))
                        End Select
                    Next
                Catch ex As Exception
                End Try
                Records.Add(New Object() {"users_notes", RecordCollection.ToArray})
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Adds one "companies" row, skipping repeats by text and ID. Companies from the organization
    ''' list carry only a name and a sequential ID, so their other columns come from the unset
    ''' members of the new Company object.
    ''' </summary>
    Public Sub Generate_Company_Record(ByVal Company As Company, ByVal Records As ArrayList)
        Try
            ' Company objects from the folder tree and from the organization list share
            ' PreviousIDs. A generated ID that matches an earlier company with the same text is
            ' dropped.
            If DuplicateIdExists(Company.ToString, Company.Company_ID) Then Exit Sub

            Dim RecordCollection As New ArrayList

            ' The value order must match the template's companies columns, because BeginUpgrade
            ' adds rows by position.
            RecordCollection.Add(Company.Company_ID)
            RecordCollection.Add(Guid.NewGuid.ToString)
            RecordCollection.Add(Company.Company_Name)

            RecordCollection.Add(Company.Company_IsClient)
            RecordCollection.Add(Company.Company_IsVendor)
            RecordCollection.Add(Company.Company_IsManufacturer)

            RecordCollection.Add(Company.Company_Phone1)
            RecordCollection.Add(Company.Company_Fax)
            RecordCollection.Add(Company.Company_Street1)
            RecordCollection.Add(Company.Company_Street2)

            RecordCollection.Add(Company.Company_City)
            RecordCollection.Add(Company.Company_State)
            RecordCollection.Add(Company.Company_Zip)
            RecordCollection.Add(Company.Company_Country)

            RecordCollection.Add(Company.Company_Notes)

            RecordCollection.Add(FormatDate(Now))
            RecordCollection.Add(FormatDate(Now))
            RecordCollection.Add("")

            RecordCollection.Add("\Companies")

            Records.Add(New Object() {GenerateTableName(Company), RecordCollection.ToArray})

            'Update the user interface
            UpdateUpgradeData("companies", "Companies")
        Catch ex As Exception
            Try
                'Update the user interface
                UpdateUpgradeData(ex, "Error converting company " & Company.Company_Name)
            Catch exa As Exception
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Adds one "bulletins" row, skipping repeats by text and ID. Unlike the other dated fields,
    ''' the expiration and posted dates are added without passing through FormatDate.
    ''' </summary>
    Public Sub Generate_Bulletin_Record(ByVal Bulletin As Bulletin, ByVal Records As ArrayList)
        Try
            If DuplicateIdExists(Bulletin.ToString, Bulletin.Bulletin_ID) Then Exit Sub

            Dim RecordCollection As New ArrayList

            RecordCollection.Add(Bulletin.Bulletin_ID)
            RecordCollection.Add(Guid.NewGuid.ToString)
            RecordCollection.Add(Bulletin.Bulletin_Summary)

            RecordCollection.Add(Bulletin.Bulletin_Description)
            RecordCollection.Add(Bulletin.Bulletin_ExpirationDate)
            RecordCollection.Add(Bulletin.Bulletin_Notify)
            RecordCollection.Add(Bulletin.Bulletin_DatePosted)

            RecordCollection.Add(FormatDate(Now))
            RecordCollection.Add(FormatDate(Now))

            RecordCollection.Add("")

            RecordCollection.Add("\Bulletins")
            Records.Add(New Object() {GenerateTableName(Bulletin), RecordCollection.ToArray})

            'Update the user interface
            UpdateUpgradeData("bulletins", "Bulletins")
        Catch ex As Exception
            Try
                'Update the user interface
                UpdateUpgradeData(ex, "Error converting bulletin " & Bulletin.Bulletin_Summary)
            Catch exa As Exception
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Adds one two-column "settings" row per legacy setting, as name and value. It then builds
    ''' upgraded automation rules and notifications from the legacy settings and adds them as one
    ''' final serialized, URL-encoded application_settings row. The rule-building part reads
    ''' CurrentDataSet and CurrentCollection, so both must already be set.
    ''' </summary>
    Public Sub Generate_Settings(ByVal Collection As Organization, ByVal Records As ArrayList)
        If 1 = 1 Then
            ' Each settings row is a name and value pair, matching the two-column layout of the
            ' settings table, whose template rows are cleared first.
            Records.Add(New Object() {"settings", New Object() {"Organization_Name", Collection.Organization_Name}})
            Records.Add(New Object() {"settings", New Object() {"Organization_ServerName", Collection.Organization_ServerName}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Password", Collection.Organization_Password}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Description", Collection.Organization_Description}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Phone1", Collection.Organization_Phone1}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Phone2", Collection.Organization_Phone2}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Fax", Collection.Organization_Fax}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Street1", Collection.Organization_Street1}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Street2", Collection.Organization_Street2}})
            Records.Add(New Object() {"settings", New Object() {"Organization_City", Collection.Organization_City}})
            Records.Add(New Object() {"settings", New Object() {"Organization_State", Collection.Organization_State}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Zip", Collection.Organization_Zip}})
            Records.Add(New Object() {"settings", New Object() {"Organization_Country", Collection.Organization_Country}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AutomationEnabled", Collection.Settings_AutomationEnabled}})
            Records.Add(New Object() {"settings", New Object() {"Settings_MinimizeToTrayStartup", Collection.Settings_MinimizeToTrayStartup}})
            Records.Add(New Object() {"settings", New Object() {"Settings_StartServerStartup", Collection.Settings_StartServerStartup}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AutoUpdateClientComputers", Collection.Settings_AutoUpdateClientComputers}})
            Records.Add(New Object() {"settings", New Object() {"Settings_DefaultTCPipPort", Collection.Settings_DefaultTCPipPort}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AuxiliarTCPipPort", Collection.Settings_AuxiliarTCPipPort}})
            Records.Add(New Object() {"settings", New Object() {"Settings_StartupSecurity", Collection.Settings_StartupSecurity}})
            Records.Add(New Object() {"settings", New Object() {"Settings_MaxLogEntries", Collection.Settings_MaxLogEntries}})
            Records.Add(New Object() {"settings", New Object() {"Settings_LockServer", Collection.Settings_LockServer}})
            ' Records the running application's version, not a value from the legacy file.
            Records.Add(New Object() {"settings", New Object() {"Settings_PlatformVersion", Application.ProductVersion}})
            ' The attachments management type is fixed to 1 for upgraded data. It goes together
            ' with the save path written next.
            Records.Add(New Object() {"settings", New Object() {"Settings_AttachmentsManagementType", 1}})
            ' Reading AttachmentsSavePath here creates that folder on disk if it is missing.
            Records.Add(New Object() {"settings", New Object() {"Settings_AttachmentsSavePath", AttachmentsSavePath}})
            Records.Add(New Object() {"settings", New Object() {"Settings_DefaultIncomingWorkOrder", Collection.Settings_DefaultIncomingWorkOrder}})
            Records.Add(New Object() {"settings", New Object() {"Settings_HideToTrayWhenMinimized", Collection.Settings_HideToTrayWhenMinimized}})
            Records.Add(New Object() {"settings", New Object() {"Settings_TipOfTheDay", Collection.Settings_TipOfTheDay}})
            Records.Add(New Object() {"settings", New Object() {"Settings_ClosureStatus", Collection.Settings_ClosureStatus}})
            Records.Add(New Object() {"settings", New Object() {"Settings_ForgottenPasswordNotificationEnabled", Collection.Settings_ForgottenPasswordNotificationEnabled}})
            Records.Add(New Object() {"settings", New Object() {"Settings_ForgottenPasswordNotificationSubject", Collection.Settings_ForgottenPasswordNotificationSubject}})
            Records.Add(New Object() {"settings", New Object() {"Settings_ForgottenPasswordNotificationBody", Collection.Settings_ForgottenPasswordNotificationBody}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AutomaticRequesterNotificationEnabled", Collection.Settings_AutomaticRequesterNotificationEnabled}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AutomaticRequesterNotificationSubject", Collection.Settings_AutomaticRequesterNotificationSubject}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AutomaticRequesterNotificationBody", Collection.Settings_AutomaticRequesterNotificationBody}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientNotifyDesktopClients", Collection.Settings_WebClientNotifyDesktopClients}})
            ' Web-client registration and pass-through defaults are fixed values rather than
            ' migrated ones.
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientDefaultRegistrationAccountType", "3"}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientDomainPassthroughAuthentication", False.ToString}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientTCPipPort", Collection.Settings_WebClientTCPipPort}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientAllowUsersToRegisterAccounts", Collection.Settings_WebClientAllowUsersToRegisterAccounts}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientAllowUsersModifyContactInformation", Collection.Settings_WebClientAllowUsersModifyContactInformation}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientAllowUsersViewWorkOrderDetails", Collection.Settings_WebClientAllowUsersViewWorkOrderDetails}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientAllowUsersEditWorkOrders", Collection.Settings_WebClientAllowUsersEditWorkOrders}})
            Records.Add(New Object() {"settings", New Object() {"settings_WebClientAllowTechsEditWorkOrders", Collection.settings_WebClientAllowTechsEditWorkOrders}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientAllowUsersTraverseFileSystem", Collection.Settings_WebClientAllowUsersTraverseFileSystem}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientHistoryScope", Collection.Settings_WebClientHistoryScope}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientShowHistoryLink", True.ToString}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientShowKnowledgeBaseLink", True.ToString}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientShowBulletinsLink", True.ToString}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientShowAccountSettingsLink", True.ToString}})
            Records.Add(New Object() {"settings", New Object() {"Settings_WebClientShowAboutLink", True.ToString}})
            Records.Add(New Object() {"settings", New Object() {"Settings_ClientEnableClientNotification", Collection.Settings_ClientEnableClientNotification}})
            ' The legacy OEN e-mail settings are stored under the new Settings_Email_ names.
            Records.Add(New Object() {"settings", New Object() {"Settings_Email_DispatchDelay", Collection.Settings_OEN_DispatchDelay}})
            Records.Add(New Object() {"settings", New Object() {"Settings_Email_SMTP", Collection.Settings_OEN_SMTP}})
            Records.Add(New Object() {"settings", New Object() {"Settings_Email_SMTP_Port", Collection.Settings_OEN_SMTP_Port}})
            Records.Add(New Object() {"settings", New Object() {"Settings_Email_Email", Collection.Settings_OEN_Email}})
            Records.Add(New Object() {"settings", New Object() {"Settings_SMTPAuthenticationEnable", Collection.Settings_SMTPAuthenticationEnable}})
            Records.Add(New Object() {"settings", New Object() {"Settings_SMTPAuthenticationUsername", Collection.Settings_SMTPAuthenticationUsername}})
            Records.Add(New Object() {"settings", New Object() {"Settings_SMTPAuthenticationPassword", Collection.Settings_SMTPAuthenticationPassword}})
            Records.Add(New Object() {"settings", New Object() {"Settings_SMTPSPA", Collection.Settings_SMTPSPA}})
            Records.Add(New Object() {"settings", New Object() {"Settings_FollowUp_Enable", Collection.Settings_FollowUp_Enable}})
            Records.Add(New Object() {"settings", New Object() {"Settings_FollowUp_Days", Collection.Settings_FollowUp_Days}})
            Records.Add(New Object() {"settings", New Object() {"Settings_FirstRun", Collection.Settings_FirstRun}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AutoBackupEnable", Collection.Settings_AutoBackupEnable}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AutoBackupMaxCount", Collection.Settings_AutoBackupMaxCount}})
            Records.Add(New Object() {"settings", New Object() {"Settings_AutoBackupPath", Collection.Settings_AutoBackupPath}})
            ' Flags the resulting data as freshly upgraded.
            Records.Add(New Object() {"settings", New Object() {"Settings_RecentlyUpgraded", True.ToString}})
        End If


        ' These two collections are filled in separate Try blocks. A failure in one leaves that
        ' collection partly filled and does not stop the other.
        Dim AutomationRules As New UpgradedMembers.RuleCollection
        Dim Notifications As New UpgradedMembers.NotificationCollection
        Try
            Dim fdTable As DataTable
            ' Reads the template's field definitions before BeginUpgrade adds the upgraded ones to
            ' this table. The upgraded definitions are gathered separately below.
            fdTable = CurrentDataSet.Tables("work_orders_fields_definitions")
            If fdTable IsNot Nothing Then
                'Start the upgrade process.
                'Retrieve a list of upgraded field definitions.
                Dim udfs As ArrayList = GenerateRecords_UserDefinedFieldsUpgrade(CurrentCollection, Nothing)

                'Retrieve a list of current definitions.
                Dim CurrentFieldDefinitions As New ArrayList
                For Each fdRow As DataRow In fdTable.Rows
                    Dim fdCurrent As Fields.FieldDefinition
                    ' Column 1 of a definition row holds the serialized definition, the same
                    ' layout GenerateRecords_UserDefinedFieldsUpgrade writes.
                    fdCurrent = dtFunctions.GetDeserializedClass(fdRow.Item(1).ToString, GetType(Fields.FieldDefinition))

                    'Add the current definitions to the list.
                    CurrentFieldDefinitions.Add(fdCurrent)
                Next

                'Add the new definitions to the list.
                For Each fdUpgraded As Fields.FieldDefinition In udfs
                    CurrentFieldDefinitions.Add(fdUpgraded)
                Next

                'Get the automation rules and generate upgraded automation rules beforehand.
                For Each Automation As Automation In Collection.Automations
                    Dim NewRule As New UpgradedMembers.Rule
                    NewRule.RuleName = Automation.AutomationName
                    NewRule.RuleStopProcess = Automation.AutomationStopProcess

                    For Each Condition As AutomationCondition In Automation.AutomationConditions
                        Dim NewCondition As New UpgradedMembers.RuleCondition
                        NewCondition.ConditionValue = Condition.ConditionValue
                        ' Conditions are matched to definitions by display name. If several
                        ' definitions share the name, the last one wins. With no match, the
                        ' condition is still added, with no definition and a default operator.
                        For Each Definition As Fields.FieldDefinition In CurrentFieldDefinitions
                            If Definition.Field_Name = Condition.ConditionField Then
                                NewCondition.ConditionFieldDefinition = Definition

                                ' Only these six legacy operators are translated. Any other leaves
                                ' ConditionOperator at its default value.
                                Select Case Condition.ConditionOperator
                                    Case TheAutomationOperator.IsEqualTo
                                        NewCondition.ConditionOperator = UpgradedMembers.ConditionOperatorType.EqualTo
                                    Case TheAutomationOperator.MoreThan
                                        NewCondition.ConditionOperator = UpgradedMembers.ConditionOperatorType.MoreThan
                                    Case TheAutomationOperator.LessThan
                                        NewCondition.ConditionOperator = UpgradedMembers.ConditionOperatorType.LessThan
                                    Case TheAutomationOperator.NewerThan
                                        NewCondition.ConditionOperator = UpgradedMembers.ConditionOperatorType.NewerThan
                                    Case TheAutomationOperator.OlderThan
                                        NewCondition.ConditionOperator = UpgradedMembers.ConditionOperatorType.OlderThan
                                    Case TheAutomationOperator.Contains
                                        NewCondition.ConditionOperator = UpgradedMembers.ConditionOperatorType.Contains

                                End Select
                            End If
                        Next
                        NewRule.RuleConditions.Add(NewCondition)
                    Next

                    'Add in the actions
                    For Each Action As AutomationAction In Automation.AutomationActions
                        Dim NewAction As New UpgradedMembers.RuleAction
                        ' Action types and values are copied unchanged into the upgraded action.
                        NewAction.ActionType = Action.ActionType
                        NewAction.ActionValueInformation = Action.ActionValueInformation
                        NewRule.RuleAction.Add(NewAction)
                    Next

                    'Add in the rule
                    AutomationRules.Add(NewRule)
                Next


            End If
        Catch ex As Exception

        End Try

        'Convert old settings into notifications.
        Try
            ' Each enabled legacy notification setting becomes one enabled Notification of the
            ' matching type. A setting that is off adds nothing.
            If Collection.Settings_AutomaticRequesterNotificationEnabled = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_AutomaticRequesterNotificationBody
                RequesterNotification.NotificationSubject = Collection.Settings_AutomaticRequesterNotificationSubject
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.WorkOrderCompletion
                Notifications.Add(RequesterNotification)
            End If
            If Collection.Settings_AutomaticTechnicianNotificationEnabled = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_AutomaticTechnicianNotificationBody
                RequesterNotification.NotificationSubject = Collection.Settings_AutomaticTechnicianNotificationSubject
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.WorkOrderAssignment
                Notifications.Add(RequesterNotification)
            End If
            If Collection.Settings_AutomaticTechnicianNotificationUpdate = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_AutomaticTechnicianNotificationUpdateBody
                RequesterNotification.NotificationSubject = Collection.Settings_AutomaticTechnicianNotificationUpdateSubject
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.WorkOrderUpdate
                Notifications.Add(RequesterNotification)
            End If
            If Collection.Settings_FollowUp_Enable = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_FollowUp_Body
                RequesterNotification.NotificationSubject = Collection.Settings_FollowUp_Summary
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.WorkOrderFollowUp
                Notifications.Add(RequesterNotification)
            End If
            If Collection.Settings_ForgottenPasswordNotificationEnabled = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_ForgottenPasswordNotificationBody
                RequesterNotification.NotificationSubject = Collection.Settings_ForgottenPasswordNotificationSubject
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.PasswordRecoveryNotification
                Notifications.Add(RequesterNotification)
            End If
            If Collection.Settings_NBN_Enable = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_NBN_Body
                RequesterNotification.NotificationSubject = Collection.Settings_NBN_Summary
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.BulletinNotification
                Notifications.Add(RequesterNotification)
            End If
            ' Only the first of the submission notification sets (Body1, Summary1, ContactList1)
            ' is carried over, including its recipient list.
            If Collection.Settings_NSN_Enable = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_NSN_Body1
                RequesterNotification.NotificationSubject = Collection.Settings_NSN_Summary1
                RequesterNotification.NotificationRecipients = Collection.Settings_NSN_ContactList1
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.WorkOrderSubmission
                Notifications.Add(RequesterNotification)
            End If
            ' Overdue notifications carry their contact list as recipients. The other types keep
            ' no recipients.
            If Collection.Settings_OWN_Enable = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_OWN_Body
                RequesterNotification.NotificationSubject = Collection.Settings_OWN_Summary
                RequesterNotification.NotificationRecipients = Collection.Settings_OWN_ContactList
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.WorkOrderOverdue
                Notifications.Add(RequesterNotification)
            End If
            If Collection.Settings_RRN_Enable = True Then
                Dim RequesterNotification As New UpgradedMembers.Notification
                RequesterNotification.NotificationEnabled = True
                RequesterNotification.NotificationBody = Collection.Settings_RRN_Body
                RequesterNotification.NotificationSubject = Collection.Settings_RRN_Summary
                RequesterNotification.NotificationType = UpgradedMembers.TheNotificationType.WorkOrderSubmissionReceipt
                Notifications.Add(RequesterNotification)
            End If
        Catch ex As Exception

        End Try

        ' The settings collection holds two entries in this order: the automation rules, then the
        ' notifications. Both are added even when empty.
        Dim Settings As New UpgradedMembers.SettingsCollection
        Dim IntialSetting As New UpgradedMembers.Setting
        IntialSetting.SettingName = "Automation_Rules"
        IntialSetting.SettingValue = AutomationRules

        Settings.Add(IntialSetting)

        Dim FirstSetting As New UpgradedMembers.Setting
        FirstSetting.SettingName = "Notifications"
        FirstSetting.SettingValue = Notifications
        Settings.Add(FirstSetting)

        ' The collection is serialized, then URL-encoded, and stored as one value under the name
        ' application_settings.
        Records.Add(New Object() {"settings", New Object() {"application_settings", HttpUtility.UrlEncode(dtFunctions.GetSerializedClass(Settings, Settings.GetType))}})

    End Sub


#Region "Knowledge Base"

    ''' <summary>
    ''' Adds one "knowledge_base" row and its FAQ rows, skipping an article whose text and ID pair
    ''' was seen before. Every article is placed under the \Knowledge Base path.
    ''' </summary>
    Public Sub Generate_KB_Record(ByVal KB As KnowledgeBaseArticle, ByVal Records As ArrayList)
        Try
            If DuplicateIdExists(KB.ToString, KB.Article_ID) Then Exit Sub
            ' The FAQ rows link to the article through this GUID.
            Dim KbGUID As String = Guid.NewGuid.ToString
            Dim RecordCollection As New ArrayList


            RecordCollection.Add(KB.Article_ID)
            RecordCollection.Add(KbGUID)
            RecordCollection.Add(KB.Article_Title)
            RecordCollection.Add(KB.Article_Category)
            RecordCollection.Add(KB.Article_Keywords)
            RecordCollection.Add(KB.Article_Description)
            RecordCollection.Add(KB.Article_Resolution)
            RecordCollection.Add(KB.Article_PublishedBy)
            RecordCollection.Add(FormatDate(KB.Article_PublishDate))
            RecordCollection.Add(FormatDate(Now))
            RecordCollection.Add(FormatDate(Now))
            RecordCollection.Add("")
            RecordCollection.Add("\Knowledge Base")

            'Write the parameters to the Records array
            Records.Add(New Object() {GenerateTableName(KB), RecordCollection.ToArray})

            'Upgrade the FAQs
            Generate_KB_FAQs_Record(KbGUID, KB, Records)

            'Update the user interface
            UpdateUpgradeData("kb", "Knowledge Base")
        Catch ex As Exception
            Try
                'Update the user interface
                UpdateUpgradeData(ex, "Error converting knowledge base article " & KB.Article_Title)
            Catch exa As Exception
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Writes one "knowledge_base_faqs" row per FAQ entry, using the entry's first two items after
    ''' the parent GUID. An entry with fewer items throws and ends the loop.
    ''' </summary>
    Public Sub Generate_KB_FAQs_Record(ByVal GUID As String, ByVal KB As KnowledgeBaseArticle, ByVal Records As ArrayList)
        Try
            For Each Faq As ArrayList In KB.Article_FAQs
                Dim RecordCollection As New ArrayList
                RecordCollection.Add(GUID)
                RecordCollection.Add(Faq(0))
                RecordCollection.Add(Faq(1))
                Records.Add(New Object() {"knowledge_base_faqs", RecordCollection.ToArray})
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Adds one "assets" row, skipping repeats by text and ID. The many hardware and system columns
    ''' are written in the template's order; assets made from legacy equipment leave most of them
    ''' unset.
    ''' </summary>
    Public Sub Generate_Asset_Record(ByVal Asset As Asset, ByVal Records As ArrayList)
        Try
            If DuplicateIdExists(Asset.ToString, Asset.Asset_ID) Then Exit Sub

            Dim RecordCollection As New ArrayList

            'Add the asset's ID.
            RecordCollection.Add(Asset.Asset_ID)

            'Add in GUID
            RecordCollection.Add(Guid.NewGuid.ToString)

            'Add in the asset's name.
            RecordCollection.Add(Asset.Asset_Name)

            'Add in asset product.
            RecordCollection.Add(Asset.Asset_Product)

            'Add in asset vendor.
            RecordCollection.Add(Asset.Asset_Vendor)

            'Add in manufacturer.
            RecordCollection.Add(Asset.Asset_Manufacturer)

            'Add in SerialNo.
            RecordCollection.Add(Asset.Asset_SerialNo)

            'Add in BarCode.
            RecordCollection.Add(Asset.Asset_BarCode)

            'Add in Cost.
            RecordCollection.Add(Asset.Asset_Cost)

            'Add in Allocated To.
            RecordCollection.Add(Asset.Asset_AllocatedTo)

            'Add in Allocated Type.
            RecordCollection.Add(Asset.Asset_AllocatedType)

            'Add in the Date Acquired.
            RecordCollection.Add(FormatDate(Asset.Asset_DateAcquired))

            'Add in Comments.
            RecordCollection.Add(Asset.Asset_Comments)

            'Add in Part No.
            RecordCollection.Add(Asset.Asset_PartNo)

            'Add in Support Information.
            RecordCollection.Add(Asset.Asset_Support)

            'Add in Warranty Conditions.
            RecordCollection.Add(Asset.Asset_Warranty)

            'Add in the primary owner.
            RecordCollection.Add(Asset.Asset_PrimaryOwner)

            'Add in primary owner's contact information.
            RecordCollection.Add(Asset.Asset_PrimaryOwnerContactInformation)

            'Add in asset computer name.
            RecordCollection.Add(Asset.Asset_ComputerName)

            'Add on computer domain.
            RecordCollection.Add(Asset.Asset_Domain)

            'Add on monitor.
            RecordCollection.Add(Asset.Asset_Monitor)

            'Add on model.
            RecordCollection.Add(Asset.Asset_Model)

            'Add on type.
            RecordCollection.Add(Asset.Asset_Type)

            'Add on bios.
            RecordCollection.Add(Asset.Asset_Bios)

            'Add in the computer's manufacturer.
            RecordCollection.Add(Asset.Asset_ComputerManufacturer)

            'Add in the amount of physical memory avaliable.
            RecordCollection.Add(Asset.Asset_PhysicalMemoryTotal)

            'Add in the amount of physical memory free.
            RecordCollection.Add(Asset.Asset_PhysicalMemoryFree)

            'Add in the amount of virtual memory avaliable.
            RecordCollection.Add(Asset.Asset_VirtualMemoryTotal)

            'Add in the amount of virtual memory free.
            RecordCollection.Add(Asset.Asset_VirtualMemoryFree)

            'Add in the size of the page file
            RecordCollection.Add(Asset.Asset_PageFileSize)

            'Add in the video card name.
            RecordCollection.Add(Asset.Asset_VideoCardName)

            'Add in video card memory.
            RecordCollection.Add(Asset.Asset_VideoCardMemory)

            'Add in Video card video processor.
            RecordCollection.Add(Asset.Asset_VideoCardProcessor)

            'Add in Mouse information,
            RecordCollection.Add(Asset.Asset_Mouse)

            'Add in Keyboard information,
            RecordCollection.Add(Asset.Asset_Keyboard)

            'Add in the operating system name.
            RecordCollection.Add(Asset.Asset_OperatingSystemName)

            'Add in asset OperatingSystemVersion
            RecordCollection.Add(Asset.Asset_OperatingSystemVersion)

            'Add in OperatingSystemManufacturer
            RecordCollection.Add(Asset.Asset_OperatingSystemManufacturer)

            'Add in OperatingSystemWindowsDirectory
            RecordCollection.Add(Asset.Asset_OperatingSystemWindowsDirectory)

            'Add in OperatingSystemLocal
            RecordCollection.Add(Asset.Asset_OperatingSystemLocal)

            'Add in SoundDevice
            RecordCollection.Add(Asset.Asset_SoundDevice)

            'Add in network information.
            RecordCollection.Add(Asset.Asset_MapToIP)
            ' Network mapping and the keep-up-to-date flag come straight from the asset.
            RecordCollection.Add(Asset.Asset_KeepUpToDate)

            'Add in the Asset_DateCreated
            RecordCollection.Add(FormatDate(Now))

            'Add in the Asset_DateModified
            RecordCollection.Add(FormatDate(Now))

            'Add in the Asset_History
            RecordCollection.Add(Asset.Asset_History)

            'Add in the Asset_Path
            RecordCollection.Add("\Assets")

            ' Every asset is placed under the \Assets path set above, whatever folder it came
            ' from.
            Records.Add(New Object() {GenerateTableName(Asset), RecordCollection.ToArray})

            'Update the user interface
            UpdateUpgradeData("assets", "Assets")
        Catch ex As Exception
            Try
                'Update the user interface
                UpdateUpgradeData(ex, "Error converting asset " & Asset.Asset_Name)
            Catch exa As Exception
            End Try
        End Try
    End Sub
#End Region

#Region "User Interface"
    ''' <summary>
    ''' The worker-side entry for progress lines. An empty Data is ignored; otherwise the call
    ''' blocks until UpdateUpgradeData_Invoke has run on the UI thread.
    ''' </summary>
    Public Sub UpdateUpgradeData(ByVal Tag As Object, ByVal Data As String)
        If Not Data = "" Then
            Me.Invoke(New UpdateUpgradeData_Delegate(AddressOf UpdateUpgradeData_Invoke), New Object() {Tag, Data})
        End If
    End Sub
    ''' <summary>
    ''' Adds or updates one progress line per tag. Column 1 shows the count and column 2 holds it as
    ''' text. A repeated tag raises the count, so a third "users" call shows "3 Item(s)", and the
    ''' label is replaced with the latest Data.
    ''' </summary>
    Public Sub UpdateUpgradeData_Invoke(ByVal Tag As Object, ByVal Data As String)
        Dim Item As New ListViewItem
        For Each ThisItem As ListViewItem In lstUpgradeData.Items
            ' Shared.Equals compares values for strings but references for exceptions. Each
            ' reported error therefore gets its own line.
            If Equals(ThisItem.Tag, Tag) Then
                ' The hidden count is read back from text through an implicit conversion to
                ' Integer.
                Dim ExistingCount As Integer = ThisItem.SubItems(2).Text
                ThisItem.Text = Data
                ThisItem.SubItems(2).Text = ExistingCount + 1
                ThisItem.SubItems(1).Text = ThisItem.SubItems(2).Text.ToString & " Item(s)"
                Exit Sub
            End If
        Next
        ' A new line starts at one, with "1 Item" shown and 1 stored as the count.
        Item.Tag = Tag
        Item.Text = Data
        Item.SubItems.Add("1 Item")
        Item.SubItems.Add(1)
        lstUpgradeData.Items.Add(Item)
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Starts the upgrade only when CurrentUpgradePath names an existing file. Otherwise a warning
    ''' is shown and the form stays open with no work running.
    ''' </summary>
    Private Sub UpgradeWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set form location
        dtFunctions.SetFormLocation(Me)

        'Validate data file path
        If System.IO.File.Exists(CurrentUpgradePath) = True Then
            ' The upgrade runs off the UI thread, which is why its UI calls go through Invoke.
            CurrentThread = New Thread(New ThreadStart(AddressOf BeginUpgrade))
            CurrentThread.Start()
        Else
            MessageBox.Show("Please specify a valid data file path to upgrade.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Aborts the worker if it is still running or waiting in Invoke. BeginUpgrade clears
    ''' CurrentThread before its own Application.Exit, so a normal finish is not aborted.
    ''' </summary>
    Private Sub UpgradeWizard_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If CurrentThread IsNot Nothing Then
            CurrentThread.Abort()
            CurrentThread = Nothing
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region


#Region "Formatting"
    ''' <summary>
    ''' Returns "" for Nothing or an empty string; VB treats both as equal here. Text longer than
    ''' MaxLength is cut to its first MaxLength - 1 characters, so 300 characters with 255 give 254,
    ''' while exactly 255 stays unchanged.
    ''' </summary>
    Public Function Format(ByVal Text As String, ByVal MaxLength As Integer) As String
        Try
            If Not Text = Nothing Then
                If Text.Length > MaxLength Then
                    Return Text.Substring(0, MaxLength - 1)
                Else
                    Return Text
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Changes the array in place and returns it. Empty strings become Nothing, and an element that
    ''' cannot be checked is set to Nothing. Other values pass through unchanged.
    ''' </summary>
    Public Function FormatValues(ByVal Record As Object()) As Object()
        Try
            For iCount As Integer = 0 To Record.Length - 1
                Try
                    If TypeOf (Record(iCount)) Is String Then
                        If Record(iCount) = "" Then Record(iCount) = Nothing
                    End If
                Catch ex As Exception
                    Record(iCount) = Nothing
                End Try
            Next
            Return Record
        Catch ex As Exception
            Return Record
        End Try
    End Function
    ''' <summary>
    ''' Returns the value unchanged; every date column in the generators passes through here.
    ''' </summary>
    Public Function FormatDate(ByVal Value As Object) As Object
        Try
            Return Value
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Encodes long text with dtFunctions.EncodeString. On any exception the original text is
    ''' returned, so the column is still filled.
    ''' </summary>
    Public Function FormatLargeText(ByVal Text As String) As String
        Try
            Return dtFunctions.EncodeString(Text)
        Catch ex As Exception
            Return Text
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Scans every record collected so far for one in TableName whose second value equals GUID.
    ''' Work order rows keep their GUID at index 1, so this finds the parent row added just before.
    ''' A record that cannot be read is skipped.
    ''' </summary>
    Public Function ParentRecordExists(ByVal GUID As String, ByVal TableName As String, ByVal Records As ArrayList) As Boolean
        For Each Record() As Object In Records
            Try
                Dim RecordTable As String = Record(0).ToString
                Dim RecordData As Object() = CType(Record(1), Object())
                ' For a work order row {WoId, GUID, summary, ...}, element 1 is the GUID compared
                ' here.
                If RecordTable = TableName AndAlso RecordData(1) = GUID Then
                    Return True
                End If
            Catch ex As Exception
            End Try
        Next
        Return False
    End Function
End Class
