' Lets the user pick a user or work order through a search dialog, write a note in the matching
' child control, and attach that note to the object before saving it. Lookup opens the dialog in
' select mode and subscribes QuickFindSelection to its OnSelected event. A Link result retrieves
' the object, shows its name or summary as the list's single entry, brings the matching note
' control forward, and stores the object's type and identifier. The note controls raise
' OnCheckFeatures to switch OK on or off, and removing the list entry resets the stored state. OK
' fetches the object again, appends the note, saves it, and closes the form only when the save
' succeeds.
Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms

Public Class frmNoteNew

    ''' <summary>
    ''' Type of the linked object; btnOK_Click uses it to decide which note collection receives the
    ''' note.
    ''' </summary>
    Private varCurrentObjectType As TheObjectType
    Public Property CurrentObjectType() As TheObjectType
        Get
            Return varCurrentObjectType
        End Get
        Set(ByVal value As TheObjectType)
            varCurrentObjectType = value
        End Set
    End Property

    ''' <summary>
    ''' Identifier of the linked object, 0 when none is linked; it serves both as the retrieval key
    ''' and as the save key.
    ''' </summary>
    Private varCurrentIdentifier As Integer
    Public Property CurrentIdentifier() As Integer
        Get
            Return varCurrentIdentifier
        End Get
        Set(ByVal value As Integer)
            varCurrentIdentifier = value
        End Set
    End Property

    Private Sub frmNoteNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Show the instructional panel
        pnlStat.BringToFront()
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        'Popup dialog
        Lookup()
    End Sub

    Public Sub Lookup()

        Cursor.Current = Cursors.WaitCursor
        Dim varSearch As New QuickSearchDialog

        varSearch.CurrentMode = QuickSearchDialog.TheCurrentMode.Select
        varSearch.Show()
        ' Each Lookup call creates a new dialog and subscribes this handler to it, so selections
        ' from any opened dialog reach QuickFindSelection.
        AddHandler varSearch.OnSelected, AddressOf QuickFindSelection
        Cursor.Current = Cursors.Default

    End Sub


    Public Sub QuickFindSelection(ByVal SelectionType As QuickSearchDialog.TheCurrentMode, ByVal ObjectType As TheObjectType, ByVal Identifier As Integer)
        ' Processes pending window messages before the list is rebuilt.
        Application.DoEvents()

        ' Clearing first keeps at most one linked object in the list, so a new Link replaces the
        ' previous one.
        lstItems.Items.Clear()
        Cursor = Cursors.WaitCursor


        ' Only Open and Link results do anything here. Any other mode just leaves the item
        ' list empty.
        Select Case SelectionType
            Case QuickSearchDialog.TheCurrentMode.Open
                'Opens the object to whatever node was specified
                modForms.frmMain.Item_Open(ObjectType, Identifier)

            Case QuickSearchDialog.TheCurrentMode.Link
                Dim varResponse As Response


                ' The object is looked up by its Identifier field, and ReturnObject is used only
                ' when Response is True.
                varResponse = ObjectManagement.Objects_RetrieveObject(New Fields.Field("Identifier", Identifier), ObjectType)


                If varResponse.Response = TheRequestResponse.[True] Then
                    Dim varReturn As ObjectParent = varResponse.ReturnObject

                    'Load the icon
                    Me.lstItems.ItemImage = ImageContainerDranoTro.GetImageFromObjectType(varReturn.ObjectType, TheWorkOrderPriority.Medium)


                    ' Only users and work orders get a note control and a list entry; any other
                    ' type is still stored below but shows nothing.
                    Select Case varReturn.ObjectType
                        Case TheObjectType.User
                            UserNoteControl.BringToFront()
                            UserNoteControl.txtSummary.Select()

                            lstItems.Items.Add(New DraderelBoxSubItem(varReturn.ToUser.User_Name))
                            lstItems.Reset()

                        Case TheObjectType.WorkOrder
                            WorkOrderNoteControl.BringToFront()
                            WorkOrderNoteControl.txtItemTask.Select()

                            lstItems.Items.Add(New DraderelBoxSubItem(varReturn.ToWorkOrder.WoSummary))
                            lstItems.Reset()
                    End Select


                    ' Taken from the returned object rather than from the handler's parameters.
                    CurrentObjectType = varReturn.ObjectType
                    CurrentIdentifier = varReturn.Identifier
                Else
                    MessageBox.Show(varResponse.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
        End Select

        Cursor = Cursors.Default

    End Sub

    Private Sub lstItems_OnItemAdded() Handles lstItems.OnItemAdded

    End Sub

    Private Sub lstItems_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles lstItems.OnItemRemoved

        ' Show the instructions again and return the stored type, identifier and OK state to their
        ' initial values.
        pnlStat.BringToFront()
        CurrentObjectType = Nothing
        CurrentIdentifier = 0
        btnOK.Enabled = False

    End Sub

    ''' <summary>
    ''' OK follows whichever note control last reported, so its state reflects the most recent
    ''' OnCheckFeatures event.
    ''' </summary>
    Private Sub UserNoteControl_OnCheckFeatures(ByVal EnableOK As Boolean) Handles UserNoteControl.OnCheckFeatures

        btnOK.Enabled = EnableOK

    End Sub

    Private Sub WorkOrderNoteControl_OnCheckFeatures(ByVal EnableOK As Boolean) Handles WorkOrderNoteControl.OnCheckFeatures
        btnOK.Enabled = EnableOK
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor

        If btnOK.Enabled = True Then
            ' The object is fetched again at OK time rather than kept from the Link step.
            Dim varResponse As Response = ObjectManagement.Objects_RetrieveObject(New Fields.Field("Identifier", CurrentIdentifier), CurrentObjectType)

            If varResponse.Response = TheRequestResponse.[True] Then

                'Inject note where needed
                Select Case CurrentObjectType
                    ' Any other type adds no note, yet the object is still saved below.
                    Case TheObjectType.WorkOrder
                        varResponse.ReturnObject.ToWorkOrder.WoItems.Add(WorkOrderNoteControl.WorkOrderNote)
                    Case TheObjectType.User
                        varResponse.ReturnObject.ToUser.User_Notes.Add(UserNoteControl.ReturnNote)
                End Select


                'Save
                Dim varResponseSave As Response = ObjectManagement.Objects_Save(varResponse.ReturnObject, New Fields.Field("Identifier", CurrentIdentifier), CurrentObjectType)

                ' On failure the form stays open with the note intact, so the user can retry.
                If varResponseSave.Response = TheRequestResponse.[True] Then
                    Me.Close()
                Else
                    MessageBox.Show(varResponseSave.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show(varResponse.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        ' The cursor is reset on every path, including failed retrievals and saves.
        Cursor = Cursors.Default

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub
End Class
