''' <summary>
''' Lets the user create a new bulletin or change an existing one, and saves it through the bulletin
''' management calls. The caller sets CurrentMode and then either hands in a Bulletin or sets
''' CurrentBulletinIdentifier. Setting the identifier starts a worker thread that fetches the
''' bulletin and passes the display back to the UI thread through Invoke. SetStatus switches the
''' form between its loading, display and error states. On OK, Bulletin_Generate copies the controls
''' into the shared varCurrentBulletin, which is then sent to the create or edit call chosen by
''' CurrentMode.
''' </summary>
Public Class frmBulletinAddEdit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Zero until the caller assigns an identifier, and Bulletin_Retrieve is the only reader.
    ''' </summary>
    Private varCurrentBulletinIdentifier As Integer = 0
    ''' <summary>
    ''' Starts as Add, but the title and posted-date changes happen only when the CurrentMode
    ''' property is assigned.
    ''' </summary>
    Private varCurrentMode As TheCurrentMode = TheCurrentMode.Add
    ''' <summary>
    ''' Shared state: written by the caller, by the retrieval thread and by the user dialog, then
    ''' read back when saving.
    ''' </summary>
    Private varCurrentBulletin As New DranoTro.Components.Bulletin

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ' Defaults to one week from now, and a loaded bulletin overwrites this in SetStatus(0).
        txtExpires.Value = Now().AddDays(7)

    End Sub
#End Region

#Region "Public Properties"
    Public Property CurrentBulletin() As DranoTro.Components.Bulletin
        Get
            Return Me.varCurrentBulletin
        End Get
        Set(ByVal Value As DranoTro.Components.Bulletin)
            Me.varCurrentBulletin = Value
            ' A bulletin handed in by the caller is shown at once; the loading thread shows its own
            ' through Invoke.
            If Not Me.InvokeRequired Then SetStatus(0)
        End Set
    End Property

    Public Property CurrentMode() As TheCurrentMode
        Get
            Return Me.varCurrentMode
        End Get
        Set(ByVal Value As TheCurrentMode)
            Me.varCurrentMode = Value
            Select Case Value
                Case TheCurrentMode.Add
                    lblTitle.Text = "Add Bulletin"
                    Me.Text = "Add Bulletin"
                    ' Only Add stamps the posted date, while Edit keeps the date that SetStatus(0)
                    ' loads.
                    Me.txtPosted.Value = Now()
                Case TheCurrentMode.Edit
                    lblTitle.Text = "Edit Bulletin"
                    Me.Text = "Edit Bulletin"
            End Select
        End Set
    End Property

    Public Property CurrentBulletinIdentifier() As Integer
        Get
            Return Me.varCurrentBulletinIdentifier
        End Get
        Set(ByVal Value As Integer)
            ' The identifier is stored before the thread starts, because Bulletin_Retrieve reads
            ' it through this property.
            Me.varCurrentBulletinIdentifier = Value
            ' The loading panel stays visible until the thread's Invoke reaches SetStatus 0 or 1.
            SetStatus(2)
            Dim RetrieveThread As New Threading.Thread(AddressOf Me.Bulletin_Retrieve)
            RetrieveThread.Start()
        End Set
    End Property
#End Region

#Region "General Commands"
    ''' <summary>
    ''' Lets the retrieval thread run SetStatus on the UI thread through Invoke.
    ''' </summary>
    Public Delegate Sub del_SetStatus(ByVal Mode As Integer)
    ''' <summary>
    ''' Mode 0 shows CurrentBulletin in the controls, mode 1 reports a failed load and cancels the
    ''' dialog, and mode 2 shows the loading panel. Any other value does nothing.
    ''' </summary>
    Private Sub SetStatus(ByVal Mode As Integer)
        Select Case Mode
            Case 0 'Display 
                ' Bulletin_Generate applies dtFunctions.EncodeString to this field, so that call
                ' and this DecodeString must stay paired.
                Me.txtDescription.Text = dtFunctions.DecodeString(Me.CurrentBulletin.Bulletin_Description)
                Me.txtExpires.Value = Me.CurrentBulletin.Bulletin_ExpirationDate
                Me.txtSummary.Text = Me.CurrentBulletin.Bulletin_Summary
                Me.txtUsers.Text = Me.CurrentBulletin.GenerateUserString(True)
                Me.chkNotify.Checked = Me.CurrentBulletin.Bulletin_Notify
                Me.txtPosted.Value = Me.CurrentBulletin.Bulletin_DatePosted
                Me.pnlStat.Visible = False
            Case 1 'Error
                Me.pnlStat.Visible = False
                Me.lblStat.Text = "An unspecified error occurred while attempting retrieve the bulletin information.  The connection to the server may have been severed, or the bulletin may no longer exist."
                MessageBox.Show("An unspecified error occurred while attempting retrieve the bulletin information.  The connection to the server may have been severed, or the bulletin may no longer exist.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Setting Cancel closes a modally shown form, so a failed load does not leave an
                ' empty edit form open.
                Me.DialogResult = DialogResult.Cancel
            Case 2 'Loading
                Me.pnlStat.Visible = True
                Me.lblStat.Text = "Retrieving information.  One moment please..."
        End Select
    End Sub

    ''' <summary>
    ''' Usernames are not copied here because btnSelect_Click already writes them into the same
    ''' bulletin object.
    ''' </summary>
    Public Sub Bulletin_Generate()
        Me.CurrentBulletin.Bulletin_Summary = Me.txtSummary.Text
        Me.CurrentBulletin.Bulletin_ExpirationDate = Me.txtExpires.Value
        Me.CurrentBulletin.Bulletin_Description = dtFunctions.EncodeString(Me.txtDescription.Text)
        Me.CurrentBulletin.Bulletin_Notify = Me.chkNotify.Checked
        Me.CurrentBulletin.Bulletin_DatePosted = Me.txtPosted.Value
    End Sub

    Public Sub Bulletin_Retrieve()
        Try
            System.Threading.Thread.Sleep(100)
            Dim Temp As DranoTro.Components.Response = DranoTro.Components.BulletinManagement.Bulletin_Retrieve(Me.CurrentBulletinIdentifier)
            If Temp.Response = TheRequestResponse.[True] Then
                ' This runs on the worker thread, where the setter sees InvokeRequired and leaves
                ' the display to the Invoke below.
                Me.CurrentBulletin = Temp.ReturnObject
                Me.Invoke(New del_SetStatus(AddressOf Me.SetStatus), 0)
            Else
                Me.Invoke(New del_SetStatus(AddressOf Me.SetStatus), 1)
            End If
        Catch ex As Exception
            Try
                Me.Invoke(New del_SetStatus(AddressOf Me.SetStatus), 1)
            Catch
            End Try
        End Try
    End Sub

    Public Sub Bulletin_Add()
        Dim Temp As DranoTro.Components.Response = DranoTro.Components.BulletinManagement.Bulletin_Create(Me.CurrentBulletin)
        If Temp.Response = TheRequestResponse.[True] Then
            ' The server-assigned ID and GUID are kept on the bulletin so the caller can read them
            ' from CurrentBulletin after OK.
            Me.CurrentBulletin.Identifier = Temp.ReturnID
            Me.CurrentBulletin.GUID = Temp.ReturnGUID
            Me.DialogResult = DialogResult.OK
        Else
            ' DialogResult stays unset on failure, so the dialog remains open for another attempt.
            MessageBox.Show(Temp.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Public Sub Bulletin_Edit()
        Dim Temp As DranoTro.Components.Response = DranoTro.Components.BulletinManagement.Bulletin_Edit(Me.CurrentBulletin)
        If Temp.Response = TheRequestResponse.[True] Then
            Me.DialogResult = DialogResult.OK
        Else
            MessageBox.Show(Temp.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
#End Region

#Region "Control Event Handlers"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor
        ' Summary is the only required text, and whitespace alone counts as empty.
        If Me.txtSummary.Text.Trim.Length > 0 Then
            ' Notification requires recipients. For example, with Notify checked and zero
            ' usernames selected, the message is shown and nothing is saved.
            If Me.chkNotify.Checked = True And Me.CurrentBulletin.Bulletin_Usernames.Count = 0 Then
                MessageBox.Show("You have enabled email notifications for this bulletin.  As a result, you must select at least one user or user group.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                ' Generate must run before Add or Edit so that the bulletin sent reflects the
                ' controls.
                Me.Bulletin_Generate()
                Select Case Me.CurrentMode
                    Case TheCurrentMode.Add
                        Me.Bulletin_Add()
                    Case TheCurrentMode.Edit
                        Me.Bulletin_Edit()
                End Select
            End If
        Else
            MessageBox.Show("Please specify this bulletin's summary.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Cursor.Current = Cursors.WaitCursor

        Dim NewDialog As New frmBrowseUsers
        ' The selection goes in as an ArrayList and is written back only on OK, so cancelling the
        ' browse dialog keeps the previous users.
        NewDialog.CurrentSelectedUsers = Me.CurrentBulletin.Bulletin_Usernames.ToArrayList
        Dim Temp As DialogResult = NewDialog.ShowDialog
        If Temp = DialogResult.OK Then
            Me.CurrentBulletin.Bulletin_Usernames.FromArrayList(NewDialog.CurrentSelectedUsers)
            Me.txtUsers.Text = Me.CurrentBulletin.GenerateUserString(True)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        NewDialog.Dispose()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmBulletinAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Puts focus on the one required field when the form opens.
        Me.txtSummary.Select()
    End Sub
#End Region
End Class
