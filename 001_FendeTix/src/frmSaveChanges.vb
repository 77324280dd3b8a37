' Lists every open document tab in the main window's center container whose work order, user,
' asset or knowledge-base article control has unsaved changes, and saves the selected ones when
' the user confirms. Each list item keeps its control in Tag, and Yes sends each selected item's
' control to the save routine for its type. Failures from work order and user saves are collected
' in ErrorEncounters as "label|reason" strings. Setting DialogResult closes the form, and the
' Closing handler then shows any collected errors in a separate modal dialog. A new work order the
' user chooses to keep sets DialogResult to Cancel, which stops the save loop and returns Cancel
' to whoever showed the form.
Imports System.ComponentModel
Imports TD.SandDock
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Functions

Imports FendeTix.DranoTro.Functions.DTFunctions

Public Class frmSaveChanges

    ''' <summary>
    ''' Save failures gathered while saving, each "label|reason"; only the Closing handler reads
    ''' them, and only to display them.
    ''' </summary>
    Dim ErrorEncounters As New ArrayList

    Private Sub frmSaveChanges_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Application.ProductName

        ' Each document's type is judged by its first child control; documents whose control
        ' reports its changes as saved are skipped, so only unsaved ones appear. Items are
        ' selected as they are added, so by default Yes saves all of them.
        For Each objDocument As DockControl In modForms.frmMain.CenterDocumentContainer.Documents
            ' Any exception, such as Controls(0) throwing for a document with no child control, is
            ' swallowed, so that document is simply left out of the list.
            Try
                If (TypeOf objDocument.Controls(0) Is ctrlWorkOrder) Then
                    Dim objControl As ctrlWorkOrder = DirectCast(objDocument.Controls(0), ctrlWorkOrder)
                    If objControl.CurrentChangesSaved = True Then Continue For

                    Dim newWorkOrderItem As New ListViewItem
                    ' Work orders are labelled with tab text plus summary, e.g. tab "New" with
                    ' summary "Printer jam" gives "New:  Printer jam"; the other types get a type
                    ' prefix instead.
                    newWorkOrderItem.Text = objDocument.Text & ":  " & objControl.txtSummary.Text
                    newWorkOrderItem.Tag = objControl
                    lstItems.Items.Add(newWorkOrderItem)
                    newWorkOrderItem.Selected = True

                ElseIf (TypeOf objDocument.Controls(0) Is ctrlUser) Then

                    Dim objUserControl As ctrlUser = DirectCast(objDocument.Controls(0), ctrlUser)
                    If objUserControl.CurrentChangesSaved = True Then Continue For

                    Dim newUserItem As New ListViewItem
                    newUserItem.Text = "User:  " & objDocument.Text
                    newUserItem.Tag = objUserControl
                    lstItems.Items.Add(newUserItem)
                    newUserItem.Selected = True

                ElseIf (TypeOf objDocument.Controls(0) Is ctrlAsset) Then

                    Dim objAssetControl As ctrlAsset = DirectCast(objDocument.Controls(0), ctrlAsset)
                    If objAssetControl.CurrentChangesSaved = True Then Continue For

                    Dim newAssetItem As New ListViewItem
                    newAssetItem.Text = "Asset:  " & objDocument.Text
                    newAssetItem.Tag = objAssetControl
                    lstItems.Items.Add(newAssetItem)
                    newAssetItem.Selected = True
                ElseIf (TypeOf objDocument.Controls(0) Is ctrlArticle) Then

                    Dim objArticleControl As ctrlArticle = DirectCast(objDocument.Controls(0), ctrlArticle)
                    If objArticleControl.CurrentChangesSaved = False Then

                        Dim newArticleItem As New ListViewItem
                        newArticleItem.Text = "KB Article:  " & objDocument.Text
                        newArticleItem.Tag = objArticleControl
                        lstItems.Items.Add(newArticleItem)
                        newArticleItem.Selected = True
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

    End Sub

    Private Sub frmSaveChanges_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub
    ''' <summary>
    ''' An edited work order is saved through Edit and its tab closed on success, otherwise its
    ''' failure is queued; a new work order with all required fields filled is left open here, and
    ''' an incomplete one asks whether to discard it.
    ''' </summary>
    Public Sub ManageSavingWorkOrders(ByVal ctrlWorkOrder As ctrlWorkOrder)

        Select Case ctrlWorkOrder.CurrentMode
            Case TheCurrentMode.Edit
                Dim answer = ctrlWorkOrder.Edit(False, True)

                Select Case answer

                    Case TheRequestResponse.[True]
                        ctrlWorkOrder.Close()
                    Case Else
                        ' With ID 42 this queues "Work Order #42|" followed by the ErrorGenerator
                        ' text for the response, the pipe separating label from reason.
                        ErrorEncounters.Add("Work Order #" & ctrlWorkOrder.CurrentWorkOrderID & "|" &
                                            ErrorGenerator(answer))

                End Select

            Case TheCurrentMode.Add
                ' Required fields for a new work order are a non-blank summary and description and
                ' a selected priority and status; And rather than AndAlso means all four are
                ' evaluated.
                If ctrlWorkOrder.txtSummary.Text.Trim.Length > 0 And ctrlWorkOrder.lstPriority.SelectedIndex > -1 And ctrlWorkOrder.lstStatus.SelectedIndex > -1 And ctrlWorkOrder.txtProblemDescription.Text.Trim.Length > 0 Then
                    Exit Select
                Else

                    Dim answer = MessageBox.Show(
                        "Work Order """ & ctrlWorkOrder.CurrentTabPage.Text &
                        """ has not been filled out in its entirety.  Would you like to discard it?", Application.ProductName, MessageBoxButtons.YesNo,
                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                    Select Case answer
                        Case Windows.Forms.DialogResult.Yes
                            ctrlWorkOrder.Close()
                        Case Windows.Forms.DialogResult.No
                            ' Brings the unfinished work order's tab to the front so the user can
                            ' complete it.
                            modForms.frmMain.CenterDocumentContainer.ActiveDocument = ctrlWorkOrder.CurrentTabPage

                            'Break out of form closing and this loop
                            DialogResult = Windows.Forms.DialogResult.Cancel
                            ' Setting Cancel here is what btnYes_Click checks after each work
                            ' order to stop handling the remaining selected items.
                            Exit Sub
                    End Select
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Only users in Edit mode are saved; an invalid-username response gets a fixed message instead
    ''' of the ErrorGenerator text.
    ''' </summary>
    Public Sub ManageSavingUsers(ByVal ctrlUser As ctrlUser)

        Dim answer As TheRequestResponse

        Select Case ctrlUser.CurrentMode
            Case TheCurrentMode.Edit
                answer = ctrlUser.Edit(False)
                Select Case answer
                    Case TheRequestResponse.[True]
                        ctrlUser.Close()
                    Case TheRequestResponse.InvalidUsernameOrPassword
                        ErrorEncounters.Add("User: " & ctrlUser.CurrentUser.User_Name & "|" & "The username you have specified contains invalid characters.")
                    Case Else
                        ErrorEncounters.Add("User: " & ctrlUser.CurrentUser.User_Name & "|" &
                                            ErrorGenerator(answer))

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' An asset in Edit mode has its tab closed right after Edit returns, and nothing is added to
    ''' ErrorEncounters.
    ''' </summary>
    Public Sub ManageSavingAssets(ByVal ctrlAsset As ctrlAsset)


        Select Case ctrlAsset.CurrentMode
            Case TheCurrentMode.Edit
                ctrlAsset.Edit()
                ctrlAsset.Close()

        End Select


    End Sub

    ''' <summary>
    ''' Same pattern as assets: an article in Edit mode is edited, then its tab is closed, with
    ''' nothing queued.
    ''' </summary>
    Public Sub ManageSavingArticles(ByVal ctrlArticle As ctrlArticle)
        Select Case ctrlArticle.CurrentMode
            Case TheCurrentMode.Edit
                ctrlArticle.Edit()
                ctrlArticle.Close()

        End Select
    End Sub

    Private Sub btnYes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnYes.Click
        ' Disabling the button before DoEvents makes any click processed during DoEvents or the
        ' save loop fail the Enabled check, so saving cannot start twice.
        If btnYes.Enabled = True Then
            Cursor.Current = Cursors.WaitCursor
            btnYes.Enabled = False
            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor
            Dim objWorkOrderLI As New ListViewItem
            For Each objWorkOrderLI In lstItems.SelectedItems
                If TypeOf objWorkOrderLI.Tag Is ctrlWorkOrder Then
                    ManageSavingWorkOrders(DirectCast(objWorkOrderLI.Tag, ctrlWorkOrder))
                    ' Only work orders can cancel; the cursor is restored and the form stays open,
                    ' with DialogResult left as Cancel.
                    If DialogResult = DialogResult.Cancel Then
                        Cursor.Current = Cursors.Default
                        Exit Sub
                    End If
                ElseIf TypeOf objWorkOrderLI.Tag Is ctrlUser Then
                    ManageSavingUsers(DirectCast(objWorkOrderLI.Tag, ctrlUser))
                ElseIf TypeOf objWorkOrderLI.Tag Is ctrlArticle Then
                    ManageSavingArticles(DirectCast(objWorkOrderLI.Tag, ctrlArticle))

                ElseIf TypeOf objWorkOrderLI.Tag Is ctrlAsset Then
                    ManageSavingAssets(DirectCast(objWorkOrderLI.Tag, ctrlAsset))

                End If
            Next

            Cursor.Current = Cursors.Default
            ' Setting OK closes the form, which raises Closing and reports any queued errors.
            DialogResult = DialogResult.OK
        End If


    End Sub


    Private Sub btnNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNo.Click
        ' Discards by closing without saving, yet still reports OK, the same result as a completed
        ' save.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Runs however the form closes; errors are shown modally before closing finishes.
    ''' </summary>
    Private Sub frmSaveChanges_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        If ErrorEncounters.Count > 0 Then
            Dim frmError As New frmErrorProvider
            With frmError.lstErrors
                .BeginUpdate()
                For Each strError As String In ErrorEncounters
                    .Items.Add(strError)
                Next
                .EndUpdate()
                ' Count above zero guarantees an entry at index 0, so the first error starts
                ' highlighted.
                .SelectedIndex = 0
                frmError.ShowDialog()
            End With
            frmError.Dispose()
        End If
    End Sub
End Class
