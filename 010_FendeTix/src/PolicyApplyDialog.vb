' Re-applies a named security policy to every user who inherits from it, on a background thread
' while the dialog stays modal. Loading the form starts one worker, which looks up the policy,
' walks all users, writes each matching user's name to the status label and saves that user's
' rebuilt restrictions. The worker then sets the result on the form's thread: OK when the walk
' finished, and Cancel when the policy or user list was missing or an exception occurred.
Imports System.Threading


Public Class PolicyApplyDialog
    Dim varCurrentPolicyName As String
    Dim varCurrentThread As Thread

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property CurrentPolicyName() As String
        Get
            Return varCurrentPolicyName
        End Get
        Set(ByVal value As String)
            varCurrentPolicyName = value
        End Set
    End Property

    Public Function Policy_Apply() As Boolean
        ' Only the first call starts a worker; later calls do nothing while the field still holds
        ' a thread.
        If varCurrentThread Is Nothing Then
            varCurrentThread = New Thread(New ThreadStart(AddressOf Policy_Apply_Thread))
            varCurrentThread.Start()
        End If
    End Function

    Public Sub Policy_Apply_Thread()
        Thread.Sleep(500)
        Dim Result As DialogResult
        Try
            Dim currentPolicy As DranoTro.Components.UserSecurityPolicy = DranoTro.Components.PolicyManagement.Policy_Retrieve(CurrentPolicyName)


            If Not currentPolicy Is Nothing Then
                Dim currentUsers As DranoTro.Components.ObjectBaseCollection = DranoTro.Components.UserManagement.User_RetrieveUsers()

                If Not currentUsers Is Nothing Then
                    For Each currentUser As DranoTro.Components.User In currentUsers
                        ' A user is rewritten only if it inherits a policy and that policy's name
                        ' equals this one's, so users inheriting another policy are skipped.
                        If currentUser.User_SecurityRestrictions.PolicyInherits And currentUser.User_SecurityRestrictions.PolicyInheritedFrom = currentPolicy.PolicyName Then
                            lblStatus.Text = "Applying policy to " & currentUser.User_Name
                            currentUser.User_SecurityRestrictions = currentUser.User_SecurityRestrictions.InheritFrom(currentPolicy)
                            ' The merged restrictions are saved under the user's existing name.
                            DranoTro.Components.UserManagement.User_Edit( _
                            currentUser.User_Name, currentUser)
                        End If
                    Next
                    ' OK is returned even when no user matched.
                    Result = DialogResult.OK
                Else
                    'users collection is nothing.
                    Result = Windows.Forms.DialogResult.Cancel
                End If
            Else
                'there is no policy with the provided policy name
                Result = Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As Exception
            'something went wrong with collecting data.
            Result = Windows.Forms.DialogResult.Cancel
        End Try
        ' The result is set on the dialog's own thread, so that its modal loop wakes and closes it.
        Me.BeginInvoke(New MethodInvoker(Sub() Me.DialogResult = Result))
    End Sub

    Private Sub PolicyApplyDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Me.Policy_Apply()
    End Sub

    Private Sub PolicyApplyDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not varCurrentThread Is Nothing Then
            ' Clicking Cancel sets a result that closes the dialog and reaches this handler, so a
            ' worker that is still running is aborted before it reaches the remaining users.
            varCurrentThread.Abort()
            varCurrentThread = Nothing
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

End Class
