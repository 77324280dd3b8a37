' Dialog form that takes its background from the shared color scheme and positions itself through
' a helper when constructed; it closes with a Cancel result, and its two link labels open ordering
' and extension web pages.
Partial Public Class frmRegister

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.BackColor = ColorScheme.Color_FormBackColor
        dtFunctions.SetFormLocation(Me)

    End Sub

#End Region

#Region " Ordering Methods "

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.DialogResult = DialogResult.Cancel
	End Sub

#End Region

#Region " Text Links"

	Private Sub btnPrivacyPolicy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Cursor.Current = Cursors.WaitCursor
		Dim fPrivacyPolicy As New frmPrivacyPolicy
		fPrivacyPolicy.ShowDialog()
		' ShowDialog does not dispose a form when it closes, so the dialog is released here once
		' it returns.
		fPrivacyPolicy.Dispose()
		Cursor.Current = Cursors.Default

	End Sub

#End Region

    Private Sub frmRegister_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Reading the scheme on every paint lets a changed scheme color show on the next repaint.
        Me.BackColor = ColorScheme.Color_FormBackColor
    End Sub

    Private Sub lblOrder_LinkClicked(ByVal Sender As Object) Handles lblOrder.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        ' With a URL, Process.Start hands the address to the shell's default browser, and the
        ' cursor is restored once the call returns.
        Process.Start("http://fendetix.com/default.aspx?CurrentPage=2")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lblExtension_LinkClicked(ByVal Sender As Object) Handles lblExtension.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Process.Start("http://fendetix.com/default.aspx?CurrentPage=7")
        Me.Cursor = Cursors.Default
    End Sub
End Class
