' A wizard form that asks a central web service whether a product update exists, lists the offered
' update, downloads the one the user ticks, and then waits for the user to confirm installation.
' The CurrentMode property drives the whole flow. Setting it marshals RenderStep onto the UI
' thread, which swaps panels and buttons and, in two modes, starts the next piece of work
' (CheckForUpdates or StartDownload). The background check and the Download component's events
' report back only by assigning CurrentMode. CurrentWindowClosed is set while closing and is
' checked before each Invoke and each new step.
Imports System.Threading
Imports System.Web

Public Class frmUpdate

    Public Event OnDownloadCompleted(ByVal DownloadPath As String)
    ''' <summary>
    ''' Default for CurrentUpdateGUID. threadCheckForUpdates also queries this value when the
    ''' product's own version is not newer.
    ''' </summary>
    Private Const CurrentSystemUpdateGUID As String = "ffb48b89-9ee2-43db-a638-e4e19a31905f"
    Private varCurrentUpdateGUID As String = CurrentSystemUpdateGUID
    Private varCurrentProductName As String = "DranoTro System 3.5"
    Private varCurrentProductVersion As String = "3.5"
    ''' <summary>
    ''' Starting in CheckingForUpdates means the first RenderStep, called from Load, immediately
    ''' launches a check.
    ''' </summary>
    Private varCurrentMode As TheCurrentUpdateMode = TheCurrentUpdateMode.CheckingForUpdates
    Private varCurrentWebService As New DranoTro.Components.Services.Central.Service
    Private varCurrentThread As Thread
    Private varCurrentUpdate As DranoTro.Components.Update
    Private varCurrentDownloadPath As String
    ''' <summary>
    ''' Holds update titles already installed. threadCheckForUpdates matches items against it with
    ''' IndexOf, so entries must be strings equal to Update_Title, compared case-sensitively.
    ''' </summary>
    Private varCurrentProductInstallationHistory As New ArrayList
    Private varCurrentProductUpdateName As String
    Private varCurrentWindowClosed As Boolean = False

    Public Property CurrentWindowClosed() As Boolean
        Get
            Return varCurrentWindowClosed
        End Get
        Set(ByVal value As Boolean)
            varCurrentWindowClosed = value
        End Set
    End Property

    Public Property CurrentUpdateGUID() As String
        Get
            Return varCurrentUpdateGUID
        End Get
        Set(ByVal value As String)
            varCurrentUpdateGUID = value
        End Set
    End Property

    Public Property CurrentProductName() As String
        Get
            Return varCurrentProductName
        End Get
        Set(ByVal value As String)
            varCurrentProductName = value
        End Set
    End Property

    Public Property CurrentProductVersion() As String
        Get
            Return varCurrentProductVersion
        End Get
        Set(ByVal value As String)
            varCurrentProductVersion = value
        End Set
    End Property

    Public Property CurrentMode() As TheCurrentUpdateMode
        Get
            Return varCurrentMode
        End Get
        Set(ByVal value As TheCurrentUpdateMode)
            varCurrentMode = value
            ' Invoke runs RenderStep on the UI thread and blocks the caller until it returns. This
            ' is required because the worker thread and download events assign this property.
            ' Because RenderStep may start a check or a download, an assignment can trigger
            ' further work, including a nested assignment that runs synchronously.
            If Not CurrentWindowClosed Then Me.Invoke(New delRenderStep(AddressOf Me.RenderStep))
        End Set
    End Property

    Public Property CurrentWebService() As DranoTro.Components.Services.Central.Service
        Get
            Return varCurrentWebService
        End Get
        Set(ByVal value As DranoTro.Components.Services.Central.Service)
            varCurrentWebService = value
        End Set
    End Property

    Public Property CurrentUpdate() As DranoTro.Components.Update
        Get
            Return varCurrentUpdate
        End Get
        Set(ByVal value As DranoTro.Components.Update)
            varCurrentUpdate = value
        End Set
    End Property

    Public Property CurrentDownloadPath() As String
        Get
            Return varCurrentDownloadPath
        End Get
        Set(ByVal value As String)
            varCurrentDownloadPath = value
        End Set
    End Property

    Public Property CurrentProductInstallationHistory() As ArrayList
        Get
            Return varCurrentProductInstallationHistory
        End Get
        Set(ByVal value As ArrayList)
            varCurrentProductInstallationHistory = value
        End Set
    End Property

    Public Property CurrentProductUpdateName() As String
        Get
            Return varCurrentProductUpdateName
        End Get
        Set(ByVal value As String)
            varCurrentProductUpdateName = value
        End Set
    End Property


    Public Delegate Sub delRenderStep()
    ''' <summary>
    ''' Maps each mode to a panel and to button states. CheckingForUpdates and DownloadingUpdates
    ''' also start work, so rendering either mode twice starts that work twice.
    ''' </summary>
    Public Sub RenderStep()
        Me.Text = CurrentProductName & " Update"
        lblTitle.Text = CurrentProductName & " Update"
        Select Case CurrentMode
            Case TheCurrentUpdateMode.CheckingForUpdates
                btnBack.Enabled = False
                btnNext.Enabled = False
                pnlCollection.CurrentSelectedPanel = pnlStep1
                lblStatus.Text = "Checking for available software updates..."
                If Not CurrentWindowClosed Then CheckForUpdates()
            Case TheCurrentUpdateMode.NoUpdatesFound
                btnNext.Enabled = False
                btnBack.Enabled = True
                btnCancel.Text = "&Close"
                pnlCollection.CurrentSelectedPanel = pnlNoUpdates
                lblStatus.Text = "No available software updates."
                ' The placeholder is replaced in the label's own text, so later visits find no
                ' token and leave the text unchanged.
                lblNoUpdates.Text = lblNoUpdates.Text.Replace("[PRODUCT]", CurrentProductName)
            Case TheCurrentUpdateMode.UpdatesFound
                btnNext.Enabled = True
                btnBack.Enabled = True
                lblStatus.Text = "Available software update(s)."
                RenderUpdateItems()
                pnlCollection.CurrentSelectedPanel = pnlUpdatesAvailable
            Case TheCurrentUpdateMode.InstallUpdates
                btnNext.Enabled = True
                btnBack.Enabled = False
                btnNext.Text = "&Install"
                lblStatus.Text = "Updates ready to install."
                pnlCollection.CurrentSelectedPanel = pnlDownloadComplete
            Case TheCurrentUpdateMode.DownloadingUpdates
                btnBack.Enabled = False
                btnNext.Enabled = False
                pnlCollection.CurrentSelectedPanel = pnlDownload
                lblStatus.Text = "Downloading and installing software updates..."
                StartDownload()
            Case TheCurrentUpdateMode.Error
                btnBack.Enabled = True
                btnNext.Enabled = False
                pnlCollection.CurrentSelectedPanel = pnlError
        End Select
    End Sub
    ''' <summary>
    ''' Each call creates a fresh worker. The previous thread reference is overwritten, not joined.
    ''' </summary>
    Public Sub CheckForUpdates()
        If Not CurrentWindowClosed Then
            varCurrentThread = New Thread(AddressOf threadCheckForUpdates)
            varCurrentThread.Start()
        End If
    End Sub
    ''' <summary>
    ''' Reverse reorders CurrentUpdate.Update_Items in place, and Exit For stops after one control.
    ''' With items A, B, C, the list becomes C, B, A and only C is shown. A second call reverses the
    ''' list again.
    ''' </summary>
    Public Sub RenderUpdateItems()
        If Not CurrentUpdate Is Nothing Then
            pnlUpdateItems.Controls.Clear()
            CurrentUpdate.Update_Items.Reverse()
            Dim CurrentControl As DraderelUpdateControl
            For Each UpdateItem As DranoTro.Components.UpdateItem In CurrentUpdate.Update_Items
                CurrentControl = New DraderelUpdateControl
                CurrentControl.CurrentUpdateItem = UpdateItem
                CurrentControl.Dock = DockStyle.Fill
                pnlUpdateItems.Controls.Add(CurrentControl)
                Exit For
            Next
        End If
    End Sub


    ''' <summary>
    ''' Takes the first ticked update control, saves the file under the user's ApplicationData
    ''' folder using the URL's last segment as its name, and returns while the download runs
    ''' asynchronously. If the window is closed or nothing is ticked, execution falls through to
    ''' NoUpdatesFound.
    ''' </summary>
    Public Sub StartDownload()
        If Not CurrentWindowClosed Then
            For Each Control As DraderelUpdateControl In pnlUpdateItems.Controls
                If Control.chkTitle.Checked Then
                    Dim FileParts() As String = Control.CurrentUpdateItem.Update_DownloadURL.Split("/"c)
                    varCurrentDownloadPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & FileParts(FileParts.Length - 1)
                    If Not CurrentWindowClosed Then Download.BeginDownload(Control.CurrentUpdateItem.Update_DownloadURL, varCurrentDownloadPath)
                    CurrentProductUpdateName = Control.CurrentUpdateItem.Update_Title
                    Return
                End If
            Next
        End If
        CurrentMode = TheCurrentUpdateMode.NoUpdatesFound
    End Sub
    ''' <summary>
    ''' Runs on the worker thread after a one-second pause. If the service reports a newer version,
    ''' it loads update info for CurrentUpdateGUID. Otherwise it loads info for the system GUID and
    ''' reports updates only when some item title is missing from the installation history. Service
    ''' or first-path failures end in Error. A failure to read the system update info ends in
    ''' NoUpdatesFound.
    ''' </summary>
    Public Sub threadCheckForUpdates()
        Thread.Sleep(1000)
        If Not CurrentWindowClosed Then
            Try
                Dim ProductVersion As String = CurrentWebService.Products_getVersion(CurrentUpdateGUID)
                ' Example: service "3.6" against current "3.5" takes this branch; "3.5" against
                ' "3.5" goes to the else path.
                If IsNewerVersion(ProductVersion, CurrentProductVersion) Then
                    ' The service text is HTML-decoded before it is deserialized into an Update
                    ' object.
                    Dim UpdateDataRaw As String = HttpUtility.HtmlDecode(CurrentWebService.Products_getUpdateInfo(CurrentUpdateGUID))
                    CurrentUpdate = dtFunctions.GetDeserializedClass(UpdateDataRaw, GetType(DranoTro.Components.Update))
                    CurrentMode = TheCurrentUpdateMode.UpdatesFound
                    Return
                Else
                    Dim UpdateDataRaw As String = HttpUtility.HtmlDecode(CurrentWebService.Products_getUpdateInfo(CurrentSystemUpdateGUID))
                    ' An empty reply skips deserialization and counts as no updates.
                    If UpdateDataRaw <> "" Then
                        Try
                            CurrentUpdate = dtFunctions.GetDeserializedClass(UpdateDataRaw, GetType(DranoTro.Components.Update))
                            For Each UpdateItem As DranoTro.Components.UpdateItem In CurrentUpdate.Update_Items
                                ' Example: history holds "Patch 1" and items are "Patch 1" and
                                ' "Patch 2". "Patch 2" is not found, so the mode becomes
                                ' UpdatesFound on the first missing title.
                                If CurrentProductInstallationHistory.IndexOf(UpdateItem.Update_Title) = -1 Then
                                    CurrentMode = TheCurrentUpdateMode.UpdatesFound
                                    Return
                                End If
                            Next
                            CurrentMode = TheCurrentUpdateMode.NoUpdatesFound
                        Catch ex As Exception
                            CurrentMode = TheCurrentUpdateMode.NoUpdatesFound
                        End Try
                    Else
                        CurrentMode = TheCurrentUpdateMode.NoUpdatesFound
                    End If
                End If
            Catch ex As Exception
                CurrentMode = TheCurrentUpdateMode.Error
            End Try
        End If
    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        ' Renders the initial CheckingForUpdates step, which starts the worker thread.
        If Not CurrentWindowClosed Then RenderStep()
    End Sub
    ''' <summary>
    ''' The flag is set first so the worker and the CurrentMode setter stop invoking into the
    ''' closing form. Clearing the thread reference does not stop the thread. Exceptions are
    ''' swallowed so closing always proceeds.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        CurrentWindowClosed = True
        Try
            Download.AbortDownload()
            If varCurrentThread Is Nothing = False Then
                varCurrentThread = Nothing
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Close raises Closing, which calls AbortDownload a second time.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Download.AbortDownload()
        Me.Close()
    End Sub
    ''' <summary>
    ''' CheckingForUpdates and DownloadingUpdates deliberately do nothing. NoUpdatesFound,
    ''' UpdatesFound and Error restart the check.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If btnBack.Enabled Then
            Select Case CurrentMode
                Case TheCurrentUpdateMode.CheckingForUpdates
                Case TheCurrentUpdateMode.DownloadingUpdates
                Case TheCurrentUpdateMode.NoUpdatesFound
                    CurrentMode = TheCurrentUpdateMode.CheckingForUpdates
                Case TheCurrentUpdateMode.UpdatesFound
                    CurrentMode = TheCurrentUpdateMode.CheckingForUpdates
                Case TheCurrentUpdateMode.Error
                    CurrentMode = TheCurrentUpdateMode.CheckingForUpdates
            End Select
        End If
    End Sub
    ''' <summary>
    ''' In InstallUpdates, setting DialogResult to OK ends a modal ShowDialog and returns OK to the
    ''' caller.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If btnNext.Enabled Then
            Select Case CurrentMode
                Case TheCurrentUpdateMode.UpdatesFound
                    CurrentMode = TheCurrentUpdateMode.DownloadingUpdates
                Case TheCurrentUpdateMode.Error
                    CurrentMode = TheCurrentUpdateMode.CheckingForUpdates
                Case TheCurrentUpdateMode.InstallUpdates
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End Select
        End If
    End Sub


    ''' <summary>
    ''' System.Version compares numerically, so "3.10" is newer than "3.9". If either string fails
    ''' to parse, such as "3.5 beta", it falls back to a string comparison made character by
    ''' character.
    ''' </summary>
    Private Function IsNewerVersion(ByVal NewVersion As String, ByVal OldVersion As String) As Boolean
        Try
            Return New System.Version(NewVersion) > New System.Version(OldVersion)
        Catch
            Return NewVersion > OldVersion
        End Try
    End Function

    ''' <summary>
    ''' Uses KB below 1,048,576 bytes and MB above, rounded to one decimal. Example: 1536 gives "1.5
    ''' KB", 5242880 gives "5.0 MB", and 0 gives "0.0 KB".
    ''' </summary>
    Public Function FormatFileSize(ByVal Bytes As Long) As String
        Try
            If Bytes < 1048576 Then
                Return Format(Math.Round((Bytes / 1024), 1), "0.0") & " KB"
            Else
                Return Format(Math.Round((Bytes / 1048576), 1), "0.0") & " MB"
            End If
        Catch ex As Exception
            Return Bytes & " bytes"
        End Try
    End Function

    ''' <summary>
    ''' InstallUpdates shows the completed panel and relabels Next as Install.
    ''' </summary>
    Private Sub Download_OnComplete() Handles Download.OnComplete
        CurrentMode = TheCurrentUpdateMode.InstallUpdates
    End Sub
    Private Sub Download_OnError() Handles Download.OnError
        CurrentMode = TheCurrentUpdateMode.Error
    End Sub
    ''' <summary>
    ''' CInt rounds the percentage to the nearest whole number for the progress bar; 49.5 becomes 50
    ''' and 48.5 becomes 48 under banker's rounding.
    ''' </summary>
    Private Sub Download_OnDownload(ByVal PercentComplete As Double, ByVal BytesRead As Long, ByVal TotalBytes As Long) Handles Download.OnDownload
        lblDownloadStatus.Text = FormatFileSize(BytesRead) & " downloaded of " & FormatFileSize(TotalBytes)
        progDownload.Value = CInt(PercentComplete)
    End Sub
End Class
