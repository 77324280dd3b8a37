''' <summary>
''' Collects a feedback report from the user and sends it to a web service on a background thread,
''' then shows the outcome on the UI thread. On load, the operating system list is preselected from
''' the running Windows version and the first type is chosen. The submit click checks the fields and
''' calls Submit, which copies control values into private fields, locks the form and starts a
''' thread running xSubmit. xSubmit reads only those fields, calls the service, and passes the
''' result through xRender, which uses Invoke to run RenderMessage on the UI thread. Success shows a
''' message box and closes the form; failure unlocks the form and shows a balloon on the submit
''' button.
''' </summary>
Public Class frmFeedback

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        dtFunctions.SetFormLocation(Me)

    End Sub

    ''' <summary>
    ''' Maps major and minor version to a list entry, for example 5.1 selects "Microsoft Windows XP"
    ''' and 4.9 selects "Microsoft Windows Me". An unknown minor under 4 or 5 selects "Other", but
    ''' any other major version leaves the selection unchanged.
    ''' </summary>
    Public Sub SelectOperatingSystem()
        Try
            Select Case Environment.OSVersion.Version.Major
                Case 5
                    Select Case Environment.OSVersion.Version.Minor
                        Case 2
                            lstOperatingSystem.SelectedItem = "Microsoft Windows Server 2003"
                        Case 1
                            lstOperatingSystem.SelectedItem = "Microsoft Windows XP"
                        Case 0
                            lstOperatingSystem.SelectedItem = "Microsoft Windows 2000"
                        Case Else
                            lstOperatingSystem.SelectedItem = "Other"
                    End Select
                Case 4
                    Select Case Environment.OSVersion.Version.Minor
                        Case 9
                            lstOperatingSystem.SelectedItem = "Microsoft Windows Me"
                        Case 1
                            lstOperatingSystem.SelectedItem = "Microsoft Windows 98"
                        Case 0
                            lstOperatingSystem.SelectedItem = "Microsoft Windows 95"
                        Case Else
                            lstOperatingSystem.SelectedItem = "Other"
                    End Select

            End Select
        Catch ex As Exception
            lstOperatingSystem.SelectedItem = "Other"
        End Try
    End Sub

    ''' <summary>
    ''' Snapshots taken on the UI thread in Submit so that xSubmit never reads controls from its
    ''' worker thread.
    ''' </summary>
    Private mSummary As String
    Private mDescription As String
    Private mOperatingSystem As Object
    Private mType As Object
    Private mEmail As String

    Private Sub xRender(ByVal Good As Boolean, ByVal Message As String, ByVal Title As String)
        Try
            ' Invoke blocks the worker until RenderMessage finishes; the exception is swallowed in
            ' case the form's handle goes away between the IsDisposed check and the call.
            If Not Me.IsDisposed Then Me.Invoke(New del_RenderMessage(AddressOf RenderMessage), Good, Message, Title)
        Catch ex As InvalidOperationException
        End Try
    End Sub

    ''' <summary>
    ''' The panel and button stay disabled for the whole request and are re-enabled only by
    ''' RenderMessage on failure, which blocks a second concurrent submit.
    ''' </summary>
    Public Sub Submit()
        progWait.Visible = True
        pnlSubmit.Enabled = False
        btnSubmit.Enabled = False
        mSummary = txtSummary.Text
        mDescription = txtDescription.Text
        mOperatingSystem = lstOperatingSystem.SelectedItem
        mType = lstType.SelectedItem
        mEmail = txtEmail.Text
        Dim myThread As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf xSubmit))
        myThread.Start()
    End Sub

    Public Sub xSubmit()
        Dim Result As Boolean
        Try
            ' The chosen list entry and the product name each get " Version: " and the real
            ' version appended, so the report carries both what the user picked and what is
            ' actually running.
            Result = DranoTro.Components.WebServicesLayer.Services.DraderelService.Products_SubmitRequestOrDefect(mSummary, mDescription, mOperatingSystem & " Version: " & System.Environment.OSVersion.Version.ToString(), Application.ProductName & " Version: " & Application.ProductVersion, mType, mEmail, DranoTro.Forms.modForms.AssemblyKey)

            If Result Then
                xRender(Result, "Thank you for taking the time to submit.  Your submission has been successfully received.", Application.ProductName)
            Else
                xRender(Result, "An error occurred while processing the request.  Please try again.", "Error Submitting")
            End If
        Catch ex As Exception
            ' A thrown exception is reported exactly like a False result, so the user can retry.
            xRender(False, "An error occurred while processing the request.  Please try again.", "Error Submitting")
        End Try

    End Sub

    Delegate Sub del_RenderMessage(ByVal Good As Boolean, ByVal Message As String, ByVal Title As String)
    ''' <summary>
    ''' GoodBool is always True, so the ElseIf branch covers every successful result.
    ''' </summary>
    Public Sub RenderMessage(ByVal Good As Boolean, ByVal Message As String, ByVal Title As String)
        Dim GoodBool As Boolean = True
        If Not Good Then
            progWait.Visible = False
            pnlSubmit.Enabled = True
            btnSubmit.Enabled = True
            DraderelBalloon.Show(Message, Title, btnSubmit, BalloonTooltipIcon.Error, True)
        ElseIf Good = GoodBool Then
            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub frmRequestOrDefect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SelectOperatingSystem()
        ' Index 0 is the type for which btnSubmit_Click demands an email address.
        lstType.SelectedIndex = 0
        txtSummary.Select()
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' Skips validation and submission while a request is in progress and the button is
        ' disabled.
        If btnSubmit.Enabled = True Then
            If txtSummary.Text.Trim.Length = 0 Then
                DraderelBalloon.Show("Please specify a summary for this submittal.", "Specify Summary", txtSummary, BalloonTooltipIcon.Error, True)
            ElseIf txtDescription.Text.Trim.Length = 0 Then
                DraderelBalloon.Show("Please specify a description for this submittal.", "Specify Description", txtDescription, BalloonTooltipIcon.Error, True)
            ElseIf lstType.SelectedIndex = 0 And txtEmail.Text.Trim.Length() = 0 Then
                DraderelBalloon.Show("Because you are submitting a question or comment regarding the product, please specify your email address.", "Specify Email", txtEmail, BalloonTooltipIcon.Error, True)
            Else
                Submit()
            End If
        End If
    End Sub

End Class
