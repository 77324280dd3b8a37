''' <summary>
''' Tells that the work order (CurrentWorkOrderID) was changed on the server after it was opened,
''' and asks whether to save over those changes (Yes) or not (No).
''' </summary>
Public Class frmDialogLastWriteInfo
    Inherits ClientDialog

    Public CurrentWorkOrderID As Integer
    Friend WithEvents lblMessage As New Label
    Friend WithEvents btnYes As New Button
    Friend WithEvents btnNo As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = Application.ProductName
        Me.ClientSize = New Size(380, 110)
        lblMessage.SetBounds(12, 12, 356, 55)
        btnYes.Text = "&Save Anyway"
        btnYes.DialogResult = DialogResult.Yes
        btnYes.SetBounds(182, 75, 100, 23)
        btnNo.Text = "&Don't Save"
        btnNo.DialogResult = DialogResult.No
        btnNo.SetBounds(288, 75, 80, 23)
        Me.Controls.AddRange(New Control() {lblMessage, btnYes, btnNo})
        Me.CancelButton = btnNo
    End Sub

    Private Sub frmDialogLastWriteInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        lblMessage.Text = "Work order #" & CurrentWorkOrderID & " was changed by someone else after you opened it.  Saving now replaces those changes with yours.  Do you want to save anyway?"
    End Sub

End Class
