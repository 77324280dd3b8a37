Imports System.IO
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management.CurrentSession

''' <summary>
''' The export wizard's event handlers and the routines its steps call: where the items come from,
''' how one is read, written to CSV or to another server, and what happens to it afterwards.
''' </summary>
Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

#Region " Form "

    Private Sub frmExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Search favorites chosen for the export reach this form through modForms.frmExport.
        modForms.frmExport = Me
        CurrentUser = modCurrentSession.CurrentUser
        CurrentFolderType = modForms.frmMain.CurrentFolderType
        txtExportFolderPath.Text = modForms.frmMain.CurrentDirectory
        CurrentStep = TheCurrentStep.ExportOption
    End Sub

    Private Sub frmExport_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If CurrentIsExporting Then
            If MessageBox.Show("An export is in progress.  Do you want to cancel it?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
            If varCurrentThread IsNot Nothing Then varCurrentThread.Abort()
        End If
        modForms.frmExport = Nothing
    End Sub

#End Region

#Region " Buttons "

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        CurrentStep -= 1
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' The items' type is known once their source is chosen on the selection step.
        If CurrentStep = 2 Then CurrentFolderType = CheckExportFolderType()
        CurrentStep += 1
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If lstExport.SelectedIndex = 1 Then
            Dim xFolderDialog As New FolderBrowserDialog
            xFolderDialog.Description = "Select the folder for the XML files."
            If xFolderDialog.ShowDialog = DialogResult.OK Then txtPath.Text = xFolderDialog.SelectedPath
        Else
            Dim xFileDialog As New SaveFileDialog
            xFileDialog.Filter = If(lstExport.SelectedIndex = 2, "Offline Work Orders|*.dtw", "Comma Separated Values|*.csv")
            If xFileDialog.ShowDialog = DialogResult.OK Then txtPath.Text = xFileDialog.FileName
        End If
    End Sub

    Private Sub btnExportFolderFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportFolderFrom.Click
        Dim xBrowse As New frmBrowseForFolder(TheFolderRetrievalMode.SelectDirectories)
        xBrowse.ReturnDirectory = txtExportFolderPath.Text
        If xBrowse.ShowDialog = DialogResult.OK Then txtExportFolderPath.Text = xBrowse.ReturnDirectory
    End Sub

    Private Sub btnSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFolder.Click
        Dim xBrowse As New frmBrowseForFolder(TheFolderRetrievalMode.Retrieval_Local)
        xBrowse.lblMain.Text = "Move the exported item(s) to a folder."
        xBrowse.ReturnDirectory = txtExportMoveToFolder.Text
        If xBrowse.ShowDialog = DialogResult.OK Then txtExportMoveToFolder.Text = xBrowse.ReturnDirectory
    End Sub

    Private Sub btnAdTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdTestConnection.Click
        Dim xConnection As New frmEstablishConnectionExport
        xConnection.CurrentUsername = txtDtUsername.Text
        xConnection.CurrentPassword = txtDtPassword.Text
        xConnection.CurrentServer = txtDtServer.Text
        xConnection.CurrentPort = txtDtPort.Text
        Select Case xConnection.ShowDialog
            Case DialogResult.OK
                MessageBox.Show("The connection to the DranoTro Server succeeded.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case DialogResult.No
                MessageBox.Show("A connection to the DranoTro Server was established, but you did not specify a correct username or password.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case Else
                MessageBox.Show("A connection to the DranoTro Server could not be established.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
    End Sub

#End Region

#Region " Choices "

    ' First step: what to export to.
    Private Sub chkExportToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExportToFile.CheckedChanged, chkExportToServer.CheckedChanged, lstExport.SelectedIndexChanged
        lstExport.Enabled = chkExportToFile.Checked
        btnNext.Enabled = lstExport.SelectedItems.Count = 1 And chkExportToFile.Checked = True Or chkExportToServer.Checked = True
    End Sub

    ' Selection step: which items.
    Private Sub chkExportCurrentSelection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExportCurrentSelection.CheckedChanged, chkExportEntireFolder.CheckedChanged, chkExportEntireSearch.CheckedChanged, txtExportFolderPath.TextChanged, txtExportSearchFavorite.TextChanged
        pnlExportFolder.Enabled = chkExportEntireFolder.Checked
        pnlExportSearch.Enabled = chkExportEntireSearch.Checked
        If CurrentStep = 2 Then RenderStep()
    End Sub

    Private Sub txtPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPath.TextChanged
        btnNext.Enabled = ExportPathIsValid()
    End Sub

    Private Sub chkPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPassword.CheckedChanged
        pnlPassword.Enabled = chkPassword.Checked
        btnNext.Enabled = chkPassword.Checked = False Or txtPass1.Text = txtPass2.Text
    End Sub

    ' Options step: what becomes of the exported items.
    Private Sub chkMoveToFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoveToFolder.CheckedChanged, chkDelete.CheckedChanged, chkDoNothing.CheckedChanged, txtExportMoveToFolder.TextChanged
        pnlExportMoveToFolder.Enabled = chkMoveToFolder.Checked
        btnNext.Enabled = (chkMoveToFolder.Checked = True And txtExportMoveToFolder.Text <> "") Or (chkDoNothing.Checked = True Or chkDelete.Checked = True)
    End Sub

#End Region

#Region " Export routines "

    ''' <summary>XML files go into a folder that exists; the other files into an existing folder.</summary>
    Function ExportPathIsValid() As Boolean
        Try
            If lstExport.SelectedIndex = 1 Then Return Directory.Exists(txtPath.Text)
            Return txtPath.Text <> "" AndAlso Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(txtPath.Text)))
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The type of folder the chosen items come from.</summary>
    Function CheckExportFolderType() As TheFolderType
        If chkExportCurrentSelection.Checked Then Return modForms.frmMain.CurrentFolderType
        If chkExportEntireSearch.Checked Then Return CurrentFolderType
        Select Case txtExportFolderPath.Text
            Case "\Users" : Return TheFolderType.Users
            Case "\Companies" : Return TheFolderType.Company
            Case "\Knowledge Base" : Return TheFolderType.KnowledgeBase
            Case "\Assets" : Return TheFolderType.Asset
            Case Else : Return TheFolderType.WorkOrders
        End Select
    End Function

    Function GetExportObjectType(ByVal FolderType As TheFolderType) As TheObjectType
        Select Case FolderType
            Case TheFolderType.Users : Return TheObjectType.User
            Case TheFolderType.Company : Return TheObjectType.Company
            Case TheFolderType.KnowledgeBase, TheFolderType.KnowledgeBase : Return TheObjectType.KnowledgeBase
            Case TheFolderType.Asset : Return TheObjectType.Asset
            Case Else : Return TheObjectType.WorkOrder
        End Select
    End Function

    Function RetrieveItem(ByVal FolderType As TheFolderType, ByVal Identifier As Integer) As Response
        Return ObjectManagement.Objects_RetrieveObject(New Field("Identifier", Identifier), GetExportObjectType(FolderType))
    End Function

    ''' <summary>An error line, "reason|item".</summary>
    Function ReturnError(ByVal Response As TheRequestResponse, ByVal Item As Object()) As String
        Return dtFunctions.ErrorGenerator(Response) & "|" & modForms.frmMain.GenerateWorkOrderCriteriaString(Item)
    End Function

    ''' <summary>Moves or deletes an exported item, as the options step says.</summary>
    Sub ManageItem(ByVal Item As ObjectParent)
        If chkMoveToFolder.Checked Then
            ObjectManagement.Objects_Move(New Field("Identifier", Item.Identifier), GetExportObjectType(CurrentFolderType), txtExportMoveToFolder.Text)
        ElseIf chkDelete.Checked Then
            ObjectManagement.Objects_Delete(New Field("Identifier", Item.Identifier), GetExportObjectType(CurrentFolderType))
        End If
    End Sub

    ''' <summary>Shows the other server's folders, to choose where work orders go.</summary>
    Sub GetFolders()
        lstFolders.Nodes.Clear()
        ' The folders are those of the server given on the step before; BeginExport logs on to it.
        CurrentRemoteServerWebService = New Services.Server.ServerComponentService With {.Url = "http://" & dtFunctions.FormatHost(txtDtServer.Text) & ":" & txtDtPort.Text & "/DranoTro.soap"}
        Dim xFolders As Object() = CurrentRemoteServerWebService.Folders_GetFolderTreeView(txtDtUsername.Text, txtDtPassword.Text, False)
        modForms.frmMain.RenderFolders(xFolders, lstFolders.Nodes)
        ' The loading panel lies over the folder list until the folders are there.
        pnlHide.Visible = False
        lstFolders.Enabled = True
    End Sub

    Sub ExportItemToServer(ByVal Item As ObjectParent)
        If CurrentFolderType = TheFolderType.WorkOrders Or CurrentFolderType = TheFolderType.None Then Item.Path = "\" & lstFolders.SelectedNode.FullPath
        Dim xResult As Response = Response.FromSerializedArray(CurrentRemoteServerWebService.Objects_Create(txtDtUsername.Text, txtDtPassword.Text, dtFunctions.GetSerializedClass(Item, Item.GetType), GetExportObjectType(CurrentFolderType)), Item.GetType)
        If xResult.Response = TheRequestResponse.[True] Then
            ManageItem(Item)
        Else
            CurrentErrors.Add(dtFunctions.ErrorGenerator(xResult.Response) & "|" & Item.Identifier)
        End If
    End Sub

    ''' <summary>One line of column names, then one line per item, each value in quotes.</summary>
    Public Function ExportToCSV(ByVal CurrentExportCollection() As Object) As Object
        Dim xOffset As Integer = If(GetExportObjectType(CurrentFolderType) = TheObjectType.WorkOrder, 3, 1)
        Try
            Dim xWriter As New StreamWriter(txtPath.Text, False)
            xWriter.WriteLine(CsvLine(Array.FindAll(modForms.frmMain.GenerateListViewFieldNames(GetExportObjectType(CurrentFolderType)), Function(xName) xName IsNot Nothing), 0))
            For Each xItem As Object() In CurrentExportCollection
                xWriter.WriteLine(CsvLine(xItem, xOffset))
                If Not chkDoNothing.Checked Then
                    Dim xResponse As Response = RetrieveItem(CurrentFolderType, GetCollectionItemID(xItem))
                    If xResponse.ReturnObject IsNot Nothing Then ManageItem(xResponse.ReturnObject) Else CurrentErrors.Add(ReturnError(xResponse.Response, xItem))
                End If
                progExport.Value += 1
                lblExportStat.Text = "Exporting " & progExport.Value & " of " & progExport.Maximum & " items (" & CInt(progExport.Value / progExport.Maximum * 100) & "% complete)"
            Next
            xWriter.Close()
            CurrentStep = TheCurrentStep.Finish
        Catch ex As Exception
            MessageBox.Show("The specified file could not be created.  Please save the file somewhere else.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            CurrentStep = TheCurrentStep.File
        End Try
    End Function

    Private Function CsvLine(ByVal Values As Object(), ByVal FirstIndex As Integer) As String
        Dim xValues As New ArrayList
        For i As Integer = FirstIndex To Values.Length - 1
            xValues.Add(ControlChars.Quote & Convert.ToString(Values(i)).Replace(ControlChars.Quote, ControlChars.Quote & ControlChars.Quote) & ControlChars.Quote)
        Next
        Return String.Join(",", CType(xValues.ToArray(GetType(String)), String()))
    End Function

#End Region

End Class
