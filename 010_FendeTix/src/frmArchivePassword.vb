' Dialog that edits a password in a text box: callers preset and read CurrentPassword, and the OK
' and Cancel buttons set DialogResult, which closes the form when it is shown with ShowDialog.
Option Explicit On
Option Strict On

Public Class frmArchivePassword

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Reads and writes the text box directly, so after the dialog closes it returns whatever the
    ''' user typed.
    ''' </summary>
    Public Property CurrentPassword() As String
        Get
            Return txtPassword.Text
        End Get
        Set(ByVal Value As String)
            txtPassword.Text = Value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmArchivePassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

End Class
