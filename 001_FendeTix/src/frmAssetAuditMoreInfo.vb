''' <summary>
''' Dialog whose OK button opens a web page in the default browser through the shell and then closes
''' with OK; Cancel closes it with Cancel. Setting DialogResult on a modal form hides the form.
''' </summary>
Public Class frmAssetAuditMoreInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor.Current = Cursors.WaitCursor

        System.Diagnostics.Process.Start("http://www.vendor.example/Default.aspx?CurrentPage=16")

        Me.DialogResult = DialogResult.OK

        Cursor.Current = Cursors.Default

    End Sub

End Class
