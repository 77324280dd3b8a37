' A dialog for choosing one notification target: the work order's creator, its requester, its
' technicians, or a specific value entered in a text box. CurrentReturnValue converts between a
' string and the selected option. Each option's CheckedChanged handler goes through SelectCheck,
' which bolds the chosen option and locks the text box and lookup button. Only the users option
' unlocks them again, and the lookup can fill the text box from a collection dialog. OK and Cancel
' only set DialogResult, so the caller shows the form modally and then reads CurrentReturnValue.
Partial Public Class frmAutomationNotification
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Property CurrentReturnValue() As String
        Get
            If chkWorkOrderCreator.Checked Then
                Return chkWorkOrderCreator.Text
            ElseIf chkWorkOrderRequester.Checked Then
                Return chkWorkOrderRequester.Text
            ElseIf chkWorkOrderTechnicians.Checked Then
                Return chkWorkOrderTechnicians.Text
            ElseIf chkWorkOrderUsers.Checked Then
                Return txtValue.Text
            End If
        End Get
        Set(ByVal Value As String)
            If Value <> Nothing Then
                ' The value is matched against the option captions. For example, a value equal to
                ' the technicians caption checks that option. Any other string checks the users
                ' option and is copied into the text box, so the getter returns it unchanged.
                Select Case Value
                    Case chkWorkOrderCreator.Text
                        chkWorkOrderCreator.Checked = True

                    Case chkWorkOrderTechnicians.Text
                        chkWorkOrderTechnicians.Checked = True

                    Case chkWorkOrderRequester.Text
                        chkWorkOrderRequester.Checked = True

                    Case Else
                        chkWorkOrderUsers.Checked = True
                        txtValue.Text = Value

                End Select
            Else
                ' With no value given, the creator option is selected by default.
                chkWorkOrderCreator.Checked = True

            End If
        End Set
    End Property

    Public Sub SelectCheck(ByVal sender As System.Windows.Forms.RadioButton)
        Dim ctrl As Control
        ' Only direct children of the form are scanned, so radio buttons inside a container are
        ' not reset. Setting Font to Nothing makes each one fall back to its parent's font.
        For Each ctrl In Me.Controls
            If TypeOf (ctrl) Is System.Windows.Forms.RadioButton Then
                Dim rad As System.Windows.Forms.RadioButton
                rad = ctrl
                rad.Font = Nothing
            End If
        Next
        sender.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point)

        txtValue.Enabled = False
        btnLookup.Enabled = False
    End Sub

    Private Sub frmAutomationNotification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub chkWorkOrderCreator_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWorkOrderCreator.CheckedChanged
        SelectCheck(sender)
    End Sub

    Private Sub chkWorkOrderTechnicians_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWorkOrderTechnicians.CheckedChanged
        SelectCheck(sender)
    End Sub

    Private Sub chkWorkOrderRequester_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWorkOrderRequester.CheckedChanged
        SelectCheck(sender)
    End Sub

    Private Sub chkWorkOrderUsers_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWorkOrderUsers.CheckedChanged
        SelectCheck(sender)

        ' This must come after SelectCheck, because SelectCheck disables these controls.
        txtValue.Enabled = True
        btnLookup.Enabled = True
        txtValue.Select()
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim results As DialogResult
        Dim frmC As New frmCollection()
        frmC.CurrentCollectionRetrievalMode = TheObjectType.UserMachine
        results = frmC.ShowDialog()

        ' The text box changes only on OK; the picker is disposed whatever the result.
        If results = System.Windows.Forms.DialogResult.OK Then
            txtValue.Text = frmC.CurrentSelectedItem
        End If
        frmC.Dispose()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
