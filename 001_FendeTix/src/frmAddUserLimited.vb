' Collects a new user's details in a dialog and submits them for creation on a worker thread. OK
' disables input, and AddUser_Thread builds a User from the controls and calls
' UserManagement.User_Create. Success sets DialogResult to OK through BeginInvoke. Failure
' marshals RenderError back to the form, which re-enables input. The picker buttons fill the
' department list, the company box and the password box from child dialogs, and closing the form
' aborts any worker that is still registered.
Imports FendeTix.DranoTro.Components
Imports System.ComponentModel
Imports System.ComponentModel.Design
Public Class frmAddUserLimited
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the worker started by AddUser so the Closing handler can abort it; it is Nothing until
    ''' OK is first pressed and again after an abort.
    ''' </summary>
    Private CurrentThread As System.Threading.Thread
    Private CurrentUser_Temp As User

    Public Sub New()
        InitializeComponent()
        ' Index 3 preselects the fourth user-type entry, and AddUser_Thread saves that index as
        ' User_Type.
        Me.lstUserType.SelectedIndex = 3
        Me.txtUsername.Select()
    End Sub

    ''' <summary>
    ''' A new User is built on each submission, so after OK this holds the fields as sent plus the
    ''' stored identity.
    ''' </summary>
    Public Property CurrentUser() As User
        Get
            Return CurrentUser_Temp
        End Get
        Set(ByVal Value As User)
            CurrentUser_Temp = Value
        End Set
    End Property
    Sub AddUser()
        ' Disabling the button and panel blocks a second submission while the worker runs, and
        ' RenderError turns them back on. DoEvents lets the disabled state repaint before the
        ' thread starts.
        Me.btnOK.Enabled = False
        Me.pnlMain.Enabled = False
        Application.DoEvents()
        CurrentThread = New Threading.Thread(AddressOf AddUser_Thread)
        CurrentThread.Start()
    End Sub
    Sub AddUser_Thread()
        CurrentUser = New User
        CurrentUser.User_Name = Me.txtUsername.Text
        CurrentUser.User_Password = Me.txtPassword.Text
        ' This can be the blank first entry that RenderCollectionList adds, or Nothing if nothing
        ' is selected.
        CurrentUser.User_Department = Me.lstDepartment.SelectedItem
        CurrentUser.User_Company = Me.txtCompanies.Text
        CurrentUser.User_FirstName = Me.txtFirstName.Text
        CurrentUser.User_LastName = Me.txtLastName.Text
        CurrentUser.User_Email = Me.txtEmail.Text
        CurrentUser.User_Phone = Me.txtPhone.Text
        ' The list position is stored as the type, so the order of items in lstUserType decides
        ' the saved values.
        CurrentUser.User_Type = Me.lstUserType.SelectedIndex
        Dim rtn As Response = UserManagement.User_Create(CurrentUser)
        If (rtn.Response = TheRequestResponse.[True]) Then
            ' On success the service's new ID and GUID are copied onto the user, so callers
            ' reading CurrentUser after OK get the stored identity. The dialog is closed on its own
            ' thread.
            CurrentUser.Identifier = rtn.ReturnID
            CurrentUser.GUID = rtn.ReturnGUID
            Me.BeginInvoke(New MethodInvoker(Sub() Me.DialogResult = Windows.Forms.DialogResult.OK))
        Else
            ' Invoke keeps the worker waiting until the message box is dismissed and the controls
            ' are enabled again.
            Me.Invoke(New RenderError_Delegate(AddressOf RenderError), New Object() {rtn.ToErrorMessage})
        End If

    End Sub
    Delegate Sub RenderError_Delegate(ByVal Message As String)

    Public Sub RenderError(ByVal Message As String)
        MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.btnOK.Enabled = True
        Me.pnlMain.Enabled = True
    End Sub

    ''' <summary>
    ''' Puts an empty entry first so that no department can be chosen, then adds each item. If Items
    ''' is Nothing, only the blank entry is left. Any exception, such as an item that isn't a
    ''' String, is swallowed and keeps the items added so far.
    ''' </summary>
    Public Sub RenderCollectionList(ByVal Items() As Object, ByVal List As ComboBox)
        List.Items.Clear()
        List.Items.Add("")
        Try
            If Not Items Is Nothing Then
                For Each Item As String In Items
                    List.Items.Add(Item)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmAddUserLimited_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Me.RenderCollectionList(FendeTix.DranoTro.Management.CurrentSession.CurrentDepartments, Me.lstDepartment)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor
        Me.AddUser()
        Cursor.Current = Cursors.WaitCursor
    End Sub

    Private Sub btnGetDepartments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDepartments.Click
        Cursor.Current = Cursors.WaitCursor
        Dim NewForm As New frmCollectionManagement
        NewForm.CurrentMode = TheObjectType.Department
        Dim rtn As DialogResult = NewForm.ShowDialog
        If rtn = Windows.Forms.DialogResult.OK Then
            ' The list is rebuilt from the editor's collection before its chosen item is selected,
            ' so that item can be found in the list.
            RenderCollectionList(NewForm.CurrentCollection, Me.lstDepartment)
            Me.lstDepartment.SelectedItem = NewForm.CurrentSelectedItem
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnGetCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCompanies.Click
        Cursor.Current = Cursors.WaitCursor
        Dim NewForm As New frmObjectBrowser
        NewForm.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
        NewForm.CurrentBrowseMode = TheObjectType.Company
        Dim rtn As DialogResult = NewForm.ShowDialog
        If rtn = Windows.Forms.DialogResult.OK Then
            ' The browser allows several companies to be picked, but only the first one's name is
            ' used.
            If Not NewForm.CurrentSelectedItems Is Nothing AndAlso Not NewForm.CurrentSelectedItems(0) Is Nothing Then
                Dim CurrentCompany As Company = NewForm.CurrentSelectedItems(0)
                Me.txtCompanies.Text = CurrentCompany.Company_Name
            End If

        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmAddUserLimited_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' This also runs when the worker's OK result closes the dialog.
        If Not CurrentThread Is Nothing Then
            CurrentThread.Abort()
            CurrentThread = Nothing
        End If
    End Sub

    Private Sub btnSetPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPassword.Click
        Cursor.Current = Cursors.WaitCursor
        Dim NewForm As New frmSetPassword
        Dim rtn As DialogResult = NewForm.ShowDialog
        If rtn = Windows.Forms.DialogResult.OK Then
            ' AddUser_Thread reads the password from this box, so the chosen value only needs to
            ' be placed here.
            Me.txtPassword.Text = NewForm.Password
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstUserType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUserType.SelectedIndexChanged
        ' Choosing a user type moves focus on to the first-name box.
        Me.txtFirstName.Select()
    End Sub
End Class
