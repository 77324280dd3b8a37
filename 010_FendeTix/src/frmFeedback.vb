''' <summary>
''' Form that collects a feedback submission and sends it to a remote web service without blocking
''' the UI. On load it preselects an operating-system entry from the running OS version and the
''' first type entry. The submit button checks the required fields and then calls Submit. Submit
''' copies the text box values into private fields, disables input and starts a thread running
''' xSubmit. That thread reads only those fields, calls the service, and passes the outcome through
''' xRender to RenderMessage on the UI thread, which either re-enables the form with an error
''' balloon or confirms and closes it.
''' </summary>
Public Class frmFeedback

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private varAssemblyKey As String
    Public Property AssemblyKey() As String
        Get
            Return varAssemblyKey
        End Get
        Set(ByVal value As String)
            varAssemblyKey = value
        End Set
    End Property
    ''' <summary>
    ''' Maps the runtime Windows version number to a list entry by major, then minor, number. For
    ''' example, 6.1 gives "Microsoft Windows 7" and 5.1 gives "Microsoft Windows XP". Any major
    ''' number other than 4, 5 or 6 (such as 10), an unmatched minor number, or any exception
    ''' selects "Other".
    ''' </summary>
    Public Sub SelectOperatingSystem()
        Try
            Select Case System.Environment.OSVersion.Version.Major
                Case 6
                    Select Case System.Environment.OSVersion.Version.Minor
                        Case 1
                            Me.lstOperatingSystem.SelectedItem = "Microsoft Windows 7"
                        Case 0
                            Me.lstOperatingSystem.SelectedItem = "Microsoft Windows Vista"
                        Case Else
                            Me.lstOperatingSystem.SelectedItem = "Other"
                    End Select
                Case 5
                    Select Case System.Environment.OSVersion.Version.Minor
                        Case 2
                            Me.lstOperatingSystem.SelectedItem = "Microsoft Windows Server 2003"
                        Case 1
                            Me.lstOperatingSystem.SelectedItem = "Microsoft Windows XP"
                        Case 0
                            Me.lstOperatingSystem.SelectedItem = "Microsoft Windows 2000"
                        Case Else
                            Me.lstOperatingSystem.SelectedItem = "Other"
                    End Select
                Case 4
                    Select Case System.Environment.OSVersion.Version.Minor
                        Case 9
                            Me.lstOperatingSystem.SelectedItem = "Microsoft Windows Me"
                        Case 1
                            Me.lstOperatingSystem.SelectedItem = "Microsoft Windows 98"
                        Case 0
                            Me.lstOperatingSystem.SelectedItem = "Microsoft Windows 95"
                        Case Else
                            Me.lstOperatingSystem.SelectedItem = "Other"
                    End Select
                Case Else
                    Me.lstOperatingSystem.SelectedItem = "Other"
            End Select
        Catch ex As Exception
            Me.lstOperatingSystem.SelectedItem = "Other"
        End Try
    End Sub
    ''' <summary>
    ''' Signature matches RenderMessage so Control.Invoke can call it with an object array of the
    ''' same three arguments.
    ''' </summary>
    Delegate Sub del_RenderMessage(ByVal Good As Boolean, ByVal Message As String, ByVal Title As String)
    ''' <summary>
    ''' These three fields are filled on the UI thread in Submit, so the worker thread never reads
    ''' controls directly.
    ''' </summary>
    Private mSummary As String
    Private mDescription As String
    Private mEmail As String

    ''' <summary>
    ''' Called from the worker thread. Invoke runs RenderMessage on the UI thread and waits for it.
    ''' The IsDisposed check skips rendering once the form has closed, and an
    ''' InvalidOperationException, such as one from a handle destroyed between the check and the
    ''' call, is ignored.
    ''' </summary>
    Private Sub xRender(ByVal Good As Boolean, ByVal Message As String, ByVal Title As String)
        Try
            If Not Me.IsDisposed Then Me.Invoke(New del_RenderMessage(AddressOf RenderMessage), New Object() {Good, Message, Title})
        Catch ex As InvalidOperationException
        End Try
    End Sub
    Public Sub Submit()
        Dim threadSubmit As System.Threading.Thread
        ' Input is disabled before the thread starts so a second submission cannot begin while one
        ' is running.
        progWait.Visible = True
        pnlSubmit.Enabled = False
        btnSubmit.Enabled = False
        mSummary = txtSummary.Text
        mDescription = txtDescription.Text
        mEmail = txtEmail.Text
        threadSubmit = New System.Threading.Thread(AddressOf xSubmit)
        threadSubmit.Start()
    End Sub
    ''' <summary>
    ''' Runs on the background thread. A service exception produces the same error message as a
    ''' False result, so the user sees one retryable failure either way.
    ''' </summary>
    Public Sub xSubmit()
        Try
            Dim varResults As Boolean = DranoTro.Components.WebServicesLayer.Services.DraderelService.Products_SubmitRequestOrDefect(mSummary, mDescription, " Version: " & Environment.OSVersion.Version.ToString, Application.ProductName & " Version: " & Application.ProductVersion, "", mEmail, "", "YOUR_SERVICE_KEY")
            If varResults = True Then
                xRender(varResults, "Thank you for taking the time to submit.  Your submission has been successfully received.", Application.ProductName)
            Else
                xRender(varResults, "An error occurred while processing the request.  Please try again.", "Error Submitting")
            End If
        Catch ex As Exception
            xRender(False, "An error occurred while processing the request.  Please try again.", "Error Submitting")
        End Try
    End Sub
    ''' <summary>
    ''' On failure the controls are restored so the user can edit and retry. On success the form
    ''' closes after the message box is dismissed.
    ''' </summary>
    Public Sub RenderMessage(ByVal Good As Boolean, ByVal Message As String, ByVal Title As String)
        If Good = False Then
            progWait.Visible = False
            pnlSubmit.Enabled = True
            btnSubmit.Enabled = True
            DraderelBalloon.Show(Message, Title, Me.btnSubmit, BalloonTooltipIcon.Error, True)
        ElseIf Good = True Then
            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub
    Private Sub frmRequestOrDefect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SelectOperatingSystem()
        ' Index 0 is the type for which btnSubmit_Click requires an email address.
        lstType.SelectedIndex = 0
        txtSummary.Select()
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' Ignores clicks while a submission is in progress.
        If btnSubmit.Enabled = False Then Exit Sub
        ' Trim makes whitespace-only input count as empty, so "   " fails this check.
        If txtSummary.Text.Trim.Length = 0 Then
            DraderelBalloon.Show("Please specify a summary for this submittal.", "Specify Summary", Me.txtSummary, BalloonTooltipIcon.Error, True)
            Exit Sub
        End If
        If txtDescription.Text.Trim.Length = 0 Then
            DraderelBalloon.Show("Please specify a description for this submittal.", "Specify Description", Me.txtDescription, BalloonTooltipIcon.Error, True)
            Exit Sub
        End If
        If lstType.SelectedIndex = 0 And txtEmail.Text.Trim.Length = 0 Then
            DraderelBalloon.Show("Because you are submitting a question or comment regarding the product, please specify your email address.", "Specify Email", Me.txtEmail, BalloonTooltipIcon.Error, True)
            Exit Sub
        End If
        Submit()
    End Sub
End Class
