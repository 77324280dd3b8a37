''' <summary>
''' A compose-mail window tied to a work order: setting CurrentWorkOrderID pulls the work order from
''' the remote service and fills the subject, the body and the attachment list. The To and From
''' boxes can be filled from a staff-user picker through LookupRequester, and From starts as the
''' current session user's email when the form loads. SendMail packs each attachment as a file name
''' and GUID pair and hands everything to the server in one call, then either closes the form or
''' keeps it open depending on the user's answer.
''' </summary>
Public Class frmSendMail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Dim varCurrentWorkOrderID As Integer

    Public Property CurrentWorkOrderID() As Integer
        Get
            Return varCurrentWorkOrderID
        End Get
        Set(ByVal Value As Integer)
            ' The ID is stored before the load is tried, so the getter returns it even when
            ' retrieval fails or finds nothing.
            varCurrentWorkOrderID = Value
            Cursor.Current = Cursors.WaitCursor

            Dim objWorkOrder As FendeTix.DranoTro.Components.WorkOrder
            Dim objAttachment As FendeTix.DranoTro.Components.WorkOrderAttachment
            Dim varNewItem As DraderelBoxSubItem

            Try
                objWorkOrder = FendeTix.DranoTro.RemoteAccess.Service.modService.WorkOrder_Retrieve(Value, Nothing)

                ' When no work order comes back, the subject, body and list keep their current
                ' contents and no message is shown.
                If Not (objWorkOrder Is Nothing) Then
                    txtSubject.Text = objWorkOrder.WoSummary
                    txtBody.Text = dtFunctions.DecodeString(objWorkOrder.WoProblemDescription)
                    For Each objAttachment In objWorkOrder.WoFileAttachments
                        varNewItem = New DraderelBoxSubItem(objAttachment.AttachmentFileName)
                        ' The GUID kept in Tag is what SendMail later sends as the second element
                        ' of each attachment pair.
                        varNewItem.Tag = objAttachment.AttachmentGUID
                        lstAttachments.Items.Add(varNewItem)
                    Next

                End If
            Catch ex As Exception
                MessageBox.Show("The work order could not be loaded: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


            ' Reached after both success and a caught error, because the Catch block does not
            ' rethrow.
            Cursor.Current = Cursors.Default


        End Set
    End Property

    ''' <summary>
    ''' Fills the given text box with the email of a staff user picked in the object browser; the
    ''' box is left unchanged on cancel, on no selection or on an empty address.
    ''' </summary>
    Public Sub LookupRequester(ByVal Field As System.Windows.Forms.TextBox)
        Cursor.Current = Cursors.WaitCursor
        Dim objBrowser As frmObjectBrowser
        Dim objUser As FendeTix.DranoTro.Components.User
        Dim dlgResult As System.Windows.Forms.DialogResult
        Try
            objBrowser = New frmObjectBrowser
            objBrowser.CurrentBrowseMode = TheCurrentBrowseMode.Users
            objBrowser.CurrentSideBarMode = TheCurrentSideBarMode.None
            ' Several users may be picked, but only the first selected item is read below.
            objBrowser.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
            objBrowser.CurrentUserTypeFilter = TheUserType.Staff

            dlgResult = objBrowser.ShowDialog
            If dlgResult = DialogResult.OK Then
                If Not objBrowser.CurrentSelectedItems Is Nothing Then
                    objUser = objBrowser.CurrentSelectedItems(0)
                    If objUser.User_Email <> "" Then
                        Field.Text = objUser.User_Email
                    Else
                        MessageBox.Show("The selected user does not have an associated email address.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                End If

            End If
        Catch ex As Exception
            MessageBox.Show("The user lookup could not be completed: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Guarded because objBrowser is still Nothing if the constructor throws before
            ' assignment.
            If Not objBrowser Is Nothing Then objBrowser.Dispose()
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub SendMail()

        ' The upper bound is Count - 1, so three list items give indices 0 to 2, and an empty list
        ' gives an empty array with no loop passes.
        Dim varAttachments(lstAttachments.Items.Count - 1)
        Dim dlgResult As System.Windows.Forms.DialogResult

        For i As Integer = 0 To varAttachments.Length - 1

            Dim objAttachment(1) As String
            ' Each element becomes a two-string array of display name then GUID, e.g.
            ' {"report.pdf", "<guid>"}.
            objAttachment(0) = CType(lstAttachments.Items(i), DraderelBoxSubItem).ItemText
            objAttachment(1) = CType(lstAttachments.Items(i), DraderelBoxSubItem).Tag
            varAttachments(i) = objAttachment
        Next

        ' Server_SendMail reports success only through its Boolean result; any exception it raises
        ' is not caught here and leaves btnSend_Click before the cursor is reset.
        If FendeTix.DranoTro.RemoteAccess.Service.modService.Service.Server_SendMail(txtSubject.Text, txtBody.Text, txtTo.Text, txtFrom.Text, varAttachments) = True Then
            dlgResult = MessageBox.Show("The message was sent.  Would you like to keep the email window open?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgResult = DialogResult.No Then
                Me.Close()
            End If
        Else
            MessageBox.Show("An unspecified error occurred while attempting to communicate with the server.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Cursor.Current = Cursors.WaitCursor
        Call SendMail()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmSendMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The sender defaults to the logged-in user, and btnFrom can replace it through the same
        ' lookup used for the recipient.
        txtFrom.Text = FendeTix.DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser.User_Email
        Call dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTo.Click
        Cursor.Current = Cursors.WaitCursor
        ' Both address buttons share LookupRequester and differ only in the text box they pass.
        Call LookupRequester(txtTo)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrom.Click
        Cursor.Current = Cursors.WaitCursor
        Call LookupRequester(txtFrom)
        Cursor.Current = Cursors.Default
    End Sub
End Class
