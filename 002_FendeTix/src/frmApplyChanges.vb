''' <summary>
''' Asks whether pending changes should apply to one folder only or also to its subfolders, and
''' reports the choice through ReturnResult for the caller to read after the form closes. Cancel or
''' any other way of closing leaves ReturnResult at its Cancel default.
''' </summary>
Public Class frmApplyChanges

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    Private xReturnResult As TheReturnResult = TheReturnResult.Cancel
    Property ReturnResult() As TheReturnResult
        Get
            Return xReturnResult
        End Get
        Set(ByVal Value As TheReturnResult)
            xReturnResult = Value
        End Set
    End Property

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The checkbox alone decides the scope, so closing through OK never leaves the result at
        ' Cancel.
        Select Case chkFolderAndSubfolders.Checked
            Case False
                ReturnResult = TheReturnResult.FolderOnly
            Case True
                ReturnResult = TheReturnResult.FolderAndSubfolders
        End Select
        Me.Close()
    End Sub

    Private Sub frmApplyChanges_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
