' Shows a dialog with a folder's general details and permissions. The constructor stores the path
' and removes the Permissions tab for four fixed paths; for "\Search Results" it also fills the
' General tab from local data. On Load the form positions and colours itself, then starts a worker
' thread that fetches the folder's security and general properties from the remote service with
' the session user's credentials. The worker hands control back to the UI thread through Invoke,
' either disabling the Permissions tab or calling RenderProperties. RenderProperties fills the
' text boxes, checkboxes and permission list, building each list line through AddEntryToListView.
Imports FendeTix.DranoTro.RemoteAccess.Service
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Components
Imports FendeTix.ColorScheme
Imports FendeTix.DranoTro.Forms.modForms
Public Class frmFolderProperties
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Backing fields for the three properties below; the two property objects are written on the
    ''' worker thread and read on the UI thread only after Invoke.
    ''' </summary>
    Dim xCurrentFolderPath As String
    Dim xCurrentFolderSecurityProperties As FolderSecurityProperties
    Dim xCurrentFolderProperties As FolderProperties
    Public Sub New(ByVal Path As String)
        MyBase.New()
        InitializeComponent()
        Me.CurrentFolderPath = Path
        ' Only these exact path strings lose the Permissions tab. The other three keep their
        ' designer defaults here and depend on the later background fetch for any values.
        If Path = "\Users" Or Path = "\Archives" Or Path = "\Recycle Bin" Or Path = "\Search Results" Then
            Me.tbMain.TabPages.Remove(Me.tbPermissions)
            Select Case Path
                Case "\Search Results"
                    Me.txtFolderName.Text = "Search Results"
                    Me.txtFolderType.Text = "Search Folder"
                    Me.txtFolderPath.Text = "\Search Results"
                    ' Counts whatever the main window's list currently holds, so 12 listed results
                    ' show as "12 Item(s)". The date shown is the moment the dialog opens,
                    ' formatted as a long date.
                    Me.txtFolderContains.Text = DranoTro.Forms.modForms.frmMain.CenterListViewPanel.lstMain.Items.Count & " Item(s)"
                    Me.txtFolderDate.Text = FormatDateTime(Now, DateFormat.LongDate)
            End Select
        End If
    End Sub
    Public Property CurrentFolderPath() As String
        Get
            Return Me.xCurrentFolderPath
        End Get
        Set(ByVal value As String)
            Me.xCurrentFolderPath = value
        End Set
    End Property
    Public Property CurrentFolderSecurityProperties() As FolderSecurityProperties
        Get
            Return Me.xCurrentFolderSecurityProperties
        End Get
        Set(ByVal value As FolderSecurityProperties)
            Me.xCurrentFolderSecurityProperties = value
        End Set
    End Property
    Public Property CurrentFolderProperties() As FolderProperties
        Get
            Return Me.xCurrentFolderProperties
        End Get
        Set(ByVal value As FolderProperties)
            Me.xCurrentFolderProperties = value
        End Set
    End Property
    Private Sub frmFolderSecurity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Position and colours are applied before the fetch starts, so the dialog is drawn styled
        ' while the data loads.
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Me.PaintForm()

        Me.GetFolderProperties()

    End Sub
    Public Sub GetFolderProperties()
        ' The remote calls run on a separate thread so the dialog stays responsive while it waits
        ' for the service.
        Dim xThread As New System.Threading.Thread(AddressOf Me.xGetFolderSecurityProperties)
        xThread.Start()
    End Sub
    Private Sub xGetFolderSecurityProperties()
        Try
            ' Security properties are fetched first and general properties second. Only the
            ' security result decides which UI method runs next. An exception from either call, or
            ' from Invoke after the form is closed, is caught and discarded. The dialog then keeps
            ' its current values and shows no message.
            Me.CurrentFolderSecurityProperties = Folders_RetrieveFolderSecurityProperties( _
                                modCurrentSession.CurrentUser.User_Name, _
                                modCurrentSession.CurrentUser.User_Password, _
                                Me.CurrentFolderPath)
            Me.CurrentFolderProperties = Folders_Properties(Me.CurrentFolderPath)
            If Me.CurrentFolderSecurityProperties Is Nothing Then
                ' Controls may only be touched on the UI thread, so both outcomes go through
                ' Invoke, which blocks this worker until the UI call finishes.
                Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.DisablePermissionsTab))
            Else
                Me.Invoke(New del_RenderProperties(AddressOf Me.RenderProperties))
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DisablePermissionsTab()
        Me.tbPermissions.Enabled = False
    End Sub
    ''' <summary>
    ''' Parameterless signature used to marshal RenderProperties onto the UI thread.
    ''' </summary>
    Public Delegate Sub del_RenderProperties()
    ''' <summary>
    ''' Runs on Load and again on every Paint event, reapplying the scheme's tab colour to both tabs
    ''' and four read-only text boxes; txtFolderName is not recoloured.
    ''' </summary>
    Public Sub PaintForm()
        Me.tbGeneral.BackColor = Color_TabBackColor
        Me.tbPermissions.BackColor = Color_TabBackColor

        Me.txtFolderContains.BackColor = Color_TabBackColor
        Me.txtFolderDate.BackColor = Color_TabBackColor
        Me.txtFolderPath.BackColor = Color_TabBackColor
        Me.txtFolderType.BackColor = Color_TabBackColor
    End Sub
    Public Sub RenderProperties()
        ' The caller makes the same check. General text boxes are filled only when security
        ' properties exist, so general properties alone never reach the screen.
        If Not Me.CurrentFolderSecurityProperties Is Nothing Then

            Me.txtFolderName.Text = Me.CurrentFolderProperties.FolderName
            Me.txtFolderPath.Text = Me.CurrentFolderPath
            Me.txtFolderType.Text = Me.CurrentFolderProperties.FolderType
            Me.txtFolderContains.Text = Me.CurrentFolderProperties.FolderWorkOrders
            Try
                ' A missing creation date shows "Not Available"; a value that CDate cannot convert
                ' lands in the Catch and shows the same text.
                If Me.CurrentFolderProperties.FolderCreated = Nothing Then
                    Me.txtFolderDate.Text = "Not Available"
                Else
                    Me.txtFolderDate.Text = CDate(Me.CurrentFolderProperties.FolderCreated).ToLongDateString
                End If
            Catch ex As Exception
                Me.txtFolderDate.Text = "Not Available"
            End Try
            ' The checkboxes mirror the Folder_* flags of the security object fetched with the
            ' current user's name and password.
            Me.chkWrite.Checked = Me.CurrentFolderSecurityProperties.Folder_Write
            Me.chkRead.Checked = Me.CurrentFolderSecurityProperties.Folder_Read
            Me.chkModify.Checked = Me.CurrentFolderSecurityProperties.Folder_Modify
            Me.chkDelete.Checked = Me.CurrentFolderSecurityProperties.Folder_Delete
            Me.chkListContents.Checked = Me.CurrentFolderSecurityProperties.Folder_ListContents

            'Populate the listbox with permissions
            Select Case Me.CurrentFolderSecurityProperties.FolderIsRestricted
                ' A restricted folder lists each stored permission entry. An unrestricted one
                ' shows a single synthetic "All Users" line.
                Case True
                    For Each FolderPermissionEntry As FolderPermissionEntry In _
                        Me.CurrentFolderSecurityProperties.FolderPermissionEntries
                        Me.AddEntryToListView(FolderPermissionEntry)
                    Next
                Case False
                    ' Only User is set on this entry; its permission flags keep their default
                    ' values, and those decide the text AddEntryToListView builds for it.
                    Dim AllUsers As New FolderPermissionEntry
                    AllUsers.User = "All Users"
                    Me.AddEntryToListView(AllUsers)
            End Select
        End If

    End Sub
    Public Sub AddEntryToListView(ByVal FolderPermissionEntry As FolderPermissionEntry)
        ' Granted rights are collected in a fixed order: Delete, Modify, Read, List, Write. That
        ' order, not the order of the flags, sets the word order of the sentence.
        Dim sPermissions As New ArrayList
        With FolderPermissionEntry
            If .Delete Then
                sPermissions.Add("Delete")
            End If
            If .Modify Then
                sPermissions.Add("Modify")
            End If
            If .Read Then
                sPermissions.Add("Read")
            End If
            If .ListContents Then
                sPermissions.Add("List")
            End If
            If .Write Then
                sPermissions.Add("Write")
            End If

        End With
        Dim sPermissionString As String
        ' Five flags give a count of 0 to 5, so every case is covered and the string is always
        ' assigned. With Delete, Read and Write set, case 3 gives "Delete, Read, and Write
        ' Permission Granted". With only Read and Write set, case 2 gives "Read and Write
        ' Permission Granted".
        Select Case sPermissions.Count
            Case 5
                sPermissionString = sPermissions(0) & ", " & _
                                    sPermissions(1) & ", " & _
                                    sPermissions(2) & ", " & _
                                    sPermissions(3) & ", and " & _
                                    sPermissions(4) & " Permission Granted"
            Case 4
                sPermissionString = sPermissions(0) & ", " & _
                                    sPermissions(1) & ", " & _
                                    sPermissions(2) & ", and " & _
                                    sPermissions(3) & " Permission Granted"
            Case 3
                sPermissionString = sPermissions(0) & ", " & _
                                    sPermissions(1) & ", and " & _
                                    sPermissions(2) & " Permission Granted"
            Case 2
                sPermissionString = sPermissions(0) & " and " & _
                                    sPermissions(1) & " Permission Granted"
            Case 1
                sPermissionString = sPermissions(0) & " Permission Granted"
            Case 0
                sPermissionString = "No Permissions Granted"
        End Select
        ' The user name is joined to the sentence with "|", for example "Admins|Read and Write
        ' Permission Granted". The entry object is passed along with the text into the list item.
        sPermissionString = FolderPermissionEntry.User & "|" & sPermissionString
        Me.lstPermissions.Items.Add(New MagnoListBoxItem(sPermissionString, FolderPermissionEntry))
    End Sub
    ''' <summary>
    ''' Uses the same ordering and sentence rules as AddEntryToListView, applied to the Folder_*
    ''' flags of a whole security object. It returns the sentence without a user prefix.
    ''' </summary>
    Public Function GeneratePermissionString(ByVal FolderSecurityProperties As FolderSecurityProperties)
        Dim sPermissions As New ArrayList
        With FolderSecurityProperties
            If .Folder_Delete Then
                sPermissions.Add("Delete")
            End If
            If .Folder_Modify Then
                sPermissions.Add("Modify")
            End If
            If .Folder_Read Then
                sPermissions.Add("Read")
            End If
            If .Folder_ListContents Then
                sPermissions.Add("List")
            End If
            If .Folder_Write Then
                sPermissions.Add("Write")
            End If

        End With
        Dim sPermissionString As String
        Select Case sPermissions.Count
            Case 5
                sPermissionString = sPermissions(0) & ", " & _
                                    sPermissions(1) & ", " & _
                                    sPermissions(2) & ", " & _
                                    sPermissions(3) & ", and " & _
                                    sPermissions(4) & " Permission Granted"
            Case 4
                sPermissionString = sPermissions(0) & ", " & _
                                    sPermissions(1) & ", " & _
                                    sPermissions(2) & ", and " & _
                                    sPermissions(3) & " Permission Granted"
            Case 3
                sPermissionString = sPermissions(0) & ", " & _
                                    sPermissions(1) & ", and " & _
                                    sPermissions(2) & " Permission Granted"
            Case 2
                sPermissionString = sPermissions(0) & " and " & _
                                    sPermissions(1) & " Permission Granted"
            Case 1
                sPermissionString = sPermissions(0) & " Permission Granted"
            Case 0
                sPermissionString = "No Permissions Granted"
        End Select
        Return sPermissionString
    End Function
    ''' <summary>
    ''' Recolouring on each repaint keeps the scheme colours applied whenever Windows redraws the
    ''' form.
    ''' </summary>
    Private Sub frmFolderSecurity_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.PaintForm()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRestrictions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
