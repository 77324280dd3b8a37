' Shows a status window that positions itself, animates a progress bar, stays on top and hands
' PerformUpgrade to a worker thread, which queues the form's own Close back onto the UI thread.
' Separately, UpgradeSecurityPolicies turns CurrentEncodedXml into per-user security policies.
' GetSubString splits the text into a table of user name to restriction block.
' GenerateRestrictionPolicy then maps each block's disabled Allow_ flags to restricted operation
' names, which are set on the retrieved user. CurrentEncodedXml must be assigned before that call,
' and SetOperation lets worker code update the status label through the UI thread.
Imports FendeTix.DranoTro.Components

Public Class frmFileSystemUpgrade
    ''' <summary>
    ''' Its signature matches SetStatus, so SetOperation can wrap SetStatus in it for
    ''' Control.Invoke.
    ''' </summary>
    Public Delegate Sub SetStatusDelegate(ByVal Status As String)
    ''' <summary>
    ''' Only UpgradeSecurityPolicies reads this field. When it is Nothing or empty, GetSubString
    ''' returns an empty table and no user is touched.
    ''' </summary>
    Public CurrentEncodedXml As String

    Private Sub frmFileSystemUpgrade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        DraderelProgress1.Animated = True
        Me.TopMost = True

        ' The work runs off the UI thread so the form can paint and animate meanwhile; the thread
        ' object is neither joined nor kept.
        Dim NewTHread As New System.Threading.Thread(AddressOf PerformUpgrade)
        NewTHread.Start()
    End Sub

    Public Sub PerformUpgrade()
        ' This runs on the worker thread, so Close is marshalled to the UI thread; BeginInvoke
        ' queues it and returns without waiting for the form to close.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    ''' <summary>
    ''' Any exception ends the whole pass, and users not yet reached are left unchanged.
    ''' </summary>
    Public Sub UpgradeSecurityPolicies()
        Dim Entries As System.Collections.Hashtable

        Dim thisUser As User
        Dim UserName As String

        Try
            ' Yields a table from user name to that user's restriction block, tags included. For
            ' example, a name bob followed by a block holding
            ' <Allow_usersAdd>false</Allow_usersAdd> gives one entry keyed bob, which later
            ' restricts UsersAdd.
            Entries = GetSubString(CurrentEncodedXml, "<User_SecurityRestrictions>", "</User_SecurityRestrictions>")
            If Entries.Count > 0 Then
                For Each UserName In Entries.Keys
                    ' A name for which ReturnObject gives Nothing is skipped.
                    thisUser = UserManagement.User_Retrieve(UserName).ReturnObject()
                    If Not thisUser Is Nothing Then
                        Try
                            ' Failures while adding the location or department are swallowed here,
                            ' so they don't stop the policy from being assigned below.
                            DranoTro.Session.Server.CurrentSession.Lists(TheObjectType.Location).Add(thisUser.User_Location)
                            DranoTro.Session.Server.CurrentSession.Lists(TheObjectType.Department).Add(thisUser.User_Department)
                        Catch ex As Exception

                        End Try
                        ' Entries returns Object, which is converted implicitly to the String
                        ' parameter of GenerateRestrictionPolicy.
                        thisUser.User_SecurityRestrictions = GenerateRestrictionPolicy(thisUser, Entries(UserName))
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub SetOperation(ByVal Status As String)
        ' Invoke blocks the caller until SetStatus has run on the thread that owns the form, so
        ' the label is only touched from that thread.
        Me.Invoke(New SetStatusDelegate(AddressOf SetStatus), New Object() {Status})
    End Sub

    Public Sub SetStatus(ByVal Status As String)
        lblOperation.Text = Status
        ' DoEvents pumps pending messages so the new text repaints at once, even while the UI
        ' thread is otherwise busy.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Each check looks for one exact, case-sensitive literal, so only a tag whose value is
    ''' lowercase false with no spaces restricts anything. A missing tag, true or False leaves the
    ''' operation allowed. Most account and interface flags map to TheSecurityOperation names, while
    ''' the work-order field flags map to fixed WorkOrders_Fields_ keys. A Nothing Text throws on
    ''' the first IndexOf.
    ''' </summary>
    Public Function GenerateRestrictionPolicy(ByVal user As DranoTro.Components.User, ByVal Text As String) As UserSecurityPolicy
        ' The policy starts with no restrictions, so the result lists only operations explicitly
        ' turned off in Text.
        Dim Policy As New UserSecurityPolicy

        If Text.IndexOf("<Allow_addWorkOrders>false</Allow_addWorkOrders>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.AddWorkOrders.ToString())
        End If

        If Text.IndexOf("<Allow_editWorkOrders>false</Allow_editWorkOrders>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.EditWorkOrders.ToString())
        End If

        If Text.IndexOf("<Allow_editRequester>false</Allow_editRequester>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Requester")
        End If

        If Text.IndexOf("<Allow_editDepartment>false</Allow_editDepartment>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Department")
        End If

        If Text.IndexOf("<Allow_editLocation>false</Allow_editLocation>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Location")
        End If

        If Text.IndexOf("<Allow_editTechnician>false</Allow_editTechnician>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Technician(s)")
        End If

        If Text.IndexOf("<Allow_editSummary>false</Allow_editSummary>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Summary")
        End If

        If Text.IndexOf("<Allow_editProblemDescription>false</Allow_editProblemDescription>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Description")
        End If

        If Text.IndexOf("<Allow_editProblemResolution>false</Allow_editProblemResolution>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Resolution")
        End If

        If Text.IndexOf("<Allow_editDateAssigned>false</Allow_editDateAssigned>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Date Assigned")
        End If

        If Text.IndexOf("<Allow_editDateCompleted>false</Allow_editDateCompleted>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Date Completed")
        End If

        If Text.IndexOf("<Allow_editDateDue>false</Allow_editDateDue>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Date Due")
        End If

        If Text.IndexOf("<Allow_editCategory>false</Allow_editCategory>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Category")
        End If

        If Text.IndexOf("<Allow_editCompany>false</Allow_editCompany>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Company")
        End If

        If Text.IndexOf("<Allow_editHours>false</Allow_editHours>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Hours")
        End If

        If Text.IndexOf("<Allow_editCharge>false</Allow_editCharge>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Charge")
        End If

        If Text.IndexOf("<Allow_editStatus>false</Allow_editStatus>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Status")
        End If

        If Text.IndexOf("<Allow_editPriority>false</Allow_editPriority>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Priority")
        End If

        If Text.IndexOf("<Allow_approveWorkOrder>false</Allow_approveWorkOrder>") > -1 Then
            Policy.RestrictedOperations.Add("WorkOrders_Fields_Approved")
        End If

        If Text.IndexOf("<Allow_deleteWorkOrders>false</Allow_deleteWorkOrders>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.DeleteWorkOrders.ToString())
        End If

        If Text.IndexOf("<Allow_webInterface>false</Allow_webInterface>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.WebInterface.ToString())
        End If

        If Text.IndexOf("<Allow_modifyDirectories>false</Allow_modifyDirectories>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.ModifyDirectories.ToString())
        End If

        If Text.IndexOf("<Allow_clientInterface>false</Allow_clientInterface>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.ClientInterface.ToString())
        End If

        If Text.IndexOf("<Allow_accessUserManager>false</Allow_accessUserManager>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.AccessUserManager.ToString())
        End If

        If Text.IndexOf("<Allow_usersListUsersContents>false</Allow_usersListUsersContents>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.AccessUserManager.ToString())
        End If

        If Text.IndexOf("<Allow_usersAccessOtherAccounts>false</Allow_usersAccessOtherAccounts>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.UserAccessOtherAccounts.ToString())
        End If

        If Text.IndexOf("<Allow_usersAdd>false</Allow_usersAdd>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.UsersAdd.ToString())
        End If

        If Text.IndexOf("<Allow_usersModify>false</Allow_usersModify>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.UsersModify.ToString())
        End If

        If Text.IndexOf("<Allow_usersDelete>false</Allow_usersDelete>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.UsersDelete.ToString())
        End If

        If Text.IndexOf("<Allow_usersModifySelfAccount>false</Allow_usersModifySelfAccount>") > -1 Then
            Policy.RestrictedOperations.Add(TheSecurityOperation.UsersModifySelfAccount.ToString())
        End If

        Return Policy
    End Function

    ''' <summary>
    ''' Walks Text forward in four steps: find the next &lt;User_Name&gt; value, then the first
    ''' BeginningIndicator after it, then the first EndIndicator after that. The span from
    ''' BeginningIndicator through EndIndicator is stored under the name, and the scan continues
    ''' after it. Any missing marker ends the scan, returning what was found so far. Names are
    ''' stored as written, untrimmed, and Hashtable string keys compare case-sensitively.
    ''' </summary>
    Public Function GetSubString(ByVal Text As String, ByVal BeginningIndicator As String, ByVal EndIndicator As String) As Hashtable
        Dim CurrentUser As String
        Dim CurrentText As String

        Dim ReturnHash As New Hashtable

        CurrentText = Text
        ' Comparing a String to Nothing with = treats Nothing and the empty string alike, so the
        ' loop stops when the text is used up or was Nothing from the start.
        While Not CurrentText = Nothing
            If CurrentText.IndexOf("<User_Name>") > -1 Then
                ' Cuts away everything through the opening tag, so CurrentText now starts at the
                ' name itself.
                CurrentText = CurrentText.Substring(CurrentText.IndexOf("<User_Name>") + "<User_Name>".Length)

                ' A name without "</User_Name>" ends the scan, as a missing tag below does.
                If CurrentText.IndexOf("</User_Name>") = -1 Then Exit While
                CurrentUser = CurrentText.Substring(0, CurrentText.IndexOf("</User_Name>"))
            Else
                Exit While
            End If

            If CurrentText.IndexOf(BeginningIndicator) > -1 Then
                ' The search starts at the name, so the block taken is the first
                ' BeginningIndicator anywhere after this name.
                CurrentText = CurrentText.Substring(CurrentText.IndexOf(BeginningIndicator))
            Else
                Exit While
            End If

            If CurrentText.IndexOf(EndIndicator) > -1 Then
                ' A user name that appears again keeps its first block, and the scan goes on.
                If Not ReturnHash.ContainsKey(CurrentUser) Then ReturnHash.Add(CurrentUser, CurrentText.Substring(0, CurrentText.IndexOf(EndIndicator) + EndIndicator.Length))
                ' Moves past this block so the next pass looks for the next <User_Name> after it,
                ' even when the entry was not added because the name was already present.
                CurrentText = CurrentText.Substring(CurrentText.IndexOf(EndIndicator) + EndIndicator.Length)
            Else
                Exit While
            End If
        End While

        Return ReturnHash
    End Function


End Class
