' A Windows Forms window manages the mail accounts held in a receiver plugin's settings and shows
' a status for each account. It fills its list from Plugin.Settings.PluginEmailAccounts and opens
' account and settings dialogs to add, edit or remove accounts. It restarts the plugin with
' Disable then Enable after a removal or a check-now request. Plugin must be assigned before the
' form loads, because Load reads it and subscribes to its OnUpdateStatus and OnCheck events, and
' Closing unsubscribes them. Both events are passed through Invoke, so RefreshList and UpdateCheck
' change controls on the form's own thread.
#Region "Imports"

Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Plugins.Receiver.Accounts
#End Region

#Region "Form Class"
Public Class frmReceive
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region "Plugin"
    Public Delegate Sub del_RefreshList(ByVal EmailAccount As FendeTix.DranoTro.Components.MailServer, ByVal Status As String)
    Public Delegate Sub del_onChecking(ByVal Checking As Boolean)
    Public Delegate Sub del_varPlugin_OnUpdateStatus(ByVal EmailAccount As FendeTix.DranoTro.Components.MailServer, ByVal Status As String)
    ''' <summary>
    ''' Although declared WithEvents, the plugin's events are attached with AddHandler in Load
    ''' rather than with Handles clauses.
    ''' </summary>
    Private WithEvents varPlugin As PluginReceiver
    Public Property Plugin() As PluginReceiver
        Get
            Return varPlugin
        End Get
        Set(ByVal Value As PluginReceiver)
            varPlugin = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Sub RenderEmailAccountList()
        lstEmailAccounts.Items.Clear()
        Dim NewItem As MagnoListBoxItem
        Dim EmailAccount As FendeTix.DranoTro.Components.MailServer
        For Each EmailAccount In Plugin.Settings.PluginEmailAccounts
            ' The item text joins account name and username with a bar, for example "Work|user1".
            ' RefreshList later keeps the part before the bar and replaces the part after it with
            ' a status. The MailServer itself goes in Tag, and the edit and delete handlers read
            ' it back from there.
            NewItem = New MagnoListBoxItem(EmailAccount.MailAccountName & "|" & EmailAccount.MailUsername, EmailAccount)
            lstEmailAccounts.Items.Add(NewItem)
        Next
    End Sub
#End Region

#Region "Event Handlers"

#Region "Add Account"
    ''' <summary>
    ''' Allows the user to add an email account.
    ''' </summary>
    Private Sub btnAccountAdd_LinkClicked(ByVal Sender As Object) Handles btnAccountAdd.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim frm As New frmAccountSettings
        frm.CurrentMode = TheCurrentMode.Add
        Dim result As DialogResult = frm.ShowDialog
        If result = DialogResult.OK Then
            Plugin.Settings.PluginEmailAccounts.Add(frm.CurrentAccount)
            ' The selection handler ignores its arguments, so calling it with Nothing just resyncs
            ' the View and Delete buttons.
            Me.lstEmailAccounts_SelectedIndexChanged(Nothing, Nothing)
        End If
        ' The list is rebuilt whether or not the dialog returned OK.
        RenderEmailAccountList()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Generates the email account lists.
    ''' </summary>
    Private Sub frmReceive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RenderEmailAccountList()
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ' The check-now link starts disabled while a check is running, and also whenever the
        ' plugin is disabled.
        Me.lblCheckNow.Enabled = Not Plugin.Checking

        If Plugin.PluginEnabled = False Then
            lblCheckNow.Enabled = False
        End If

        ' These handlers are attached here and detached in Closing, so plugin events no longer
        ' reach this form once it closes.
        AddHandler Plugin.OnUpdateStatus, AddressOf varPlugin_OnUpdateStatus
        AddHandler Plugin.OnCheck, AddressOf varPlugin_OnCheck
    End Sub
    Private Sub frmReceive_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        RemoveHandler Plugin.OnUpdateStatus, AddressOf varPlugin_OnUpdateStatus
        RemoveHandler Plugin.OnCheck, AddressOf varPlugin_OnCheck
    End Sub
#End Region

#Region "Selection Events"
    Private Sub lstEmailAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEmailAccounts.SelectedIndexChanged
        ' View and Delete work on the first selected item, so they are only enabled while
        ' something is selected.
        If Me.lstEmailAccounts.SelectedItems.Count > 0 Then
            Me.btnAccountView.Enabled = True
            Me.btnDeleteAccount.Enabled = True
        Else
            Me.btnAccountView.Enabled = False
            Me.btnDeleteAccount.Enabled = False
        End If
    End Sub
#End Region

#Region "View Account"
    ''' <summary>
    ''' Allows the user to view an account's properties.
    ''' </summary>
    Private Sub btnAccountView_LinkClicked(ByVal Sender As Object) Handles btnAccountView.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        If Me.lstEmailAccounts.SelectedItems.Count > 0 Then
            Dim Item As MagnoListBoxItem = lstEmailAccounts.SelectedItems.Item(0)

            Dim frm As New frmAccountSettings
            frm.CurrentMode = TheCurrentMode.Edit
            ' The account handed to the dialog is the MailServer stored in the item's Tag by
            ' RenderEmailAccountList.
            frm.CurrentAccount = Item.Tag

            Dim result As DialogResult = frm.ShowDialog
            If result = DialogResult.OK Then
                RenderEmailAccountList()
                Me.lstEmailAccounts_SelectedIndexChanged(Nothing, Nothing)
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Delete Account"
    ''' <summary>
    ''' Allows the user to remove an email account.
    ''' </summary>
    Private Sub btnDeleteAccount_LinkClicked(ByVal Sender As Object) Handles btnDeleteAccount.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        If Me.lstEmailAccounts.SelectedItems.Count > 0 Then
            Dim result As DialogResult = MessageBox.Show("Are you sure you would like to remove the selected account?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                Dim Item As MagnoListBoxItem = lstEmailAccounts.SelectedItems.Item(0)
                ' The account is removed from settings by the object kept in Tag, and its item is
                ' removed directly instead of rebuilding the list.
                Plugin.Settings.PluginEmailAccounts.Remove(Item.Tag)
                Me.lstEmailAccounts.Items.Remove(Item)
                ' An enabled plugin is restarted with Disable then Enable after a removal, while a
                ' disabled plugin is left off.
                If Plugin.PluginEnabled Then
                    Plugin.Disable()
                    Plugin.Enable()
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "List Click Events"
    ''' <summary>
    ''' Double-clicking opens the same edit dialog as the View link, but does not resync the buttons
    ''' afterwards.
    ''' </summary>
    Private Sub lstEmailAccounts_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEmailAccounts.DoubleClick
        Cursor.Current = Cursors.WaitCursor
        If Me.lstEmailAccounts.SelectedItems.Count > 0 Then
            Dim Item As MagnoListBoxItem = lstEmailAccounts.SelectedItems.Item(0)

            Dim frm As New frmAccountSettings
            frm.CurrentMode = TheCurrentMode.Edit
            frm.CurrentAccount = Item.Tag

            Dim result As DialogResult = frm.ShowDialog
            If result = DialogResult.OK Then
                RenderEmailAccountList()
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Settings"
    Private Sub btnSettings_LinkClicked(ByVal Sender As Object) Handles btnSettings.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim frm As New frmSettings
        frm.Plugin = Plugin
        frm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Check Now"
    Private Sub btnRunNow_LinkClicked(ByVal Sender As Object)
    End Sub
#End Region

#Region "Updating The Status List"
    Public Sub UpdateCheck(ByVal Checking As Boolean)
        If Checking = False Then
            ' When a check ends, the link follows PluginEnabled rather than simply being
            ' re-enabled, so it stays off for a disabled plugin.
            Me.lblCheckNow.Enabled = Plugin.PluginEnabled
        ElseIf Checking = True Then
            Me.lblCheckNow.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Finds the first item whose account name matches the reported account and rewrites its text;
    ''' items with no account in Tag are skipped. For example, status "Checking" turns "Work|user1"
    ''' into "Work|Checking". Any exception during the update is caught and ignored.
    ''' </summary>
    Public Sub RefreshList(ByVal EmailAccount As FendeTix.DranoTro.Components.MailServer, ByVal Status As String)
        Try
            Dim Item As MagnoListBoxItem
            For Each Item In lstEmailAccounts.Items
                Dim Account As FendeTix.DranoTro.Components.MailServer = Item.Tag
                If Not Account Is Nothing Then
                    If Account.MailAccountName = EmailAccount.MailAccountName Then
                        Item.Text = Account.MailAccountName & "|" & Status
                        Exit For
                    End If
                End If
            Next
            lstEmailAccounts.Refresh()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Check Now Button"
    Private Sub lblCheckNow_LinkClicked(ByVal Sender As Object) Handles lblCheckNow.LinkClicked
        ' A check is requested by restarting the plugin, but only when no check is already
        ' running. The link is disabled at once, and UpdateCheck enables it again when OnCheck
        ' reports the check has finished.
        If Not Me.Plugin.Checking Then
            Me.lblCheckNow.Enabled = False
            Me.Plugin.Disable()
            Me.Plugin.Enable()
        End If
    End Sub
#End Region

#Region "Plugin Events"
    Private Sub varPlugin_OnCheck(ByVal Checking As Boolean)
        ' Invoke waits until UpdateCheck has run on the form's thread, passing Checking through
        ' the object array.
        Me.Invoke(New del_onChecking(AddressOf UpdateCheck), New Object() {Checking})
    End Sub
    Private Sub varPlugin_OnUpdateStatus(ByVal EmailAccount As FendeTix.DranoTro.Components.MailServer, ByVal Status As String)
        ' The account and status are passed through Invoke to RefreshList in the same order as the
        ' del_RefreshList parameters.
        Me.Invoke(New del_RefreshList(AddressOf RefreshList), New Object() {EmailAccount, Status})
    End Sub
#End Region

#End Region
End Class
#End Region
