' Shows the clients connected to the server in a list and lets the user message one of them or
' open its properties window. GetClients clears the list, hides it behind pnlHide and disables
' refresh, then fetches the data on a worker thread. The worker stores the result in
' xClientCollection and marshals RenderClients, or ShowError when nothing came back, onto the UI
' thread with Invoke. Properties windows are kept in WindowArrayList so that each client GUID has
' at most one open window.
Imports FendeTix.ColorScheme
Imports FendeTix.DranoTro.RemoteAccess
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Settings


Public Class frmClientManager
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Refresh is disabled while a fetch is running, so this check stops a second worker thread
        ' from starting before the first one has rendered.
        If btnRefresh.Enabled = True Then
            GetClients()
        End If
    End Sub

    ''' <summary>
    ''' Written by the worker thread and read by RenderClients only after Invoke hands control to
    ''' the UI thread.
    ''' </summary>
    Dim xClientCollection() As Object
    Private Delegate Sub del_RenderClients()
    Private var_RenderClients As del_RenderClients
    Public WindowArrayList As New ArrayList
    Dim tempThread As System.Threading.Thread

#Region "Methods And Functions"

    Private Sub frmClientManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color_TabBackColor
        ' Without a TCP connection no fetch is started, and only the error panel is shown.
        If ConnectedTCP = False Then
            pnlError.BringToFront()
            pnlError.Visible = True
        Else
            GetClients()
        End If

    End Sub

    'Calls the function that retrieves all the clients connected
    'to the dranotro server.
    Public Sub GetClients()
        pnlHide.Visible = True
        lstClients.Items.Clear()
        ' Re-enabled only at the end of a successful RenderClients, so F5 and the refresh button
        ' stay inert until then.
        btnRefresh.Enabled = False
        var_RenderClients = New del_RenderClients(AddressOf RenderClients)
        tempThread = New Threading.Thread(AddressOf xGetClients)
        tempThread.Start()
    End Sub

    Private Sub xGetClients()
        xClientCollection = DirectCast(Service.Server_GetClients(), Object())
        If xClientCollection IsNot Nothing Then
            ' Waits one second after the data arrives before rendering.
            Threading.Thread.Sleep(1000)
            Try
                ' Invoke runs RenderClients on the UI thread. If the form is closed or disposed
                ' while the worker is still busy, the exception is swallowed and the result is
                ' dropped.
                Me.Invoke(var_RenderClients)
            Catch ex As ObjectDisposedException
            Catch ex As InvalidOperationException
            End Try
            Exit Sub
        Else
            Try
                Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowError))
            Catch ex As ObjectDisposedException
            Catch ex As InvalidOperationException
            End Try
            Exit Sub
        End If
    End Sub
    Private Sub ShowError()
        pnlError.BringToFront()
        pnlError.Visible = True
    End Sub
    Private Sub RenderClients()
        Try
            ' Each entry is indexed by position. Element 0 is the client GUID and becomes the item
            ' text, which is later compared with Client_GUID and sent as the message receiver.
            ' Elements 1 and 2 fill the next two columns, and the column from element 2 is used as
            ' the recipient name.
            For Each Client As Object In xClientCollection
                If Client IsNot Nothing Then
                    Dim varItem As New ListViewItem()
                    varItem.Text = CStr(Client(0))
                    varItem.SubItems.Add(Client(1))
                    varItem.SubItems.Add(Client(2))
                    lstClients.Items.Add(varItem)
                End If
            Next
            pnlHide.Visible = False
            btnRefresh.Enabled = True
        Catch ex As Exception
            pnlError.BringToFront()
            pnlError.Visible = True
        End Try
    End Sub

    'Enables or disables all the buttons on this form that effects the
    'selected client in the list.
    Private Sub lstClients_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstClients.SelectedIndexChanged
        ' Selecting more than one item matches no case, so the buttons keep their current state.
        Select Case lstClients.SelectedItems.Count
            Case 0
                btnMessage.Enabled = False
                btnProperties.Enabled = False
                Exit Sub
            Case 1
                ' The row for this client's own GUID cannot be messaged or inspected.
                If lstClients.SelectedItems(0).Text = ClientProperties.Client_GUID Then
                    btnMessage.Enabled = False
                    btnProperties.Enabled = False
                    Exit Sub
                End If
                btnMessage.Enabled = True
                btnProperties.Enabled = True
                Exit Sub
        End Select
    End Sub
    'Opens a new window that lets the user send a network message to a select
    'client system
    Private Sub btnMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMessage.Click
        If btnMessage.Enabled = False Then Exit Sub
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If lstClients.SelectedItems.Count = 1 Then
            Dim frmMessageWindow As New frmMessage
            frmMessageWindow.txtFrom.Text = CurrentUser.User_Name
            ' SubItems(2) is the third column, which was filled from element 2 of the client
            ' entry.
            frmMessageWindow.txtTo.Text = lstClients.SelectedItems.Item(0).SubItems(2).Text
            frmMessageWindow.Message_ReceiverGUID = lstClients.SelectedItems.Item(0).Text
            frmMessageWindow.Message_SenderGUID = ClientProperties.Client_GUID
            frmMessageWindow.MinimizeBox = False
            frmMessageWindow.ShowDialog()
            ' ShowDialog blocks until the message window closes; a modal form is not disposed on
            ' close, so it is disposed explicitly here.
            frmMessageWindow.Dispose()
        End If
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    'Opens a new window that displays the properties of the selected 
    'client system
    Private Sub btnProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperties.Click
        If btnProperties.Enabled = False Then Exit Sub
        If lstClients.SelectedItems.Count <> 1 Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' If a properties window for the selected GUID is already open, it is brought to the front
        ' instead of opening a duplicate.
        For Each t_Props As frmClientProperties In WindowArrayList
            If t_Props.xGUID = lstClients.SelectedItems.Item(0).Text Then
                t_Props.BringToFront()
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
        Next
        Dim NewWindow As New frmClientProperties(lstClients.SelectedItems.Item(0).Text)
        ' The Closed handler removes the window from WindowArrayList, which lets a later click
        ' open a fresh window for the same GUID.
        AddHandler NewWindow.Closed, AddressOf Me.OnFrmPropertiesClose
        NewWindow.Show()
        Me.WindowArrayList.Add(NewWindow)
        Cursor.Current = Cursors.Default
    End Sub
    'Takes care of the properties form when it closes
    Public Sub OnFrmPropertiesClose(ByVal sender As Object, ByVal e As EventArgs)
        ' Removes the window by reference, using the sender of the Closed event.
        Me.WindowArrayList.Remove(sender)
    End Sub
    Private Sub frmClientManager_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F5 behaves like the refresh button and is ignored while a fetch is in progress.
        If e.KeyCode = Keys.F5 And btnRefresh.Enabled = True Then
            GetClients()
        End If
    End Sub
    Private Sub frmClientManager_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' BackColor is reapplied on every paint, so a changed Color_TabBackColor takes effect
        ' without reopening the form.
        Me.BackColor = Color_TabBackColor
    End Sub

#End Region

    Private Sub lstClients_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstClients.ColumnClick
        SortColumn(e.Column, sender, True)
    End Sub

End Class
