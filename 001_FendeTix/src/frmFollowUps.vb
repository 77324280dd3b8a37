Imports FendeTix.DranoTro.Components

Public Class frmFollowUps

    Public Property CurrentFollowUpCollection() As Object()
        Get
            Return xCurrentFollowUpCollection
        End Get
        Set(ByVal Value As Object())
            xCurrentFollowUpCollection = Value
        End Set
    End Property
    Private xCurrentFollowUpCollection() As Object


#Region " FORM INITIALIZATION "

    ''' <summary>
    ''' The status is set to retrieving before the thread starts, so the message is showing before
    ''' any result can replace it.
    ''' </summary>
    Public Sub RetrieveCollection()
        ' This is a wrapper method that creates a thread on which to execute the actual collection 
        ' retrieval.
        Me.Invoke(New del_FollowUpsSetStatus(AddressOf FollowUpsSetStatus), 0)

        ' Create a new thread in which to do the data retrieval.
        Dim oThread As New Threading.Thread( _
         New Threading.ThreadStart(AddressOf xRetrieveCollection))
        oThread.Start()
    End Sub

    Public Sub xRetrieveCollection()
        ' This method is executed in a separate thread in order to keep form painting smooth 
        ' during potentially large amounts of "off-screen" processing.
        Try
            ' Attempt to retrieve the collection, ask the component for an array.
            CurrentFollowUpCollection = FollowUpManagement.FollowUp_RetrieveCollectionArray.ReturnObject2

            ' An exception thrown while rendering lands in the Catch below, so it shows the same
            ' error status as a failed retrieval.
            If CurrentFollowUpCollection IsNot Nothing Then
                ' Update the current status.
                Me.Invoke(New MethodInvoker(AddressOf RenderCollection))
            Else
                Me.Invoke(New del_FollowUpsSetStatus(AddressOf FollowUpsSetStatus), 2)
            End If

        Catch ex As Exception
            Me.Invoke(New del_FollowUpsSetStatus(AddressOf FollowUpsSetStatus), 2)
        End Try
    End Sub

    Public Sub RenderCollection()
        ' Start a large list update.
        lstFollowUps.BeginUpdate()

        Dim oCollectionItem() As Object
        ' Each element is an Object array of the type name, then ID, summary, work order and
        ' dispatch date.
        For Each oCollectionItem In CurrentFollowUpCollection
            ' Add this particular item to the collection.
            AddFollowUpToList(oCollectionItem)
        Next

        ' End the large list update.
        lstFollowUps.EndUpdate()

        Me.Invoke(New del_FollowUpsSetStatus(AddressOf FollowUpsSetStatus), 1)
    End Sub

    Public Sub RenderFilter()
        ' Render the collection again, but filter each follow-up according to the current value in the 
        ' filter.

        ' Start off with the details button disabled.
        btnDetails.Enabled = False

        ' Clear the current contents of the listView
        lstFollowUps.Items.Clear()

        ' Nothing to filter until the collection has been retrieved.
        If CurrentFollowUpCollection Is Nothing Then Exit Sub

        ' Begin re-displaying the list of follow-ups.
        Dim oCollectionItem() As Object
        For Each oCollectionItem In CurrentFollowUpCollection
            Dim oItem As Object
            For Each oItem In oCollectionItem
                ' A row matches when any one of its fields contains the filter text; Exit For
                ' stops at the first match so a row is never added twice.
                If dtFunctions.IsInString(CStr(oItem), txtFilter.Text) = True Then
                    AddFollowUpToList(oCollectionItem)
                    Exit For
                End If
            Next
        Next
    End Sub

    Public Sub AddFollowUpToList(ByVal CollectionItem() As Object)
        ' This method adds a single instance of the follow-up from a Collection Item to the list.
        On Error Resume Next
        Dim lstItem As New ListViewItem
        lstItem.Text = CollectionItem(1)
        lstItem.SubItems.Add(CollectionItem(2))
        lstItem.SubItems.Add(CollectionItem(3))
        lstItem.SubItems.Add(CollectionItem(4))
        lstFollowUps.Items.Add(lstItem)
    End Sub

    ''' <summary>
    ''' Mode 0 is retrieving, 1 is loaded and 2 is failed; any other value changes nothing.
    ''' </summary>
    Public Sub FollowUpsSetStatus(ByVal Mode As Integer)
        ' This delegate is used to permit the thread to change the UI of the User.

        Select Case Mode
            Case 0
                ' We are currently retrieving follow-ups.
                pnlStatus.Visible = True

                lblStatus.Text = "Retrieving follow-ups..."
            Case 1
                ' Follow-ups have been retrieved successfully.
                pnlStatus.Visible = False
            Case 2
                ' An error occurred while retrieving follow-ups.
                pnlStatus.Visible = True

                lblStatus.Text = "An unexpected error occurred while attempting to retrieve the collection " & _
                 "of follow-ups."
        End Select
    End Sub

    ''' <summary>
    ''' The worker thread uses this delegate with Me.Invoke to run status changes on the UI thread.
    ''' </summary>
    Delegate Sub del_FollowUpsSetStatus(ByVal Mode As Integer)

#End Region

#Region " FORM EVENTS "

    Private Sub frmFollowUps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On load event.

        ' Set the form location to the center of the current screen.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ' Retrieve the follow-up collection.
        RetrieveCollection()
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when it was opened with ShowDialog.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close the form when the close button is pressed.

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        ' Re-render the collection when the filter's text is changed.
        RenderFilter()
    End Sub

    ''' <summary>
    ''' MultiSelect is False, so the count is only ever 0 or 1.
    ''' </summary>
    Private Sub lstFollowUps_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFollowUps.SelectedIndexChanged
        ' Allow the user to view the details of this follow-up if they select one and only one.
        If lstFollowUps.SelectedItems.Count = 1 Then
            btnDetails.Enabled = True
        Else
            btnDetails.Enabled = False
        End If
    End Sub

    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Cursor.Current = Cursors.WaitCursor

        ' Load the follow-up details if a valid selection is made.
        If btnDetails.Enabled = True AndAlso lstFollowUps.SelectedItems.Count = 1 Then
            ' Open a new window.
            Dim frmFup As New frmFollowUp
            ' SubItems(0) is the item's own text, which holds the follow-up ID.
            frmFup.CurrentFollowUpId = lstFollowUps.SelectedItems(0).SubItems(0).Text
            frmFup.ShowDialog()
        End If

        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
