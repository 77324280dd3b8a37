' Shows SQL Server names obtained from SQLInfoEnumerator in a list and lets the user pick one,
' running the lookup on a background thread so the dialog stays responsive. Load calls
' RetrieveSqlServers, which shows the searching status and starts the worker thread. The worker
' marshals its results back through Invoke using the two delegates: first the names, then a status
' code. Status 0 means searching, 1 means none found or failed, and 2 means the list is filled.
' The Select button is enabled only while an item is selected, and a double-click closes with OK.
Imports FendeTix.Components
Public Class frmDatabaseBrowseSQLServers

    Public Sub RetrieveSqlServers()
        Me.btnSelect.Enabled = False
        ' Invoke here runs on the UI thread, so the searching panel shows before the worker thread
        ' starts.
        Me.Invoke(New RenderFoundSqlServersList_Delegate(AddressOf Me.RenderFoundSqlServersList), New Object() {0})
        ' The lookup runs off the UI thread so it cannot freeze the form while it waits.
        Dim t As System.Threading.Thread = New System.Threading.Thread(AddressOf Me.RetrieveSqlServers_Thread)
        t.Start()
    End Sub

    Public Sub RetrieveSqlServers_Thread()
        Try
            Dim SqlEnum As New SQLInfoEnumerator
            Dim SqlServers() As String = SqlEnum.EnumerateSQLServers

            ' A Nothing result is reported as status 1, the same as an exception.
            If SqlServers IsNot Nothing Then
                ' Controls must be updated on the thread that created them, so both calls go
                ' through Invoke, filling the list before the status panel is hidden.
                Me.Invoke(New RenderSqlServersList(AddressOf Me.RenderSqlServers), New Object() {SqlServers})
                Me.Invoke(New RenderFoundSqlServersList_Delegate(AddressOf Me.RenderFoundSqlServersList), New Object() {2})
            Else
                Me.Invoke(New RenderFoundSqlServersList_Delegate(AddressOf Me.RenderFoundSqlServersList), New Object() {1})
            End If
        Catch ex As Exception
            ' Status 1 is reported only when Handle is not IntPtr.Zero; otherwise the failure is
            ' silently dropped.
            If Me.Handle = IntPtr.Zero Then
            Else
                Me.Invoke(New RenderFoundSqlServersList_Delegate(AddressOf Me.RenderFoundSqlServersList), New Object() {1})
            End If
        End Try
    End Sub


    Public Delegate Sub RenderFoundSqlServersList_Delegate(ByVal Status As Integer)
    Public Delegate Sub RenderSqlServersList(ByVal SqlServers() As String)

    Public Sub RenderSqlServers(ByVal SqlServers() As String)
        Me.lstSQLServers.Items.Clear()
        For Each SqlServer As String In SqlServers
            Me.lstSQLServers.Items.Add(SqlServer)
        Next
    End Sub

    ''' <summary>
    ''' Values other than 0, 1 and 2 change nothing. Status 2 hides the whole panel, so the progress
    ''' bar's visibility is left as it was.
    ''' </summary>
    Public Sub RenderFoundSqlServersList(ByVal Status As Integer)
        Select Case Status
            Case 0
                Me.pnlSearchingSqlServersStatus.Visible = True
                Me.lblSearchSqlServersStatus.Text = "Searching for existing instances..."
                Me.progSearchingSqlServers.Visible = True
            Case 1
                Me.pnlSearchingSqlServersStatus.Visible = True
                Me.lblSearchSqlServersStatus.Text = "No existing instances were found."
                Me.progSearchingSqlServers.Visible = False
            Case 2
                Me.pnlSearchingSqlServersStatus.Visible = False

        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' With nothing selected the click does nothing, so the dialog returns OK only when a
        ' server is chosen.
        If Me.lstSQLServers.SelectedIndex > -1 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub frmDatabaseBrowseSQLServers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        RetrieveSqlServers()
    End Sub

    Private Sub lstSQLServers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSQLServers.DoubleClick
        If Me.lstSQLServers.SelectedIndex > -1 Then
            Me.btnSelect.Enabled = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else : Me.btnSelect.Enabled = False
        End If
    End Sub

    Private Sub lstSQLServers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSQLServers.SelectedIndexChanged
        If Me.lstSQLServers.SelectedIndex > -1 Then
            Me.btnSelect.Enabled = True
        Else
            Me.btnSelect.Enabled = False
        End If
    End Sub


End Class
