' Dialog for creating a new user or editing an existing one, with the input fields held in the
' embedded UserGenerator control. The mode depends on CurrentUserName: it is empty for a new user,
' and assigning it loads that user and switches the form into edit mode. The OK button sends an
' empty name to Add and any other name to Edit, and either one builds a User from the control's
' fields through GenerateUser. DialogResult is set to OK only after the server reports success, so
' callers can read CurrentUser afterwards. The department list is refilled from the session's
' Departments whenever the management dialog closes.
Imports System.Windows.Forms

Imports FendeTix.DranoTro.Session
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Plugins

Public Class frmUserAddEdit

#Region " Properties "

    ''' <summary>
    ''' Has no storage of its own and reads and writes the user held by UserGenerator, so both
    ''' always see the same object.
    ''' </summary>
    Public Property CurrentUser() As User
        Get
            Return Me.UserGenerator.CurrentUser
        End Get
        Set(ByVal Value As User)
            Me.UserGenerator.CurrentUser = value
        End Set
    End Property
    Private CurrentUserName_Variable As String = ""
    Public Property CurrentUserName() As String
        Get
            Return Me.CurrentUserName_Variable
        End Get
        Set(ByVal Value As String)
            ' The name is stored before the lookup, and Edit later uses it as the key of the
            ' record being changed.
            Me.CurrentUserName_Variable = Value
            Me.CurrentUser = UserManagement.User_Retrieve(Value).ReturnObject
            If Me.CurrentUser Is Nothing Then
                'user could not be loaded.
                MessageBox.Show("The requester user could not be found.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Cancel is set here because there is no user to show.
                Me.DialogResult = DialogResult.Cancel
            Else
                'configure form
                Me.Text = "Edit " & Value
                Me.UserGenerator.CurrentTitle = "Edit " & Value
                Me.btnOK.Text = "&Save"
            End If
        End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
        'initialize class
        Me.InitializeComponent()

        'initialize component data
        PopulateList(DranoTro.Session.Server.CurrentSession.Departments)
        Me.UserGenerator.lstUserType.SelectedIndex = 0
        Me.UserGenerator.txtUsername.Select()
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Rebuilds the department combo box and keeps the user's choice where possible; each element
    ''' of Items is converted to String by the loop.
    ''' </summary>
    Public Sub PopulateList(ByVal Items As ArrayList)
        'if an item was previously selected, rehighlight it
        Dim previousselection As String = CStr(Me.UserGenerator.lstDepartment.SelectedItem)

        'repopulate list
        Me.UserGenerator.lstDepartment.Items.Clear()
        ' A leading blank entry lets the user choose no department.
        Me.UserGenerator.lstDepartment.Items.Add("")
        Dim item As String
        For Each item In Items
            Me.UserGenerator.lstDepartment.Items.Add(item)
        Next

        'see if previous item can be re-selected
        If previousselection <> Nothing Then
            If Me.UserGenerator.lstDepartment.Items.IndexOf(previousselection) > -1 Then
                Me.UserGenerator.lstDepartment.SelectedItem = previousselection
            End If
        End If
    End Sub

    Public Sub Add()
        'add user to collection
        Dim newuser As User = Me.UserGenerator.GenerateUser()

        'validate object
        If newuser.User_Name = "" Then
            MessageBox.Show("Please specify a username for this user.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        'create object
        Dim result As Response = newuser.Create()
        ' The server-assigned ID is copied onto the local object so that the caller receives a
        ' complete CurrentUser.
        If result.Response = TheRequestResponse.[True] Then
            newuser.Identifier = result.ReturnID
            Me.CurrentUser = newuser
            Me.DialogResult = DialogResult.OK
        Else
            ' A failed create keeps the form open with its entered values so they can be
            ' corrected.
            MessageBox.Show(ErrorGenerator(result.Response), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Public Sub Edit()
        'edit user
        Dim newuser As User = Me.UserGenerator.GenerateUser()

        'validate object
        If newuser.User_Name = "" Then
            MessageBox.Show("Please specify a username for this user.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        'edit object
        Dim result As TheRequestResponse = UserManagement.User_Edit(Me.CurrentUserName, newuser).Response
        If result = TheRequestResponse.[True] Then
            Me.DialogResult = DialogResult.OK
        Else
            MessageBox.Show(ErrorGenerator(result), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'main data save event
        If Me.CurrentUserName = "" Then
            Me.Add()
        Else
            Me.Edit()
        End If

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub UserGenerator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserGenerator.Load

    End Sub

    ''' <summary>
    ''' The company field keeps a single entry: a chosen company replaces item 0 if there is one,
    ''' and otherwise it is added as the first item.
    ''' </summary>
    Private Sub UserGenerator_OnCompanySelected(ByVal CompanyField As DraderelBoxCollection) Handles UserGenerator.OnCompanySelected
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'raise the change company dialog
        Dim collectiondialog As New frmCollection
        collectiondialog.CurrentCollectionRetrievalMode = TheObjectType.Company
        Dim result As DialogResult = collectiondialog.ShowDialog()
        If result = DialogResult.OK Then
            'update company field with specified company
            If CompanyField.Items.Count > 0 Then
                'update existing company field
                CType(CompanyField.Items.Item(0), DraderelBoxSubItem).ItemText = collectiondialog.CurrentSelectedItem
            Else
                'add new company field
                CompanyField.Items.Add(New DraderelBoxSubItem(collectiondialog.CurrentSelectedItem))
            End If
        End If

        'recalculate layout
        CompanyField.CalculateLayout()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub UserGenerator_OnDepartmentManage(ByVal DepartmentList As System.Windows.Forms.ComboBox) Handles UserGenerator.OnDepartmentManage
        'raise department dialog
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim collectiondialog As New frmCollectionManagement
        collectiondialog.CurrentMode = TheObjectType.Department
        Dim result As DialogResult = collectiondialog.ShowDialog()
        If result = DialogResult.OK Then

        End If

        'repopulate department list
        PopulateList(DranoTro.Session.Server.CurrentSession.Departments)
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmUserAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        ' Active Directory options in the control depend on whether this plugin, named by its full
        ' type name, is enabled.
        Me.UserGenerator.CurrentActiveDirectoryPluginInstalled = Plugin_IsPluginEnabled("FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration")
    End Sub

    Private Sub UserGenerator_OnActiveDirectoryConfig() Handles UserGenerator.OnActiveDirectoryConfig
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            'configures the active directory plugin
            Dim plugin As DranoTro.Components.Plugin = Plugin_GetPlugin("FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration")
            ' A missing plugin gets a generic message, while exceptions from Configure get their
            ' own message in the Catch.
            If plugin Is Nothing = False Then
                plugin.Configure()
            Else
                MessageBox.Show("An unspecified error occurred while attempting to load the plugin configuration dialog.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to load the plugin configuration dialog.  The error returned was:" & vbCrLf & vbCrLf & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reached on every path because the Catch does not rethrow, so the wait cursor is always
        ' reset.
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
