' Runs a six-step wizard that audits one or more computers by IP address and saves each one as an
' asset record. The user enters a single address, a comma list or a dash range, and then the
' network credentials. Every step change goes through the CurrentStep setter, which marshals
' GenerateStep onto the UI thread to swap panels and button states. Reaching step five starts a
' worker thread that audits each address in CurrentIps, creates or edits an asset, and collects a
' success or error item in a shared status list. When the worker finishes it advances to step six,
' which shows that list.
Imports System.Net
Imports System.Threading
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management

Public Class frmAssetAudit
    Inherits System.Windows.Forms.Form

#Region "Variables"
#Region "Current Step and Anim"
    ''' <summary>
    ''' Used with Invoke so the CurrentStep setter works whether it is called from the UI thread or
    ''' from the audit worker.
    ''' </summary>
    Delegate Sub GenerateStep_Delegate(ByVal Value As TheCurrentStep)

    ''' <summary>
    ''' Load assigns Step_One again through the property, so GenerateStep still runs for the first
    ''' panel.
    ''' </summary>
    Private varCurrentStep As TheCurrentStep = TheCurrentStep.Step_One
    Public Property CurrentStep() As TheCurrentStep
        Get
            Return varCurrentStep
        End Get

        Set(ByVal Value As TheCurrentStep)
            varCurrentStep = Value
            ' Invoke runs GenerateStep on the UI thread and waits for it; this is needed because
            ' the worker thread sets CurrentStep when it finishes.
            Me.Invoke(New GenerateStep_Delegate(AddressOf GenerateStep), Value)
        End Set
    End Property
#End Region

#Region "Remote Wizard"

    ''' <summary>
    ''' Filled from GenerateIps by txtIps_TextChanged and read by the worker; it is Nothing while
    ''' the entry is invalid, and in that case Next stays disabled.
    ''' </summary>
    Private varCurrentIps As ArrayList
    Public Property CurrentIps() As ArrayList
        Get
            Return varCurrentIps
        End Get

        Set(ByVal Value As ArrayList)
            varCurrentIps = Value
        End Set
    End Property

    Private varCurrentAuditThread As Thread
    ''' <summary>
    ''' The worker fills it and PopulateList reads it once step six is shown.
    ''' </summary>
    Private varStatusList As New ArrayList
    ''' <summary>
    ''' Copied from the text boxes on the UI thread in Audit_Begin, so the worker never reads those
    ''' controls.
    ''' </summary>
    Private varAuditUsername As String
    Private varAuditPassword As String

    ''' <summary>
    ''' These delegates let the worker update labels on this form and the list view on the main form
    ''' through Invoke.
    ''' </summary>
    Delegate Sub SetControlText_Delegate(ByVal Target As Control, ByVal Value As String)
    Delegate Sub AddAssetToListView_Delegate(ByVal Item() As Object, ByVal InsertIndex As Integer)
    Delegate Function EditAssetToListView_Delegate(ByVal Item() As Object) As Boolean
    Private varCurrentSpecifiedIP As String
    ''' <summary>
    ''' Setting txtIps.Text raises TextChanged, which recomputes CurrentIps. Ticking chkUpdate
    ''' selects the update branch in the worker when chkCreateNew is clear.
    ''' </summary>
    Public Property CurrentSpecifiedIP() As String
        Get
            Return varCurrentSpecifiedIP
        End Get

        Set(ByVal Value As String)
            varCurrentSpecifiedIP = value

            txtIps.Text = Value

            chkUpdate.Checked = True
        End Set
    End Property
#End Region

#End Region

#Region "Methods"
#Region "Remote Wizard"
    ''' <summary>
    ''' Parses txtIps into a list of addresses and writes either a confirmation or an error into
    ''' txtAuditIpConfirm. It returns Nothing for invalid input. A dash is checked before a comma,
    ''' so "a-b,c" is read as a range that ends at "b,c".
    ''' </summary>
    Function GenerateIps() As ArrayList

        '// Get the IP from the textbox
        Dim varSplit As String = txtIps.Text.Trim()

        '// Check if it's a IP range
        If txtIps.Text.Trim().IndexOf("-") > -1 Then
            Dim args As String() = varSplit.Split("-"c)

            If Not args Is Nothing Then
                Dim StartAddress As String = args(0)
                Dim EndAddress As String = args(1)

                If IP_IsValid(StartAddress) And IP_IsValid(EndAddress) Then
                    txtAuditIpConfirm.Text = "The system will audit all computers within the range of " & StartAddress & " to " & EndAddress & "."

                    Return Audit_GetIPs(StartAddress, EndAddress)
                Else
                    ' After this message the branch falls through to the end of the function,
                    ' which returns Nothing.
                    If Not IP_IsValid(StartAddress) Then
                        txtAuditIpConfirm.Text = "The first IP address in your range is invalid (" & StartAddress & ")."
                    ElseIf Not IP_IsValid(EndAddress) Then
                        txtAuditIpConfirm.Text = "The second IP address in your range is invalid (" & EndAddress & ")."
                    End If
                End If
            Else
                txtAuditIpConfirm.Text = "Please specify a valid IP or range."
                Return Nothing
            End If
        ElseIf txtIps.Text.Trim().IndexOf(",") > -1 Then
            Dim IpList As New ArrayList
            Dim args As String() = varSplit.Split(","c)

            If Not args Is Nothing Then
                ' One invalid entry rejects the whole list. Entries are not trimmed, so a space
                ' after a comma reaches IP_IsValid unchanged.
                For Each IP As String In args
                    If Not IP_IsValid(IP) Then
                        txtAuditIpConfirm.Text = "Invalid address(es) detected."
                        Return Nothing
                    End If

                    IpList.Add(IP)
                Next

                txtAuditIpConfirm.Text = "The system will audit the computers at "

                For i As Integer = 0 To IpList.Count - 1
                    txtAuditIpConfirm.Text &= IpList(i)

                    If Not (i = IpList.Count - 1) Then
                        txtAuditIpConfirm.Text &= ", "
                    Else
                        txtAuditIpConfirm.Text &= "."
                    End If
                Next

                Return IpList
            End If
        Else
            ' With no dash or comma, the trimmed text must itself be one valid address.
            If IP_IsValid(txtIps.Text.Trim()) Then
                Dim ipList As New ArrayList
                ipList.Add(txtIps.Text.Trim())
                txtAuditIpConfirm.Text = "The system will audit the computer at " & txtIps.Text.Trim() & "."

                Return ipList
            Else
                txtAuditIpConfirm.Text = "Please specify a valid IP or range."


                Return Nothing
            End If
        End If

    End Function

    ''' <summary>
    ''' Shows the panel for the given step and sets Back and Next. Steps four, five and six also
    ''' stop or start the audit worker.
    ''' </summary>
    Sub GenerateStep(ByVal Value As TheCurrentStep)
        Select Case Value
            Case TheCurrentStep.Step_One
                btnBack.Enabled = False
                btnNext.Enabled = True

                pnlStep1.BringToFront()
            Case TheCurrentStep.Step_Two
                btnBack.Enabled = True

                ' Here GenerateIps is called only to decide Next's state and refresh the message;
                ' CurrentIps itself comes from txtIps_TextChanged.
                If GenerateIps() Is Nothing Then
                    btnNext.Enabled = False
                Else
                    btnNext.Enabled = True
                End If

                txtIps.Select()

                pnlStep2.BringToFront()
            Case TheCurrentStep.Step_Three
                btnBack.Enabled = True
                ' Matches txtNetworkUsername_TextChanged, so Next needs a non-blank username both
                ' on arrival and while typing.
                btnNext.Enabled = txtNetworkUsername.Text.Trim.Length > 0

                txtNetworkUsername.Select()

                pnlStep3.BringToFront()
            Case TheCurrentStep.Step_Four
                btnBack.Enabled = True

                btnNext.Enabled = True

                pnlStep4.BringToFront()

                ' Going forward or back to step four stops any audit that is still running.
                Audit_EndThread()
            Case TheCurrentStep.Step_Five
                btnBack.Enabled = True
                btnNext.Enabled = False

                pnlStep5.BringToFront()

                ' Runs after the panel is shown, so the status labels on step five are visible
                ' while the worker updates them.
                Audit_Begin()
            Case TheCurrentStep.Step_Six
                btnBack.Enabled = True
                btnNext.Enabled = False

                ' Stops any worker still running and clears its reference before the collected
                ' results are copied into the list box.
                Audit_EndThread()
                PopulateList()

                pnlStep6.BringToFront()
        End Select
    End Sub

    Sub Audit_Begin()
        ' Any earlier worker is stopped and the old results cleared, so a rerun from step four
        ' does not mix results from two runs.
        Audit_EndThread()
        varStatusList.Clear()

        MagnoProgress1.Animated = True

        varAuditUsername = txtNetworkUsername.Text
        varAuditPassword = txtNetworkPassword.Text

        ' The loop runs on its own thread so the form stays responsive; controls are touched only
        ' through Invoke.
        varCurrentAuditThread = New Thread(New ThreadStart(AddressOf Audit_Begin_Thread))
        varCurrentAuditThread.Start()
    End Sub

    ''' <summary>
    ''' Audits each address in turn and records one status item per address; at the end it moves the
    ''' wizard to the next step.
    ''' </summary>
    Sub Audit_Begin_Thread()
        Dim Error_Msg As String
        Dim LocalIp As String = dtFunctions.IP_GetIPAddress.ToString()

        For Each ip As String In CurrentIps
            Dim Username As String
            Dim Password As String
            Dim thisAsset As New Asset
            Dim thisAudit As New AssetAudit(thisAsset)
            Username = varAuditUsername
            Password = varAuditPassword

            ' For the local machine the audit is called with null credentials instead of the
            ' entered ones.
            If ip = LocalIp Then
                Username = vbNullString
                Password = vbNullString
            End If

            Dim currentIP As String = ip

            Try
                Me.Invoke(New SetControlText_Delegate(AddressOf SetControlText), lblStatComputer, currentIP)
                Me.Invoke(New SetControlText_Delegate(AddressOf SetControlText), lblStatStat, "Contacting computer...")

                Dim oHostInfo As IPHostEntry

                Try
                    ' A reverse DNS lookup is used as a reachability check. If it fails, the audit
                    ' is skipped and control jumps to the finish label with an error.
                    oHostInfo = Dns.GetHostByAddress(currentIP)
                Catch ex As Exception
                    Error_Msg = "Unable to contact remote computer.  Unassigned IP or host name."
                    GoTo Audit_Begin_Thread_Finish
                End Try

                Me.Invoke(New SetControlText_Delegate(AddressOf SetControlText), lblStatStat, "Attempting to audit...")

                ' The response decides the path: on success the asset is saved; the three listed
                ' failures each set a readable error.
                Select Case thisAudit.Retrieve(currentIP, Username, Password)
                    Case TheRequestResponse.[True]
                        Me.Invoke(New SetControlText_Delegate(AddressOf SetControlText), lblStatStat, "Audit successful.  Processing information...")

                        thisAsset.Asset_KeepUpToDate = False
                        thisAsset.Asset_Host = ip

                        ' For example, computer name PC01 and owner ACCT give "Workstation: PC01,
                        ' Owner: ACCT", and the asset is allocated to that owner as staff.
                        thisAsset.Asset_Name = "Workstation: " & thisAsset.Asset_ComputerName

                        thisAsset.Asset_Manufacturer = thisAsset.Asset_ComputerManufacturer

                        If Not thisAsset.Asset_PrimaryOwner = "" Then
                            thisAsset.Asset_Name &= ", Owner: " & thisAsset.Asset_PrimaryOwner

                            thisAsset.Asset_AllocatedType = TheObjectType.Staff
                            thisAsset.Asset_AllocatedTo = thisAsset.Asset_PrimaryOwner
                        End If

                        ' Create mode always adds a new record. Update mode edits the record found
                        ' for this IP, and when none is found it jumps back to Create.
                        If chkCreateNew.Checked Then
Create:
                            Dim thisResponse As Response = AssetManagement.Asset_Create(thisAsset)

                            If thisResponse.Response = TheRequestResponse.[True] Then

                                Try
                                    ' The main list view changes only when the main window shows
                                    ' the asset folder. Errors here are swallowed, so a failed
                                    ' refresh does not turn a saved asset into an error.
                                    If modForms.frmMain.CurrentFolderType = TheFolderType.Asset Then
                                        thisAsset.Identifier = CStr(thisResponse.ReturnID)

                                        modForms.frmMain.Invoke(New AddAssetToListView_Delegate(AddressOf modForms.frmMain.AddAssetToListView), New Object() {thisAsset.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames), -1})
                                    End If
                                Catch ex As Exception
                                End Try
                            Else
                                Error_Msg = thisResponse.ToErrorMessage
                            End If
                        ElseIf chkUpdate.Checked Then
                            Dim thisResponse As Response = AssetManagement.Asset_Retrieve(currentIP)

                            If Not thisResponse.Response = TheRequestResponse.[True] Then
                                GoTo Create
                            End If

                            Dim thisExistingAsset As Asset = thisResponse.ReturnObject
                            ' Copies the audited values onto the stored record, so it keeps its
                            ' identifier for the Asset_Edit call.
                            thisAudit.ConvertToAsset(thisExistingAsset)

                            thisResponse = AssetManagement.Asset_Edit(thisExistingAsset.Identifier, _
                                                                     thisExistingAsset)

                            If thisResponse.Response = TheRequestResponse.[True] Then
                                If modForms.frmMain.CurrentFolderType = TheFolderType.Asset Then
                                    modForms.frmMain.Invoke(New EditAssetToListView_Delegate(AddressOf modForms.frmMain.EditAssetToListView), New Object() {thisExistingAsset.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames)})
                                End If
                            Else
                                Error_Msg = thisResponse.ToErrorMessage
                            End If

                        End If
                    Case TheRequestResponse.WmiAudit_Failure_Authentication
                        Error_Msg = "Unable to authenticate user."

                    Case TheRequestResponse.WmiAudit_Failure_RpcUnavailable
                        Error_Msg = "Unable to contact remote WMI service."
                    Case TheRequestResponse.WmiAudit_Failure_Unauthorized
                        Error_Msg = "Unauthorized access to remote computer."
                End Select
            Catch exc As Exception
                Error_Msg = exc.Message
            End Try
Audit_Begin_Thread_Finish:
            ' Error_Msg starts as Nothing, which VB treats as equal to "". Successes are inserted
            ' at the front and errors appended. Example: A ok, B failed, C ok gives C, A, B.
            If Error_Msg = "" Then
                varStatusList.Insert(0, New MagnoListBoxItem("Computer at " & currentIP & " successfully audited|Successful audit.", Nothing, imgGood.ItemImage))
            Else
                varStatusList.Add(New MagnoListBoxItem("Error while auditing " & currentIP & "|" & Error_Msg, Nothing, imgBad.ItemImage))
            End If

            ' Cleared so an error on one address does not mark the next address as failed.
            Error_Msg = ""
        Next

        ' Moves from step five to six through the setter, which runs GenerateStep on the UI
        ' thread.
        Me.CurrentStep = Me.CurrentStep + 1
    End Sub

    ''' <summary>
    ''' Aborts the worker if one exists and drops the reference, so a later Audit_Begin starts a new
    ''' thread. It is called before each start, on steps four and six, and on closing.
    ''' </summary>
    Sub Audit_EndThread()
        If Not varCurrentAuditThread Is Nothing Then
            varCurrentAuditThread.Abort()
            varCurrentAuditThread = Nothing
        End If
    End Sub

    Private Sub SetControlText(ByVal Target As Control, ByVal Value As String)
        Target.Text = Value
    End Sub

    ''' <summary>
    ''' Rebuilds the list box from varStatusList; each item's text joins a summary and a detail with
    ''' "|".
    ''' </summary>
    Sub PopulateList()
        lblList.Items.Clear()

        For Each varStatus As MagnoListBoxItem In varStatusList
            lblList.Items.Add(varStatus)
        Next
    End Sub
#End Region

#End Region

#Region "Subroutines"
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
#End Region

#Region "Events"
#Region "Remote Wizard"
    Private Sub lblMoreInfo_LinkClicked(ByVal Sender As Object) Handles lblMoreInfo.LinkClicked
        ' Toggles the panel and keeps the link visible only while the panel is hidden.
        pnlMoreInfo.Visible = Not pnlMoreInfo.Visible
        lblMoreInfo.Visible = Not pnlMoreInfo.Visible
    End Sub

    Private Sub lblAudit9x_LinkClicked(ByVal Sender As Object) Handles lblAudit9x.LinkClicked
        ' The wait cursor shows while Process.Start launches the default browser on a download
        ' page.
        Cursor.Current = Cursors.WaitCursor

        Process.Start("http://www.microsoft.com/downloads/details.aspx?FamilyId=98A4C5BA-337B-4E92-8C18-A63847760EA5&displaylang=en")

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblAuditNT_LinkClicked(ByVal Sender As Object) Handles lblAuditNT.LinkClicked
        Cursor.Current = Cursors.WaitCursor

        Process.Start("http://www.microsoft.com/downloads/details.aspx?FamilyID=C174CFB1-EF67-471D-9277-4C2B1014A31E&displaylang=en")

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtIps_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIps.TextChanged
        ' Each edit recomputes the address list, so Next is enabled only while the entry parses.
        CurrentIps = GenerateIps()

        If CurrentIps Is Nothing Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Skips the click when the button is disabled.
        If btnNext.Enabled Then
            CurrentStep = CurrentStep + 1
        End If
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If btnBack.Enabled Then
            ' From results, Back returns to step four rather than five, because entering five
            ' would start a new audit at once.
            If CurrentStep = TheCurrentStep.Step_Six Then
                CurrentStep = TheCurrentStep.Step_Four
            Else
                CurrentStep = CurrentStep - 1
            End If
        End If
    End Sub

    Private Sub txtNetworkUsername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetworkUsername.TextChanged
        btnNext.Enabled = txtNetworkUsername.Text.Trim().Length > 0
    End Sub

    Private Sub frmAssetAudit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CurrentStep = TheCurrentStep.Step_One

        ' If the audit plugin is not among the server's installed plugins, the plugin-required
        ' panel covers the wizard and both navigation buttons are disabled.
        If Not CurrentSession.CurrentServerProperties.Settings_InstalledPlugins.Contains("FendeTix.DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit") Then
            pnlPluginRequired.BringToFront()
            btnBack.Enabled = False
            btnNext.Enabled = False
        End If

        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmAssetAudit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Stops a running audit so the worker does not keep invoking onto a closed form.
        Audit_EndThread()
    End Sub

#End Region

    Private Sub lblMore_LinkClicked(ByVal Sender As Object) Handles lblMore.LinkClicked
        ' Same pattern as the other links: wait cursor while the browser is started.
        Cursor.Current = Cursors.WaitCursor

        Process.Start("http://www.fendetix.com/Default.aspx?CurrentPage=16")

        Cursor.Current = Cursors.Default
    End Sub
#End Region
End Class
