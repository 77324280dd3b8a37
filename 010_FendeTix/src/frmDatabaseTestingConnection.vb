''' <summary>
''' Runs a database connection test on a background thread and closes itself with the outcome. On
''' load it positions itself and starts a worker running CheckConnection. The worker calls
''' DatabaseManager.TestConnection and passes the result to the UI thread through Invoke: OK on
''' success, Abort on failure or when DatabaseManager is Nothing, so the property must be set before
''' the form loads. Cancel returns Cancel, and closing the form aborts the worker if it is still
''' referenced.
''' </summary>
Public Class frmDatabaseTestingConnection

    Private varDatabaseManager As FendeTix.DranoTro.Components.Data.DatabaseManagement
    Private varDatabaseThread As System.Threading.Thread

    Public Property DatabaseManager() As FendeTix.DranoTro.Components.Data.DatabaseManagement
        Get
            Return varDatabaseManager
        End Get
        Set(ByVal value As FendeTix.DranoTro.Components.Data.DatabaseManagement)
            varDatabaseManager = value
        End Set
    End Property

    Public Property DatabaseThread() As System.Threading.Thread
        Get
            Return varDatabaseThread
        End Get
        Set(ByVal value As System.Threading.Thread)
            varDatabaseThread = value
        End Set
    End Property

    Private Sub frmDatabaseTestingConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        DatabaseThread = New System.Threading.Thread(AddressOf CheckConnection)
        DatabaseThread.Start()
    End Sub

    Public Sub CheckConnection()
        System.Threading.Thread.Sleep(250)
        Dim connReply As FendeTix.TheRequestResponse

        If DatabaseManager IsNot Nothing Then
            connReply = DatabaseManager.TestConnection(True)

            If connReply = TheRequestResponse.True Then
                ' Invoke runs ReturnResponse on the UI thread, because setting DialogResult from
                ' the worker thread would touch the form across threads; Invoke blocks the worker
                ' until the UI thread has handled the call.
                Me.Invoke(New ReturnResponse_Delegate(AddressOf ReturnResponse), System.Windows.Forms.DialogResult.OK)
            Else
                Me.Invoke(New ReturnResponse_Delegate(AddressOf ReturnResponse), System.Windows.Forms.DialogResult.Abort)
            End If
        Else
            Me.Invoke(New ReturnResponse_Delegate(AddressOf ReturnResponse), System.Windows.Forms.DialogResult.Abort)
        End If
    End Sub

    Public Delegate Sub ReturnResponse_Delegate(ByVal DialogResult As DialogResult)

    Public Sub ReturnResponse(ByVal DialogResult As DialogResult)
        ' Setting DialogResult on a form shown with ShowDialog closes it, which raises Closing.
        Me.DialogResult = DialogResult
    End Sub

    Private Sub frmDatabaseTestingConnection_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If DatabaseThread IsNot Nothing Then
            ' Aborting stops a test that is still running, for example after Cancel, so the worker
            ' cannot Invoke on a form that has already closed.
            DatabaseThread.Abort()
            DatabaseThread = Nothing
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
