' Shows the stored properties of a single object and lets the user clear a work order's related
' items. Setting ObjectIdentifier starts a background thread that runs RetrieveInformation, which
' fetches the object and passes the result to RenderForm on the UI thread through Invoke.
' RenderForm fills the text boxes and related-items list, and keeps the loaded object in
' varObjectParent so ClearRelatedItems can edit and save it. The varWindowClosed flag is set on
' FormClosing, and both the retrieval and the save check it so no UI work is attempted after the
' window starts closing.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Management.CurrentSession
Imports System.Threading

Public Class frmProperties

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal ObjectIdentifier As Integer, ByVal ObjectType As TheObjectType)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.CreateHandle()
        ' ObjectType is set first because assigning ObjectIdentifier immediately starts a
        ' retrieval thread that reads ObjectType.
        Me.ObjectType = ObjectType
        Me.ObjectIdentifier = ObjectIdentifier
    End Sub

#End Region

    Private varObjectIdentifier As Integer
    Public Property ObjectIdentifier() As Integer
        Get
            Return varObjectIdentifier
        End Get
        Set(ByVal Value As Integer)
            varObjectIdentifier = Value
            ' Every assignment starts a new thread, so setting the identifier twice runs two
            ' retrievals, and each one adds its rows to lstRelatedItems.
            Dim myThread As New Threading.Thread(AddressOf RetrieveInformation)
            myThread.Start()
        End Set
    End Property

    Private varObjectType As TheObjectType
    Public Property ObjectType() As TheObjectType
        Get
            Return varObjectType
        End Get
        Set(ByVal Value As TheObjectType)
            varObjectType = Value
        End Set
    End Property

    Private varWindowClosed As Boolean = False

    Private Sub RetrieveInformation()
        Try
            If varWindowClosed = False Then
                Dim Response As Response = ObjectManagement.Objects_RetrieveObject(New Fields.Field("Identifier", Me.ObjectIdentifier), ObjectType)
                ' Checked again after the fetch, because the window may have closed while the
                ' fetch was running.
                If varWindowClosed = False Then
                    Me.Invoke(New RenderForm_Delegate(AddressOf RenderForm), New Object() {Response})
                End If
            End If
        Catch ex As Exception
            ' Any exception during the fetch or the Invoke is shown to the user as an
            ' ObjectDoesNotExist error instead of being rethrown.
            If varWindowClosed = False Then
                Me.Invoke(New RenderForm_Delegate(AddressOf RenderForm), New Object() {New Response(TheRequestResponse.ObjectDoesNotExist)})
            End If
        End Try
    End Sub

    Private Delegate Sub RenderForm_Delegate(ByVal Response As Response)

    Private varObjectParent As ObjectParent

    Private Sub RenderForm(ByVal Response As Response)
        ' Runs on the UI thread. A True response with no object reports ObjectDoesNotExist, and
        ' any other response shows its own error message.
        If Response.Response = TheRequestResponse.[True] Then
            If Response.ReturnObject IsNot Nothing Then
                Dim ReturnInformation As ObjectParent = Response.ReturnObject
                varObjectParent = ReturnInformation
                Me.txtMain.Text = ReturnInformation.GenerateCaption
                Me.txtModified.Text = ReturnInformation.DateModified
                Me.txtCreated.Text = ReturnInformation.DateCreated
                Me.txtLocation.Text = ReturnInformation.Path

                Dim RelatedEntry As RelatedItem
                ' Each related item becomes one row, with the name as the first column and the
                ' value as a sub-item.
                For Each RelatedEntry In ReturnInformation.RelatedItems
                    Dim newItem As New ListViewItem
                    newItem.Text = RelatedEntry.Item_Name
                    newItem.SubItems.Add(RelatedEntry.Item_Value)
                    Me.lstRelatedItems.Items.Add(newItem)
                Next

            Else
                MessageBox.Show(Response.ToErrorMessage(TheRequestResponse.ObjectDoesNotExist), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show(Response.ToErrorMessage(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Public Sub ClearRelatedItems()
        Cursor.Current = Cursors.WaitCursor
        ' Users without modify rights get the security dialog instead, and nothing is changed.
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.WorkOrders_Modify) Then
            If MessageBox.Show("Are you sure you would like to clear the related information from this work order?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                ' Only a loaded WorkOrder is cleared. If nothing has loaded yet, or the object is
                ' another type, the method does nothing after the confirmation.
                If TypeOf varObjectParent Is WorkOrder Then
                    ' The in-memory list is emptied before the save, so if the edit fails the list
                    ' view still shows entries that varObjectParent no longer holds.
                    varObjectParent.RelatedItems.Clear()
                    If varWindowClosed = False Then
                        Dim Response As Response = WorkOrderManagement.WorkOrder_Edit(CurrentUser.User_Name, CurrentUser.User_Password, DirectCast(varObjectParent, WorkOrder))
                        If Response.Response = TheRequestResponse.[True] Then
                            Me.lstRelatedItems.Items.Clear()
                        Else
                            MessageBox.Show(dtFunctions.ErrorGenerator(Response.Response), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                End If
            End If
        Else
            Dim NewSecurityDialog As New frmSecurityDialog
            NewSecurityDialog.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmProperties_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        varObjectParent = Nothing
    End Sub

    Private Sub frmProperties_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stops pending retrieval and save steps from touching the form once closing begins.
        varWindowClosed = True
    End Sub

    Private Sub frmProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Processes pending messages, including any render calls the retrieval thread has already
        ' queued through Invoke.
        Application.DoEvents()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtActivityLog_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub lblClear_LinkClicked(ByVal Sender As Object) Handles lblClear.LinkClicked
        ClearRelatedItems()
    End Sub
End Class
