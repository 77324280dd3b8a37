' Lets the user set chosen field values on every row selected in the main window's listing at
' once. On load it builds one control per batchable field definition for the object type implied
' by the main window's current folder. Clicking the batch button starts a worker thread that
' fetches each selected item by its Identifier column, writes the checked controls' values into
' it, saves it and refreshes its listing row. UI updates from the worker go through Invoke.
' Failures pile up as "context|error" strings in an error list, and closing the form aborts the
' worker.
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Forms.modForms
Imports System.Threading

Public Class BatchEditForm
#Region " Delegates "
  Delegate Sub UpdateStatus_Delegate(ByVal StatusText As String)
  Delegate Sub EditListView_Delegate(ByVal Item As ObjectParent)
#End Region

#Region " Declarations "
  ''' <summary>
  ''' Set by GenerateFields. It decides which field definitions, edit operation, retrieval type and
  ''' listing update method are used.
  ''' </summary>
  Private varCurrentObjectType As TheObjectType
  ''' <summary>
  ''' Each entry is a context text, a pipe, then the text ErrorGenerator returns for a failed
  ''' response.
  ''' </summary>
  Private varCurrentErrorList As New ArrayList
  ''' <summary>
  ''' Stays Nothing until the batch button is clicked. The Closing handler aborts it and sets it
  ''' back to Nothing.
  ''' </summary>
  Private varCurrentThread As Threading.Thread
#End Region

#Region " Properties "
  Public Property CurrentObjectType() As TheObjectType
    Get
      Return varCurrentObjectType
    End Get
    Set(ByVal vNewValue As TheObjectType)
      varCurrentObjectType = vNewValue
    End Set
  End Property

#End Region

#Region " Methods "
  Public Sub GenerateFields()
    ' Assigned before any control is registered, so the Refresh at the end applies this user's
    ' restrictions to the field controls.
    CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentUser.User_SecurityRestrictions

    ' Any folder type not listed here, including unexpected ones, is treated as work orders.
    Select Case DranoTro.Forms.modForms.frmMain.CurrentFolderHeader.Folder_Type
      Case TheFolderType.Asset
        Me.CurrentObjectType = TheObjectType.Asset
      Case TheFolderType.Company
        Me.CurrentObjectType = TheObjectType.Company
      Case TheFolderType.Users
        Me.CurrentObjectType = TheObjectType.User
      Case TheFolderType.KnowledgeBase
        Me.CurrentObjectType = TheObjectType.KnowledgeBase
      Case Else
        Me.CurrentObjectType = TheObjectType.WorkOrder
    End Select

    ' When no definitions are cached, no controls are added, but Refresh and DoEvents still run.
    Dim varDefinitions As FieldDefinitionCollection = FieldManagement.CachedObjects(Me.CurrentObjectType)
    If Not varDefinitions Is Nothing Then
      For Each varDefinition As FieldDefinition In varDefinitions
        If varDefinition.Field_DefinitionQueryPolicy.IsPolicy(FieldQueryPolicy.Batchable) = True Then
          Dim varControl As New BatchEditFieldControlTemplate
          varControl.CurrentFieldDefinition = varDefinition
          ' With Dock Top, the control brought to the front docks last. So each new control lands
          ' below the earlier ones, and fields appear in definition order from top to bottom.
          varControl.Dock = DockStyle.Top
          Me.pnlFields.Controls.Add(varControl)
          varControl.BringToFront()

          ' Each control is named by the type's edit operation plus the field's reference name, so
          ' the policy renderer can restrict editing field by field.
          Select Case Me.CurrentObjectType
            Case TheObjectType.WorkOrder
              CurrentPolicyRenderer.SetFieldName(varControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.WorkOrder_Edit, varDefinition.Field_ReferenceName))
            Case TheObjectType.User
              CurrentPolicyRenderer.SetFieldName(varControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.User_Edit, varDefinition.Field_ReferenceName))
            Case TheObjectType.Company
              CurrentPolicyRenderer.SetFieldName(varControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.Company_Edit, varDefinition.Field_ReferenceName))
            Case TheObjectType.KnowledgeBase
              CurrentPolicyRenderer.SetFieldName(varControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.KnowledgeBase_Edit, varDefinition.Field_ReferenceName))
            Case TheObjectType.Asset
              CurrentPolicyRenderer.SetFieldName(varControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.Asset_Edit, varDefinition.Field_ReferenceName))
          End Select
        End If
      Next
    End If
    CurrentPolicyRenderer.Refresh()
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Runs on the worker thread started by btnBatch_Click. Every change to this form goes through
  ''' Invoke or BeginInvoke.
  ''' </summary>
  Public Sub UpdateSelectedItems_Thread()
    Threading.Thread.Sleep(100)
    ' Maximum is set to the selection count because UpdateStatus adds one per selected row. For
    ' example, 3 rows give Maximum 3 and three increments, even when a row's Tag is not a String.
    Me.Invoke(New MethodInvoker(Sub() Me.ProgressBar.Maximum = DranoTro.Forms.modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count))

    For Each varItem As ListViewItem In DranoTro.Forms.modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems
      ' Any exception for a row is swallowed. That row gets no error entry and the loop moves on.
      Try
        If TypeOf varItem.Tag Is String Then
          ' Progress is counted before retrieval, so a row counts even if fetching or saving it
          ' fails.
          Me.Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), New Object() {varItem.SubItems(0).Text})
          Dim varResponse As Response = RetrieveSelectedItem(varItem)
          If varResponse.Response = TheRequestResponse.[True] Then
            EditSelectedItem(varResponse.ReturnObject)
          Else
            varCurrentErrorList.Add("Error retrieving object|" & ErrorGenerator(varResponse.Response))
          End If
        Else
          Me.Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), New Object() {""})
        End If
      Catch ex As Exception
        'Do nothing 
      End Try
    Next
    ' The dialog ends with OK once every selected item has been tried, even if some failed; the
    ' failures are only in varCurrentErrorList. The dialog is closed on its own thread.
    Me.BeginInvoke(New MethodInvoker(Sub() Me.DialogResult = Windows.Forms.DialogResult.OK))
  End Sub

  ''' <summary>
  ''' Reads the Identifier column through the main window's column index. If the Tag is not a
  ''' String, the function ends without a Return and yields Response's default value.
  ''' </summary>
  Public Function RetrieveSelectedItem(ByVal ListViewItem As ListViewItem) As Response
    With ListViewItem
      If TypeOf ListViewItem.Tag Is String Then
        Dim varIdentifierIndex As Integer = DranoTro.Forms.modForms.frmMain.GenerateListViewFieldIndex("Identifier")
        Return ObjectManagement.Objects_RetrieveObject(New Field("Identifier", .SubItems(varIdentifierIndex).Text), Me.CurrentObjectType)
      End If
    End With
  End Function

  Public Sub EditSelectedItem(ByVal Item As ObjectParent)
    ' Any failing statement is skipped. For example, a SetValue that throws leaves that field
    ' unchanged, but the save below still runs.
    On Error Resume Next
    For Each varControl As BatchEditFieldControlTemplate In Me.pnlFields.Controls
      ' Only checked controls are applied. A "work_orders_assets" field is never written, even
      ' when checked.
      If varControl.Checked = True Then
        Select Case varControl.CurrentFieldDefinition.Field_ReferenceName
          Case "work_orders_technicians"
            Item.SetValue(varControl.CurrentFieldDefinition, varControl.CurrentValue)
          Case "work_orders_assets"
          Case Else
            Item.SetValue(varControl.CurrentFieldDefinition, varControl.CurrentValue)
        End Select

      End If
    Next

    ' The object is saved under its own Identifier field and type, so the save reflects all values
    ' set above.
    Dim varResponse As Response = ObjectManagement.Objects_Save(Item, Item.GetFieldByReference("Identifier"), Item.ObjectType)
    If varResponse.Response = TheRequestResponse.[True] Then
      ' The listing is the main window's: it is changed on that window's thread through Invoke.
      Me.Invoke(New EditListView_Delegate(AddressOf EditListView), New Object() {Item})
    Else
      ' The context names the failed item: its user name for users, its Identifier for the other
      ' types. If the type matches no case, the entry starts with just the pipe.
      Dim varMessage As String
      Select Case Me.CurrentObjectType
        Case TheObjectType.Asset
          varMessage = "Asset ID: " & DirectCast(Item, Asset).Identifier
        Case TheObjectType.Company
          varMessage = "Company ID: " & DirectCast(Item, Company).Identifier
        Case TheObjectType.KnowledgeBase
          varMessage = "KB Article ID: " & DirectCast(Item, KnowledgeBaseArticle).Identifier
        Case TheObjectType.User
          varMessage = "Username: " & DirectCast(Item, User).User_Name
        Case TheObjectType.WorkOrder
          varMessage = "Work Order ID: " & DirectCast(Item, WorkOrder).Identifier
      End Select
      varCurrentErrorList.Add(varMessage & "|" & ErrorGenerator(varResponse.Response))
    End If
  End Sub

  ''' <summary>Shows the saved Item in its row of the main window's listing.</summary>
  Public Sub EditListView(ByVal Item As ObjectParent)
    ' The row values are produced in the order of the main window's column names.
    Dim varContent() As Object = Item.GenerateContentListItem(DranoTro.Forms.modForms.frmMain.GenerateListViewFieldNames)
    Select Case Me.CurrentObjectType
      Case TheObjectType.Asset
        DranoTro.Forms.modForms.frmMain.EditAssetToListView(varContent)
      Case TheObjectType.Company
        DranoTro.Forms.modForms.frmMain.EditCompanyToListView(varContent)
      Case TheObjectType.KnowledgeBase
        DranoTro.Forms.modForms.frmMain.EditKbArticleToListView(varContent)
      Case TheObjectType.User
        ' A user row is passed its user name along with the content; the other types pass only the
        ' content.
        DranoTro.Forms.modForms.frmMain.EditUserToListView(DirectCast(Item, DranoTro.Components.User).User_Name, varContent)
      Case TheObjectType.WorkOrder
        DranoTro.Forms.modForms.frmMain.EditWorkOrderToListView(varContent)
    End Select
  End Sub
#End Region

#Region " Event Handlers "
  Public Sub UpdateStatus(ByVal StatusText As String)
    ' Called through Invoke from the worker, so it runs on the form's thread. Each call advances
    ' the bar by exactly one.
    Me.lblUpdateStatus.Text = "Batch-editing " & StatusText
    Me.ProgressBar.Value += 1
  End Sub

  Private Sub BatchEditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Call GenerateFields()
  End Sub

  Private Sub btnBatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBatch.Click
    Me.pnlStatus.BringToFront()
    Me.pnlStatus.Visible = True
    ' Disabling the button stops a second click from starting another worker over the same
    ' selection.
    Me.btnBatch.Enabled = False
    Me.varCurrentThread = New Threading.Thread(AddressOf UpdateSelectedItems_Thread)
    Me.varCurrentThread.Start()
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Runs on every close, whether from Cancel or from the DialogResult the worker sets when it
  ''' finishes.
  ''' </summary>
  Private Sub BatchEditForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    If Me.varCurrentThread Is Nothing = False Then
      Me.varCurrentThread.Abort()
      Me.varCurrentThread = Nothing
    End If

  End Sub

#End Region

End Class
