' Runs a multi-step wizard that imports work orders, users, companies, assets or knowledge base
' articles from a CSV file, a database, a domain controller or a work order archive. Every
' assignment to CurrentStep marshals RenderStep onto the UI thread. RenderStep handles the first
' two steps and the finish page itself and passes later steps to the RenderStep_ routine for the
' checked source. A failure moves back by decrementing CurrentStep, which re-renders the earlier
' step at once. The rows to import end up in CurrentItemsToBeImported, and for database and CSV
' sources the column mapping built from them drives GenerateObjectParent. Folder loading and the
' import itself run on a worker thread kept in varCurrentThread, with folder results pushed back
' through Invoke.
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.Services.Description
Imports System.CodeDom
Imports System.CodeDom.Compiler
Imports Microsoft.CSharp
Imports System.IO.Compression
Imports System.Data.Sql
Imports FendeTix.DranoTro.Components

Partial Public Class frmImport
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlImportExport As DraderelPanel
    ''' <summary>
    ''' The selected index here sets the object type in three places: 0 work order, 1 user, 2
    ''' company, 3 asset, 4 knowledge base.
    ''' </summary>
    Friend WithEvents lstImportOptions As MagnoListBox
    Friend WithEvents pnlImportPath As DraderelPanel
    Friend WithEvents pnlImportType As DraderelPanel
    ''' <summary>
    ''' The four source radio buttons are tested in a fixed order (CSV, database, domain controller,
    ''' archive) by RenderStep and GenerateMappedFields, so the first checked one wins.
    ''' </summary>
    Friend WithEvents chkImportDomainController As System.Windows.Forms.RadioButton
    Friend WithEvents chkImportDatabase As System.Windows.Forms.RadioButton
    Friend WithEvents chkImportCSV As System.Windows.Forms.RadioButton
    Friend WithEvents lblDomainControllerDescription As System.Windows.Forms.Label

    ''' <summary>
    ''' Nothing until RenderDatabaseTables connects; once set, later visits to the table step reuse
    ''' the connection and the table list.
    ''' </summary>
    Dim varDatabaseInterface As DatabaseInterface

    ''' <summary>
    ''' Written by the CurrentObjectImportType setter, but that property's getter does not read it.
    ''' </summary>
    Dim varCurrentObjectImportType As TheObjectType

    ''' <summary>
    ''' Holds either the folder loading thread or the import thread; the folder thread clears it
    ''' when done.
    ''' </summary>
    Dim varCurrentThread As Threading.Thread

    ''' <summary>
    ''' The setter also relabels the cancel button, showing Cancel while an import runs and Close
    ''' otherwise.
    ''' </summary>
    Property CurrentIsImporting As Boolean
        Get
            Return varCurrentIsImporting
        End Get
        Set(value As Boolean)
            varCurrentIsImporting = value

            If value = False Then
                'We are not importing
                btnCancel.Text = "&Close"
            ElseIf value = True Then
                'We are now importing
                btnCancel.Text = "&Cancel"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every set, including the "-= 1" used to back out of a failed step, re-renders through
    ''' RenderStep. Control.Invoke runs synchronously even when called from the UI thread, so the
    ''' new step is drawn before the setter returns.
    ''' </summary>
    Property CurrentStep As TheCurrentStep
        Get
            Return varCurrentStep
        End Get
        Set(value As TheCurrentStep)
            varCurrentStep = value

            'Render the step on the UI thread
            Me.Invoke(New delRenderStep(AddressOf RenderStep))
        End Set
    End Property

    ''' <summary>
    ''' The value comes from lstImportOptions.SelectedIndex each time it is read. An index outside 0
    ''' to 4 falls off the Select and returns the enum's default value.
    ''' </summary>
    Property CurrentObjectImportType As TheObjectType
        Get
            Select Case Me.lstImportOptions.SelectedIndex
                Case 0
                    Return TheObjectType.WorkOrder
                Case 1
                    Return TheObjectType.User
                Case 2
                    Return TheObjectType.Company
                Case 3
                    Return TheObjectType.Asset
                Case 4
                    Return TheObjectType.KnowledgeBase
            End Select
        End Get

        Set(value As TheObjectType)
            varCurrentObjectImportType = value
        End Set
    End Property

    ''' <summary>
    ''' GetFolders_Thread calls this service with CurrentUsername and CurrentPassword to fetch the
    ''' destination folder tree.
    ''' </summary>
    Property CurrentWebService As DranoTro.Components.Services.Server.ServerComponentService
        Get
            Return varCurrentWebService
        End Get
        Set(value As DranoTro.Components.Services.Server.ServerComponentService)
            varCurrentWebService = value
        End Set
    End Property


    ''' <summary>
    ''' Late-bound on purpose: it holds the table read for database and CSV sources, the archive's
    ''' data, or the directory services interface from the connection dialog.
    ''' </summary>
    Property CurrentItemsToBeImported As Object
        Get
            Return varCurrentItemsToBeImported
        End Get
        Set(value As Object)
            varCurrentItemsToBeImported = value
        End Set
    End Property

    Property CurrentUsername As String
        Get
            Return varCurrentUsername
        End Get
        Set(value As String)
            varCurrentUsername = value
        End Set
    End Property

    Property CurrentPassword As String
        Get
            Return varCurrentPassword
        End Get
        Set(value As String)
            varCurrentPassword = value
        End Set
    End Property

    ''' <summary>
    ''' RenderStep reads Count on the finish step, so this must be set before that step is shown;
    ''' each entry is encoded before it is listed.
    ''' </summary>
    Property CurrentErrors As System.Collections.ArrayList
        Get
            Return varCurrentErrors
        End Get
        Set(value As System.Collections.ArrayList)
            varCurrentErrors = value
        End Set
    End Property

    ''' <summary>
    ''' The tree is cleared and fetched again from the server on each visit to the folder step. Next
    ''' stays disabled and the loading panel stays up until GenerateFolders runs.
    ''' </summary>
    Sub GetFolders()

        'Disable the next button
        btnNext.Enabled = False

        'Show the folder retrieval panel
        pnlHide.Visible = True


        lstFolders.Nodes.Clear()

        varCurrentThread = New Threading.Thread(AddressOf GetFolders_Thread)
        varCurrentThread.Start()
    End Sub

    Sub GetFolders_Thread()


        Threading.Thread.Sleep(250)

        ' Stays Nothing if the web service throws, which GenerateFolders reports as a failure and
        ' answers by stepping back.
        Dim FolderCollection()
        Try
            FolderCollection = CurrentWebService.Folders_GetFolderTreeView(CurrentUsername, CurrentPassword, False)
        Catch ex As Exception
            Exit Try
        End Try

        'Generate folders on UI thread
        Me.Invoke(New GenerateFolders_Delegate(AddressOf GenerateFolders), FolderCollection, lstFolders.Nodes)

        ' Invoke returns only after GenerateFolders has finished on the UI thread, so the
        ' reference is cleared after the tree is shown or the step reverted.
        varCurrentThread = Nothing
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke. It builds the tree, preselects "\Work Orders" if that
    ''' path exists, otherwise the first root node, then hides the loading panel.
    ''' </summary>
    Sub GenerateFolders(FolderCollection() As Object, Collection As TreeNodeCollection)
        If FolderCollection IsNot Nothing Then
            'Generate folders
            RenderFolders(FolderCollection, Collection)

            'Find the default folder
            Dim varFolder As TreeNode = dtFunctions.GetTreeNodeByPath("\Work Orders", lstFolders.Nodes)

            ' With an empty tree varFolder stays Nothing, so nothing is selected or expanded.
            If varFolder Is Nothing Then
                If lstFolders.Nodes.Count > 0 Then
                    varFolder = lstFolders.Nodes(0)
                End If
            End If

            'Select the default folder
            lstFolders.SelectedNode = varFolder

            'Expand the default folder, if found
            If varFolder IsNot Nothing Then
                varFolder.Expand()
            End If

            'Hide the loading throbber
            pnlHide.Visible = False

            lstFolders.Enabled = True
        Else
            MessageBox.Show("Due to an unspecified error, the folder structure could not be retrieved.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returns to the step before the folder selection, which RenderStep draws again
            ' immediately.
            Me.CurrentStep -= 1
        End If
    End Sub

    ''' <summary>
    ''' Recurses depth-first. Each folder entry is an object array whose element 0 is the display
    ''' name and element 3 the child array; Nothing entries are skipped, and the whole array is kept
    ''' in the node's Tag.
    ''' </summary>
    Sub RenderFolders(FolderCollection() As Object, Collection As TreeNodeCollection)
        If FolderCollection IsNot Nothing Then
            For Each sObject() As Object In FolderCollection
                If Not sObject Is Nothing Then

                    Dim sTreeNode As New TreeNode

                    sTreeNode.Text = sObject(0)
                    sTreeNode.Tag = sObject

                    'Render child nodes
                    RenderFolders(sObject(3), sTreeNode.Nodes)

                    'Add the new treenode to the above collection
                    Collection.Add(sTreeNode)

                    ' Each folder node, at any depth, gets image 5 for both normal and selected
                    ' states.
                    sTreeNode.SelectedImageIndex = 5
                    sTreeNode.ImageIndex = 5
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Shows the panel for CurrentStep and sets the navigation buttons. The first, second and
    ''' finish steps are the same for every source; all others go to the routine for the checked
    ''' source.
    ''' </summary>
    Sub RenderStep()
        Cursor.Current = Cursors.WaitCursor

        Select Case Me.CurrentStep
            Case TheCurrentStep.First
                pnlImportExport.BringToFront()

                'Configure
                btnBack.Enabled = False
                ' Next stays disabled until an object type is chosen.
                btnNext.Enabled = (Me.lstImportOptions.SelectedItems.Count > 0)

            Case TheCurrentStep.Second
                'Show the source option panel
                pnlImportType.BringToFront()

                'Configure
                btnBack.Enabled = True
                btnNext.Enabled = True

                'Make active directory import available if import is users
                Me.chkImportDomainController.Enabled = (Me.lstImportOptions.SelectedIndex = 1)
                Me.lblDomainControllerDescription.Enabled = (Me.lstImportOptions.SelectedIndex = 1)


                'Make archive import available if import is work orders
                Me.chkWorkOrderArchive.Enabled = (Me.lstImportOptions.SelectedIndex = 0)
                Me.lblWorkOrderArchiveInfo.Enabled = (Me.lstImportOptions.SelectedIndex = 0)

            Case TheCurrentStep.Finish
                'If we are supposed to show errors, show them
                If Me.CurrentErrors.Count > 0 Then
                    'Show errors
                    For Each sError As String In Me.CurrentErrors
                        ' Each error string is passed through dtFunctions.EncodeString before it
                        ' is added to the list.
                        Me.lstErrors.Items.Add(dtFunctions.EncodeString(sError))
                    Next

                    'Show the error listbox
                    Me.lstErrors.Visible = True

                    Me.pnlFinish.BringToFront()
                Else
                    'Don't show errors
                    Me.lstErrors.Visible = False

                    'Just show the finish panel
                    Me.pnlFinish.BringToFront()
                End If

                ' The cancel button becomes the way to close the wizard at the end.
                btnCancel.Text = "&Finish"
            ' Third and later steps depend on the source. Only the first checked radio, in this
            ' order, is rendered.
            Case Else
                'Render step depending on the import source
                If Me.chkImportCSV.Checked = True Then
                    RenderStep_CSV()
                ElseIf Me.chkImportDatabase.Checked = True Then
                    RenderStep_Database()
                ElseIf chkImportDomainController.Checked = True Then
                    RenderStep_ActiveDirectory()
                ElseIf chkWorkOrderArchive.Checked = True Then
                    RenderStep_WorkOrderArchives()
                End If
        End Select

        ' Lets pending paint messages run so the new panel appears before the wait cursor is
        ' reset.
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The archive path runs: third step file path, fourth destination folder, fifth import.
    ''' </summary>
    Sub RenderStep_WorkOrderArchives()

        Select Me.CurrentStep
            ' Next is enabled only when txtPath names an existing file at the time the step is
            ' drawn.
            Case TheCurrentStep.Third
                'Show the source path panel
                pnlImportPath.BringToFront()

                'Configure
                btnNext.Enabled = File.Exists(Me.txtPath.Text)
            Case TheCurrentStep.Fourth
                'Show the import destination
                pnlImportFolder.BringToFront()

                'Draw the folders

                GetFolders()
            Case TheCurrentStep.Fifth
                BeginImport_WorkOrderArchive()
        End Select
    End Sub


    Sub RenderStep_CSV()
        Select Me.CurrentStep
            ' CSV path: third step file, fourth field mapping. Work orders then choose a folder at
            ' the fifth step and import at the sixth; other types import at the fifth.
            Case TheCurrentStep.Third
                'Show the source path panel
                pnlImportPath.BringToFront()

                'Configure
                btnNext.Enabled = File.Exists(Me.txtPath.Text)
            Case TheCurrentStep.Fourth
                'Show the importer
                RenderFieldMappingInformation()
            Case TheCurrentStep.Fifth
                If CurrentObjectImportType = TheObjectType.WorkOrder Then
                    'Show the import destination
                    pnlImportFolder.BringToFront()
                    GetFolders()
                Else
                    BeginImport_CSV()
                End If
            Case TheCurrentStep.Sixth
                If CurrentObjectImportType = TheObjectType.WorkOrder Then
                    BeginImport_CSV()
                End If

        End Select
    End Sub

    Sub RenderStep_Database()
        Select Me.CurrentStep
            Case TheCurrentStep.Third
                'Show the source path panel
                pnlImportPath.BringToFront()

                'Configure
                btnNext.Enabled = File.Exists(Me.txtPath.Text)
            ' The table list is loaded only on the first visit; a cancelled login or a connection
            ' error returns False and the wizard falls back to the path step.
            Case TheCurrentStep.Fourth
                'Render database tables

                If RenderDatabaseTables() = True Then
                    'Show the DB table selector
                    btnNext.Enabled = (Me.lstTables.SelectedItems.Count > 0)

                    pnlImportTable.BringToFront()
                Else
                    Me.CurrentStep -= 1
                End If
            Case TheCurrentStep.Fifth
                ' Database path: the mapping step needs a selected table, and work orders take one
                ' extra step for the destination folder, as in the CSV path.
                If Me.chkImportDatabase.Checked = True And Me.lstTables.SelectedItems.Count > 0 Then
                    'Show the importer
                    RenderFieldMappingInformation()
                End If
            Case TheCurrentStep.Sixth
                If CurrentObjectImportType = TheObjectType.WorkOrder Then
                    'Show the import destination
                    pnlImportFolder.BringToFront()
                    GetFolders()
                Else
                    BeginImport_Database()
                End If
            Case TheCurrentStep.Seventh
                If CurrentObjectImportType = TheObjectType.WorkOrder Then
                    BeginImport_Database()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Domain controller path: third step connection settings, fourth import. The fifth step has no
    ''' action here.
    ''' </summary>
    Sub RenderStep_ActiveDirectory()
        Select Me.CurrentStep
            Case TheCurrentStep.Third
                'Show the AD settings
                pnlDomainControllerSettings.BringToFront()

                'Enable the next button
                btnNext.Enabled = True
            Case TheCurrentStep.Fourth
                BeginImport_ActiveDirectory()
            Case TheCurrentStep.Fifth

        End Select
    End Sub


    ''' <summary>
    ''' Builds the source and destination lists for column mapping. It loads the source only while
    ''' CurrentItemsToBeImported is Nothing; on later visits it just shows the existing mapping
    ''' panel, keeping any mapping made.
    ''' </summary>
    Sub RenderFieldMappingInformation()
        ' A source that loaded once is not reread even if the path or table changes, unless a
        ' failure below has reset it to Nothing.
        If CurrentItemsToBeImported Is Nothing Then
            CurrentItemsToBeImported = GenerateTableFromDataSource()

            If CurrentItemsToBeImported IsNot Nothing Then
                'Updating
                Me.lstSourceFields.Items.Clear()
                Me.lstDestination.Items.Clear()

                Dim sFirstRecord As DatabaseRecord

                Try
                    'Retrieve first record
                    sFirstRecord = CurrentItemsToBeImported.Record(0)

                    If sFirstRecord IsNot Nothing Then
                        ' Source column names come from the first record only, and each list item
                        ' keeps its DatabaseField in Tag.
                        For Each sField As DatabaseField In sFirstRecord
                            Dim sItem As New ListViewItem
                            sItem.Text = sField.Name

                            sItem.Tag = sField

                            Me.lstSourceFields.Items.Add(sItem)
                        Next


                        'Determine the object type to be imported
                        'and import its fields into the mapping list
                        Dim sFields() As String

                        ' The same index-to-type table as the CurrentObjectImportType getter,
                        ' paired with that type's importable field names.
                        Select Case lstImportOptions.SelectedIndex
                            Case 0
                                CurrentObjectImportType = TheObjectType.WorkOrder
                                sFields = WorkOrder.GenerateFieldList(Fields.FieldQueryPolicy.Import)
                            Case 1
                                CurrentObjectImportType = TheObjectType.User
                                sFields = FieldManagement.Field_GetFieldNameList(Fields.FieldQueryPolicy.Import, TheObjectType.User)
                            Case 2
                                CurrentObjectImportType = TheObjectType.Company
                                sFields = FieldManagement.Field_GetFieldNameList(Fields.FieldQueryPolicy.Import, TheObjectType.Company)
                            Case 3
                                CurrentObjectImportType = TheObjectType.Asset
                                sFields = FieldManagement.Field_GetFieldNameList(Fields.FieldQueryPolicy.Import, TheObjectType.Asset)
                            Case 4
                                CurrentObjectImportType = TheObjectType.KnowledgeBase
                                sFields = FieldManagement.Field_GetFieldNameList(Fields.FieldQueryPolicy.Import, TheObjectType.KnowledgeBase)
                        End Select


                        For Each sField As String In sFields
                            Dim sItem As New ListViewItem
                            sItem.Text = sField

                            ' Column 1 holds the source field mapped to this destination; it
                            ' starts blank and GenerateMappedFields_DatabaseCSV reads it back.
                            sItem.SubItems.Add("")

                            Me.lstDestination.Items.Add(sItem)
                        Next

                    Else
                        'Fail
                        MessageBox.Show("The source data could not be opened.  Please ensure that no other applications are currently accessing it.", Application.ProductName, MessageBoxButtons.OK)
                        ' The source is read again on the next visit, and the step shown stays the
                        ' previous one.
                        CurrentItemsToBeImported = Nothing
                        Me.CurrentStep -= 1
                        Return
                    End If

                Catch ex As Exception
                    'Fail
                    MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Clearing the cache makes the next visit read the source again, for example
                    ' after an empty table makes Record(0) throw.
                    CurrentItemsToBeImported = Nothing
                    Me.CurrentStep -= 1
                    Return
                End Try

                Me.pnlFieldMapping.BringToFront()
            Else
                'Return to previous step
                Me.CurrentStep -= 1
            End If
        Else
            ' The cached source is kept, so mappings made on an earlier visit stay in place.
            Me.pnlFieldMapping.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a table list is available. A connection is opened only when none exists;
    ''' on Cancel or an exception it is reset to Nothing, so the next visit asks for credentials
    ''' again.
    ''' </summary>
    Function RenderDatabaseTables() As Boolean

        If varDatabaseInterface Is Nothing Then
            varDatabaseInterface = New DatabaseInterface

            If chkImportDatabase.Checked Then
                'We are importing from a database

                varDatabaseInterface = New DatabaseInterface
                Dim Tables() As Object
                Dim Child As String

                Try
                    'Get the username and password
                    Dim sForm As New frmImportAuthentication

                    Select Case sForm.ShowDialog()
                        Case DialogResult.OK
                            Application.DoEvents()
                            Cursor.Current = Cursors.WaitCursor

                            'Open a connection to the database

                            If sForm.chkPassword.Checked = True Then
                                ' The typed credentials are used only when the password option is
                                ' ticked; otherwise "admin" with an empty password is passed.
                                varDatabaseInterface.OpenConnection(txtPath.Text, sForm.txtUsername.Text, sForm.txtPassword.Text)
                            Else
                                varDatabaseInterface.OpenConnection(txtPath.Text, "admin", "")
                            End If


                            'Get the list of tables in the current database
                            Tables = varDatabaseInterface.GetTableNames

                            'Add the list of tables to the UI
                            Me.lstTables.Items.Clear()

                            ' Each table name is listed with image 0; lstTables is cleared first,
                            ' so reconnecting does not duplicate entries.
                            For Each Child In Tables
                                lstTables.Items.Add(Child, 0)
                            Next

                            Cursor.Current = Cursors.Default
                            Return True
                        Case DialogResult.Cancel
                            varDatabaseInterface = Nothing
                            Return False
                    End Select


                Catch ex As Exception
                    varDatabaseInterface = Nothing

                    MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False

                End Try
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns "name|message", where the name field depends on the import type. For example, a user
    ''' whose User_Name is "jdoe" yields "jdoe|" followed by the ErrorGenerator text. Other types
    ''' return Nothing.
    ''' </summary>
    Function GenerateError(ObjectParent As ObjectParent, RequestResponse As TheRequestResponse) As String
        Select Case CurrentObjectImportType
            Case TheObjectType.User
                Return DirectCast(ObjectParent, User).User_Name & "|" & dtFunctions.ErrorGenerator(RequestResponse)
            Case TheObjectType.Company
                Return DirectCast(ObjectParent, Company).Company_Name & "|" & dtFunctions.ErrorGenerator(RequestResponse)
            Case TheObjectType.KnowledgeBase
                Return DirectCast(ObjectParent, KnowledgeBaseArticle).Article_Title & "|" & dtFunctions.ErrorGenerator(RequestResponse)
            Case TheObjectType.Asset
                Return DirectCast(ObjectParent, Asset).Asset_Name & "|" & dtFunctions.ErrorGenerator(RequestResponse)
            Case TheObjectType.WorkOrder
                Return DirectCast(ObjectParent, WorkOrder).WoSummary & "|" & dtFunctions.ErrorGenerator(RequestResponse)
        End Select
    End Function

    ''' <summary>
    ''' Creates an empty object of the current import type and fills it by mapping: for each
    ''' MappedField, the record column named by MappedFieldValue is formatted and written to the
    ''' property named by MappedFieldName.
    ''' </summary>
    Function GenerateObjectParent(Record As DatabaseRecord) As ObjectParent
        Dim sObject
        Select Case CurrentObjectImportType

            Case TheObjectType.User
                sObject = New User
                ' Imported users start with the wizard's default password and user type, and a
                ' mapped column can then overwrite either.
                sObject.User_Password = varCurrentDefaultPassword
                sObject.User_Type = varCurrentDefaultUserType
            Case TheObjectType.Company
                sObject = New Company
            Case TheObjectType.KnowledgeBase
                sObject = New KnowledgeBaseArticle
            Case TheObjectType.Asset
                sObject = New Asset
            Case TheObjectType.WorkOrder
                sObject = New WorkOrder
        End Select

        'Map each field of the object to the objectparent
        For Each sMapping As MappedField In GenerateMappedFields()
            Try
                ' A column missing from the record is skipped and leaves the object's default.
                If Not Record(sMapping.MappedFieldValue) Is Nothing Then
                    sObject.SetValue(sMapping.MappedFieldName, FormatProperty(Record(sMapping.MappedFieldValue).Value))
                End If
            Catch ex As Exception
                ' A value SetValue rejects is dropped for that field only, so the rest of the
                ' record is still imported.
                Continue For
            End Try
        Next


        Return sObject
    End Function

    ''' <summary>
    ''' Fixed directory attribute mapping; destination field name first, directory attribute second,
    ''' matching how GenerateObjectParent looks up the record.
    ''' </summary>
    Function GenerateMappedFields_DirectoryServices() As MappedFieldCollection
        Dim varCollection As New MappedFieldCollection

        ' 0 takes the username from cn, 1 from sAMAccountName. Any other value adds no username
        ' mapping.
        Select Case varCurrentDefaultUsernameImportType
            Case 0
                varCollection.Add(New MappedField("Username", "cn"))
            Case 1
                varCollection.Add(New MappedField("Username", "sAMAccountName"))
        End Select

        varCollection.Add(New MappedField("First Name", "givenName"))
        varCollection.Add(New MappedField("Last Name", "sn"))
        varCollection.Add(New MappedField("Phone", "telephoneNumber"))
        varCollection.Add(New MappedField("Email", "mail"))
        varCollection.Add(New MappedField("Department", "department"))
        varCollection.Add(New MappedField("Location", "physicalDeliveryOfficeName"))
        varCollection.Add(New MappedField("Comments", "description"))
        varCollection.Add(New MappedField("Company", "company"))

        Return varCollection
    End Function

    ''' <summary>
    ''' Destination rows with no Tag are left out. The rows built in RenderFieldMappingInformation
    ''' start without one, so only rows tagged when a source field was assigned are mapped, with
    ''' column 1 naming that source field.
    ''' </summary>
    Function GenerateMappedFields_DatabaseCSV() As MappedFieldCollection
        Dim varCollection As New MappedFieldCollection

        'Generate mapped field collection from source list and destination list
        For Each sItem As ListViewItem In Me.lstDestination.Items
            If Not sItem.Tag Is Nothing Then
                varCollection.Add(sItem.Text, sItem.SubItems(1).Text)
            End If
        Next

        Return varCollection
    End Function

    ''' <summary>
    ''' When none of the three sources is checked, which is the case for the archive source, no
    ''' branch returns and the result is Nothing.
    ''' </summary>
    Function GenerateMappedFields() As MappedFieldCollection
        'Build the list of fields that are going to be imported
        If chkImportDomainController.Checked = True Then
            Return GenerateMappedFields_DirectoryServices()
        ElseIf chkImportDatabase.Checked = True Then
            Return GenerateMappedFields_DatabaseCSV()
        ElseIf chkImportCSV.Checked = True Then
            Return GenerateMappedFields_DatabaseCSV()
        End If
    End Function


    Function FormatProperty(ByRef Value As String) As String
        Try
            ' And binds tighter than Or, so this means: quoted with " at both ends, or with ' at
            ' both ends. A value such as "abc' matches neither and goes to the plain branch.
            If Value.Trim.StartsWith("""") And Value.Trim.EndsWith("""") = True Or Value.Trim.StartsWith("'") And Value.Trim.EndsWith("'") = True Then
                ' Only the outer pair is removed, so "It's" becomes It's. Its line breaks are
                ' encoded here and kept; the recursive call finds none left to drop or encode.
                Return FormatProperty(dtFunctions.EncodeString(Regex.Replace(Value.Trim, "^[""']|[""']$", "")))
            Else
                ' Only line feeds are removed. For example, "a" CR LF "b" becomes "a" CR "b", so
                ' carriage returns remain.
                Return dtFunctions.EncodeString(Regex.Replace(Value, "\n", ""))
            End If
        Catch ex As Exception
            ' A Nothing value throws in the Trim calls and is passed straight to EncodeString.
            Return dtFunctions.EncodeString(Value)
        End Try
    End Function

    ''' <summary>
    ''' Loads a serialized archive from txtPath, checks its password if it has one, and hands
    ''' Archive_Data to BeginImport. Any read or deserialize failure steps back to the path step.
    ''' </summary>
    Sub BeginImport_WorkOrderArchive()
        Cursor.Current = Cursors.WaitCursor

        Dim sArchive As Archive

        ' The whole file is read as text and run through dtFunctions.Encode with AssemblyKey
        ' before it is deserialized as an Archive.
        Try

            'Open the file 
            Dim sReader As New StreamReader(Me.txtPath.Text)

            'Deserialize the archive

            sArchive = DirectCast(dtFunctions.GetDeserializedClass(dtFunctions.Encode(sReader.ReadToEnd, AssemblyKey), GetType(Archive)), Archive)

            'Open the Archive Password input dialog
            If sArchive IsNot Nothing Then

                ' The entered password must equal Archive_Password exactly as stored; a mismatch
                ' steps back rather than asking again.
                If sArchive.Archive_PasswordProtected = True Then
                    Dim sDialog As New frmArchivePassword

                    Select Case sDialog.ShowDialog
                        Case Windows.Forms.DialogResult.OK
                            'See if archive pw matches
                            If sDialog.CurrentPassword = sArchive.Archive_Password Then
                                'Import archive
                                CurrentItemsToBeImported = sArchive.Archive_Data
                                BeginImport()
                            Else
                                MessageBox.Show("Invalid password.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                                Me.CurrentStep -= 1
                            End If
                        ' Closing the password dialog any way other than OK also returns to the
                        ' previous step.
                        Case Else
                            'Return back to previous step
                            Me.CurrentStep -= 1
                    End Select
                Else
                    CurrentItemsToBeImported = sArchive.Archive_Data
                    BeginImport()
                End If
            Else
                MessageBox.Show("An unspecified error occurred while attempting to read the selected archive.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.CurrentStep -= 1
            End If
        Catch ex As Exception
            MessageBox.Show("An unspecified error occurred while attempting to read the selected archive.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.CurrentStep -= 1
        End Try


        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the domain controller settings to a connection dialog, which opens the connection.
    ''' Only an OK result continues to the import.
    ''' </summary>
    Sub BeginImport_ActiveDirectory()
        'Establish AD connection

        Dim varForm As New frmEstablishConnection
        varForm.CurrentPassword = txtAdPassword.Text
        varForm.CurrentServer = txtAdServer.Text
        varForm.CurrentUsername = txtAdUserName.Text

        Select Case varForm.ShowDialog
            Case DialogResult.OK
                ' The live directory services interface, not a table, becomes the item source for
                ' the import.
                CurrentItemsToBeImported = varForm.CurrentDirectoryServicesInterface

                'Begin the import
                BeginImport()
            ' Cancel as well as a failed connection lands here and shows the same connection
            ' error.
            Case Else
                MessageBox.Show("A connection to the domain controller could not be established.  Please check your connection and authentication settings.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                CurrentStep -= 1
        End Select
    End Sub

    ''' <summary>
    ''' Rereads the CSV only to confirm it can still be read. The result is not stored, so
    ''' CurrentItemsToBeImported keeps the table loaded at the mapping step.
    ''' </summary>
    Sub BeginImport_CSV()
        'Generate the table
        Cursor.Current = Cursors.WaitCursor

        Dim sRecordCollection As DatabaseRecordCollection

        Try
            sRecordCollection = GenerateTableFromDataSource()

            ' A Nothing result and an exception both show the same message and return to the
            ' previous step.
            If sRecordCollection IsNot Nothing Then
                'Start the import on another thread

                BeginImport()
            Else
                'Error
                MessageBox.Show("An unspecified error occurred while attempting to read the selected file.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                CurrentStep -= 1
            End If

        Catch ex As Exception
            MessageBox.Show("An unspecified error occurred while attempting to read the selected file.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            CurrentStep -= 1
        End Try

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same check as the CSV version, against the selected database table.
    ''' </summary>
    Sub BeginImport_Database()
        'Generate the table
        Cursor.Current = Cursors.WaitCursor

        Dim sRecordCollection As DatabaseRecordCollection
        Try
            sRecordCollection = GenerateTableFromDataSource()

            If sRecordCollection IsNot Nothing Then
                'Start the import on another thread

                BeginImport()
            Else
                'Error
                MessageBox.Show("An unspecified error occurred while attempting to read the selected database.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                CurrentStep -= 1
            End If

        Catch ex As Exception
            MessageBox.Show("An unspecified error occurred while attempting to read the selected database.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            CurrentStep -= 1
        End Try

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the progress panel and disables both navigation buttons, so the step cannot change
    ''' while BeginImport_Thread runs; varCurrentThread keeps the thread.
    ''' </summary>
    Sub BeginImport()
        'Configure the form
        pnlImport.BringToFront()

        btnNext.Enabled = False
        btnBack.Enabled = False

        varCurrentThread = New Thread(AddressOf BeginImport_Thread)
        varCurrentThread.Start()
    End Sub

End Class
