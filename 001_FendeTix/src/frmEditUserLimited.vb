' Loads one user record into an edit dialog, lets the operator change it, and saves it back, doing
' each server call on a background thread. The caller sets CurrentUserName before showing the
' form. Load fills the department list and then calls RetrieveUser, whose worker tries the remote
' service first and then a lookup by email, and hands the result to RenderInterface through
' Invoke. OK copies the fields onto CurrentUser and saves them on a second worker, which closes
' the dialog on success or reports the error through RenderError. Both workers share CurrentUser
' and CurrentThread with the UI thread.
Option Explicit On

Imports FendeTix.DranoTro

Public Class frmEditUserLimited
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds only the most recent worker started by RetrieveUser or EditUser, so the Closing
    ''' handler can stop it.
    ''' </summary>
    Private CurrentThread As System.Threading.Thread
    Public Delegate Sub RenderError_Delegate(ByVal Message As String)
    ''' <summary>
    ''' Stays Nothing until retrieval completes. The worker threads write it, and the UI thread
    ''' reads it after Invoke.
    ''' </summary>
    Public Property CurrentUser() As DranoTro.Components.User
        Get
            Return CurrentUser_Temp
        End Get
        Set(ByVal Value As DranoTro.Components.User)
            CurrentUser_Temp = Value
        End Set
    End Property
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        lstUserType.SelectedIndex = 3
        txtUsername.Select()
    End Sub
    ''' <summary>
    ''' This is the lookup key, and it may be a user name or an email. It is also the key passed to
    ''' User_Edit, so changing txtUsername does not change which record is edited.
    ''' </summary>
    Public Property CurrentUserName() As String
        Get
            Return CurrentUserName_Temp
        End Get
        Set(ByVal Value As String)
            CurrentUserName_Temp = Value
        End Set
    End Property
    Private CurrentUser_Temp As DranoTro.Components.User
    Private CurrentUserName_Temp As String
    ''' <summary>
    ''' The controls are disabled so no edit can start before data arrives. DoEvents repaints them
    ''' in that state before the worker starts.
    ''' </summary>
    Public Sub RetrieveUser()
        btnOK.Enabled = False
        pnlMain.Enabled = False
        Application.DoEvents()
        CurrentThread = New System.Threading.Thread(AddressOf RetrieveUser_Thread)
        CurrentThread.Start()
    End Sub
    Public Sub RetrieveUser_Thread()

        ' The request authenticates with the session user's name, password and security
        ' restrictions.
        CurrentUser = RemoteAccess.Service.modService.User_GetUser(Management.CurrentSession.modCurrentSession.CurrentUser.User_Name, Management.CurrentSession.modCurrentSession.CurrentUser.User_Password, CurrentUserName, 0, Management.CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions)
        ' If the service finds nothing, the key is tried again as an email address.
        If CurrentUser Is Nothing Then
            CurrentUser = DranoTro.Components.UserManagement.User_Retrieve_ByEmail(CurrentUserName).ReturnObject
        End If
        ' Invoke blocks the worker until RenderInterface has run on the UI thread, the only thread
        ' allowed to touch the controls.
        Me.Invoke(New del_RenderInterface(AddressOf RenderInterface))
    End Sub
    Private Delegate Sub del_RenderInterface()
    Public Sub RenderInterface()
        ' The controls are re-enabled only in this branch, so OK is never usable without a loaded
        ' CurrentUser.
        If Not CurrentUser Is Nothing Then
            txtUsername.Text = CurrentUser.User_Name
            txtPassword.Text = CurrentUser.User_Password

            lstDepartment.SelectedItem = CurrentUser.User_Department

            txtCompanies.Text = CurrentUser.User_Company
            txtFirstName.Text = CurrentUser.User_FirstName
            txtLastName.Text = CurrentUser.User_LastName
            txtEmail.Text = CurrentUser.User_Email
            txtPhone.Text = CurrentUser.User_Phone
            ' User_Type is stored as a list position, so the order of lstUserType's items must
            ' match it. EditUser writes SelectedIndex back the same way.
            lstUserType.SelectedIndex = CurrentUser.User_Type


            btnOK.Enabled = True
            pnlMain.Enabled = True
        Else
            ' Close is reached whether the answer is Yes or No. DialogResult is OK only when the
            ' add dialog returns OK, so the caller then receives the new user in CurrentUser.
            If MessageBox.Show("The specified user could not be found.  Would you like to add this user to the system?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Hide()
                Dim AddFrm As New frmAddUserLimited
                AddFrm.txtUsername.Text = CurrentUserName
                ' A key such as "a@b" fills both the username and the email fields of the add
                ' form.
                If CurrentUserName.Contains("@") Then AddFrm.txtEmail.Text = CurrentUserName

                If AddFrm.ShowDialog = DialogResult.OK Then
                    CurrentUser = AddFrm.CurrentUser
                    DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            Close()
        End If


    End Sub
    ''' <summary>
    ''' The field values are copied onto CurrentUser here on the UI thread, so the worker reads no
    ''' controls.
    ''' </summary>
    Public Sub EditUser()
        btnOK.Enabled = False
        pnlMain.Enabled = False
        Application.DoEvents()

        CurrentUser.User_Name = txtUsername.Text
        CurrentUser.User_Password = txtPassword.Text
        CurrentUser.User_Department = lstDepartment.SelectedItem
        CurrentUser.User_Company = txtCompanies.Text
        CurrentUser.User_FirstName = txtFirstName.Text
        CurrentUser.User_LastName = txtLastName.Text
        CurrentUser.User_Email = txtEmail.Text
        CurrentUser.User_Phone = txtPhone.Text
        CurrentUser.User_Type = lstUserType.SelectedIndex


        CurrentThread = New System.Threading.Thread(AddressOf EditUser_Thread)
        CurrentThread.Start()
    End Sub
    Public Sub EditUser_Thread()
        Dim CurrentResponse As DranoTro.Components.Response = DranoTro.Components.UserManagement.User_Edit(CurrentUserName, CurrentUser)
        ' On success, the ID and GUID returned by the server are copied back onto CurrentUser
        ' before the dialog is closed.
        If CurrentResponse.Response = TheRequestResponse.[True] Then
            CurrentUser.Identifier = CurrentResponse.ReturnID
            CurrentUser.GUID = CurrentResponse.ReturnGUID
            ' The dialog is closed on its own thread.
            Me.BeginInvoke(New MethodInvoker(Sub() Me.DialogResult = Windows.Forms.DialogResult.OK))
        Else
            ' RenderError shows the message and re-enables the controls, so the operator can
            ' correct the fields and press OK again.
            Invoke(New RenderError_Delegate(AddressOf RenderError), CurrentResponse.ToErrorMessage)
        End If

    End Sub
    Public Sub RenderError(ByVal Message As String)
        MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        btnOK.Enabled = True
        pnlMain.Enabled = True
    End Sub
    ''' <summary>
    ''' An empty first entry lets the combo show no department. For example, {"Sales","IT"} gives
    ''' "", "Sales", "IT", and Nothing gives only "". Each item is converted to String. An exception
    ''' ends the loop, keeps the items already added, and is discarded.
    ''' </summary>
    Public Sub RenderCollectionList(ByVal Items() As Object, ByVal List As System.Windows.Forms.ComboBox)
        List.Items.Clear()
        List.Items.Add("")

        Try
            If Not Items Is Nothing Then
                Dim CurrentItem As String
                For Each CurrentItem In Items
                    List.Items.Add(CurrentItem)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Departments are filled before RetrieveUser so that RenderInterface's SelectedItem assignment
    ''' can match an existing entry.
    ''' </summary>
    Private Sub frmAddUserLimited_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        RenderCollectionList(Management.CurrentSession.modCurrentSession.CurrentDepartments, lstDepartment)
        RetrieveUser()
    End Sub

    ''' <summary>
    ''' EditUser returns as soon as its worker starts. The dialog closes later through the worker's
    ''' BeginInvoke.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor
        EditUser()
        Cursor.Current = Cursors.WaitCursor
    End Sub
    ''' <summary>
    ''' An OK from the collection dialog replaces the whole department list and selects the item
    ''' chosen there.
    ''' </summary>
    Private Sub btnGetDepartments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDepartments.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm As New frmCollectionManagement
        frm.CurrentMode = TheObjectType.Department
        Dim CurrentResult As DialogResult = frm.ShowDialog()
        If CurrentResult = Windows.Forms.DialogResult.OK Then
            RenderCollectionList(frm.CurrentCollection, lstDepartment)
            lstDepartment.SelectedItem = frm.CurrentSelectedItem
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Although the browser allows several selections, only the first selected company's name is
    ''' put into txtCompanies.
    ''' </summary>
    Private Sub btnGetCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCompanies.Click
        Cursor.Current = Cursors.WaitCursor

        Dim ObjectBrowser As New frmObjectBrowser
        ObjectBrowser.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
        ObjectBrowser.CurrentBrowseMode = TheObjectType.Company
        Dim CurrentResult As Windows.Forms.DialogResult = ObjectBrowser.ShowDialog
        Dim CurrentCompany As DranoTro.Components.Company
        If CurrentResult = Windows.Forms.DialogResult.OK Then
            If Not ObjectBrowser.CurrentSelectedItems Is Nothing Then
                If Not ObjectBrowser.CurrentSelectedItems(0) Is Nothing Then
                    CurrentCompany = ObjectBrowser.CurrentSelectedItems(0)
                    txtCompanies.Text = CurrentCompany.Company_Name
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any worker still running is stopped and its reference cleared when the form closes.
    ''' </summary>
    Private Sub frmAddUserLimited_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not CurrentThread Is Nothing Then
            CurrentThread.Abort()
            CurrentThread = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The new password only reaches the user record when OK is pressed, because EditUser reads
    ''' txtPassword.
    ''' </summary>
    Private Sub btnSetPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPassword.Click
        Cursor.Current = Cursors.WaitCursor
        Dim SetPasswordFrm As New frmSetPassword
        Dim CurrentResult As DialogResult = SetPasswordFrm.ShowDialog()
        If CurrentResult = Windows.Forms.DialogResult.OK Then
            txtPassword.Text = SetPasswordFrm.Password
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' This also runs when RenderInterface sets the index, so focus moves to the first name field
    ''' after loading.
    ''' </summary>
    Private Sub lstUserType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUserType.SelectedIndexChanged
        txtFirstName.Select()
    End Sub

    Private Sub btnUserPermissions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserPermissions.Click
    End Sub

    Private Sub MagnoBoxCollection1_OnItemAdded()
    End Sub
End Class
