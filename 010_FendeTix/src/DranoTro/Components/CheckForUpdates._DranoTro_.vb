' Asks a central web service for the latest version of the configured update GUID and compares it
' with the locally held product version. It also drives a modal update dialog. Product identity
' (GUID, name, version) and an installation history list live in fields exposed through
' properties. InvokeUpdateWindow copies these into the dialog; on OK it appends the dialog's
' chosen update name to the history, starts the dialog's download path as a process, then runs the
' caller's exit action. CheckForUpdatesFound and InvokeUpdateWindow never call each other, so the
' caller decides whether to check first.
Namespace DranoTro.Components
Public Class CheckForUpdates

    ''' <summary>
    ''' Seeds the default for varCurrentUpdateGUID; setting CurrentUpdateGUID later changes which
    ''' product the service is asked about but leaves this constant untouched.
    ''' </summary>
    Private Const CurrentSystemUpdateGUID As String = "ffb48b89-9ee2-43db-a638-e4e19a31905f"
    Private varCurrentUpdateGUID As String = CurrentSystemUpdateGUID ' DranoTro System 3.5
    Private varCurrentProductName As String = "DranoTro System 3.5"
    Private varCurrentProductVersion As String = "3.5"
    Private varCurrentMode As TheCurrentUpdateMode = TheCurrentUpdateMode.CheckingForUpdates
    ''' <summary>
    ''' Created along with each instance; the CurrentWebService property lets a caller replace it
    ''' before checking.
    ''' </summary>
    Private varCurrentWebService As New FendeTix.DranoTro.Components.Services.Central.Service()
    Private varCurrentThread As Threading.Thread
    Private varCurrentUpdate As Update

    Private varCurrentDownloadPath As String
    Private varCurrentProductInstallationHistory As New ArrayList
    Private varCurrentProductUpdateName As String

    ''' <summary>
    ''' Any failure is caught and reported as False: a service error, a null reply, or a version
    ''' string that System.Version cannot parse. False therefore means either up to date or unknown.
    ''' </summary>
    Public Function CheckForUpdatesFound() As Boolean
        Try
            Dim CurrentVersionString As String = CurrentWebService.Products_getVersion(CurrentUpdateGUID)
            ' System.Version compares component by component, so "3.10" against "3.5" gives True
            ' because minor 10 > 5, where a string compare would not; equal versions give False.
            If New Version(CurrentVersionString) > New Version(CurrentProductVersion) Then
                CheckForUpdatesFound = True
            Else
                CheckForUpdatesFound = False
            End If
        Catch ex As Exception
            CheckForUpdatesFound = False
        End Try
    End Function

  
    Public Sub InvokeUpdateWindow(ByVal UseBackupForDranoTroServer As Boolean, _
    ByVal ExitSub As Action)

        ' ---------------- DISPLAY THE UPDATE WINDOW -------------------
        Application.DoEvents()
        ' The wait cursor covers dialog creation and is restored below once the dialog closes,
        ' whatever the result.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim UpdateWindow As New frmUpdate
        UpdateWindow.CurrentProductName = CurrentProductName
        UpdateWindow.CurrentProductVersion = CurrentProductVersion
        UpdateWindow.CurrentUpdateGUID = CurrentUpdateGUID
        UpdateWindow.CurrentProductInstallationHistory = CurrentProductInstallationHistory
        Dim DialogState As DialogResult = UpdateWindow.ShowDialog()
        If DialogState = Windows.Forms.DialogResult.OK Then
            ' The optional backup runs before the installer is launched and before the exit
            ' action, so it finishes while the application is still open.
            If UseBackupForDranoTroServer Then BackupManagement.Backup_Automatic()
            ' The history list grows only on OK, one entry per accepted update; cancelling leaves
            ' it unchanged.
            CurrentProductInstallationHistory.Add(UpdateWindow.CurrentProductUpdateName)
            System.Diagnostics.Process.Start(UpdateWindow.CurrentDownloadPath)
            ' Invoked only after the installer process has been started; ExitSub must be non-null
            ' whenever the dialog returns OK, or Invoke throws here.
            ExitSub.Invoke()
        End If
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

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

    Public Property CurrentWebService() As FendeTix.DranoTro.Components.Services.Central.Service
        Get
            Return varCurrentWebService
        End Get
        Set(ByVal value As FendeTix.DranoTro.Components.Services.Central.Service)
            varCurrentWebService = value
        End Set
    End Property

    Public Property CurrentUpdate() As Update
        Get
            Return varCurrentUpdate
        End Get
        Set(ByVal value As Update)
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
End Class
End Namespace
