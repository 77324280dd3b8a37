' Shows a dialog where the user checks users, plus four group entries, in a list and gets back the
' checked names. On load it shows a status panel and starts a worker thread that requests the
' username and type of every User object. The worker cannot touch controls, so it passes a status
' mode to SetStatus through Invoke, and that call runs on the UI thread. A caller may fill
' CurrentSelectedUsers beforehand to pre-check matching rows. OK replaces that list with the texts
' of the checked rows.
Imports System.Threading

Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Global_Variables
Imports FendeTix.DranoTro.Components.Fields.dtSharedFunctions

Public Class frmBrowseUsers

    ''' <summary>
    ''' Untyped array whose elements PopulateUsers reads as Object() rows: index 1 holds the
    ''' username and index 2 holds the type.
    ''' </summary>
    Private xCurrentUserCollection()
    Public Property CurrentUserCollection() As Object()
        Get
            Return xCurrentUserCollection
        End Get
        Set(ByVal value As Object())
            xCurrentUserCollection = value
        End Set
    End Property

    Private xCurrentSelectedUsers As New ArrayList
    Public Property CurrentSelectedUsers() As ArrayList
        Get
            Return xCurrentSelectedUsers
        End Get
        Set(ByVal value As ArrayList)
            xCurrentSelectedUsers = value
        End Set
    End Property

    Public Sub RetrieveUsers()
        Try
            Thread.Sleep(100)

            Dim UserProperties(1) As String
            UserProperties(0) = "Username"
            UserProperties(1) = "Type"

            ' A null collection in the response is reported as failure (mode 2), not as an empty
            ' list.
            Dim ResponseObject As Response = ObjectManagement.Objects_RetrieveCollectionArray(UserProperties, TheObjectType.User, Nothing)

            CurrentUserCollection = CType(ResponseObject.ReturnObject2, Object())
            If Not CurrentUserCollection Is Nothing Then
                Invoke(New del_SetStatus(AddressOf SetStatus), 1)
            Else
                Invoke(New del_SetStatus(AddressOf SetStatus), 2)
            End If
        Catch ex As Exception
            ' Invoke itself can throw if the form's handle is gone, for example after the dialog
            ' has closed, so this nested failure is swallowed.
            Try
                Invoke(New del_SetStatus(AddressOf SetStatus), 2)
            Catch
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Mode 0 shows the "retrieving" message, 1 fills the list and hides the panel, and 2 shows the
    ''' error text.
    ''' </summary>
    Private Sub SetStatus(ByVal Mode As Integer)
        Select Case Mode
            Case 0 'Initialize...
                pnlStat.Visible = True
                lblStat.Text = "Retrieving users.  One moment please..."
            Case 1 'Success...
                PopulateUsers()
                pnlStat.Visible = False
            Case 2 'Failure...
                pnlStat.Visible = True
                lblStat.Text = "An unspecified error occurred while attempting to retrieve the users."
        End Select
    End Sub

    Public Sub PopulateUsers()
        lstUsers.BeginUpdate()
        If Not CurrentUserCollection Is Nothing Then
            For Each UserData As Object() In CurrentUserCollection

                Dim NewLVI As New ListViewItem
                NewLVI.Text = CStr(UserData(1)) 'username
                NewLVI.SubItems.Add(UserData(2)) 'user type
                lstUsers.Items.Add(NewLVI)
            Next
        End If
        ' Each row is inserted at index 0, so the last insert ends up on top. The final order is
        ' Customers, Staff Members, Technicians, Administrators, then the users.
        lstUsers.Items.Insert(0, New ListViewItem(New String() {"All Administrators", "N/A"}))
        lstUsers.Items.Insert(0, New ListViewItem(New String() {"All Technicians", "N/A"}))
        lstUsers.Items.Insert(0, New ListViewItem(New String() {"All Staff Members", "N/A"}))
        lstUsers.Items.Insert(0, New ListViewItem(New String() {"All Customers", "N/A"}))

        If Not CurrentSelectedUsers Is Nothing Then
            ' Matching ignores case and checks every row whose text equals a saved name, including
            ' group rows. A saved name with no matching row is ignored.
            For Each Item As String In CurrentSelectedUsers
                For Each LVI As ListViewItem In lstUsers.Items
                    If LVI.Text.ToLower = Item.ToLower Then
                        LVI.Checked = True
                    End If
                Next
            Next
        End If

        lstUsers.EndUpdate()
    End Sub

    Private Sub frmBulletinBrowseUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load already runs on the UI thread, so this Invoke runs SetStatus synchronously before
        ' the worker starts.
        Invoke(New del_SetStatus(AddressOf SetStatus), 0)
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Dim LoadRecsThread As New Thread(AddressOf RetrieveUsers)
        LoadRecsThread.Start()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Both branches start a fresh list, so no checked rows gives an empty list rather than
            ' Nothing. Any error is swallowed, and the dialog still closes with OK.
            If lstUsers.CheckedItems.Count = 0 Then
                CurrentSelectedUsers = New ArrayList
            Else
                CurrentSelectedUsers = New ArrayList
                For Each CheckedItem As ListViewItem In lstUsers.CheckedItems
                    CurrentSelectedUsers.Add(CheckedItem.Text)
                Next
            End If
        Catch ex As Exception

        End Try

        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUsers.SelectedIndexChanged

    End Sub

    Private Sub lstUsers_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstUsers.ColumnClick
        dtFunctions.SortColumn(e.Column, CType(sender, ListView), True)
    End Sub

    Private Delegate Sub del_SetStatus(ByVal Mode As Integer)

    ''' <summary>
    ''' Applies the box's state to every row, group entries included.
    ''' </summary>
    Private Sub chkCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheck.CheckedChanged
        Cursor.Current = Cursors.WaitCursor
        For Each Item As ListViewItem In lstUsers.Items
            Item.Checked = chkCheck.Checked
        Next
        Cursor.Current = Cursors.Default
    End Sub
End Class
