''' <summary>
''' Shows the licence agreement from "License Agreement.txt" in the program's folder.
''' </summary>
Public Class frmLicenseAgreement
    Inherits ClientDialog

    Friend WithEvents txtText As New TextBox
    Friend WithEvents btnOK As New Button
    Protected DocumentName As String = "License Agreement"

    Public Sub New()
        MyBase.New()
        Me.ClientSize = New Size(500, 400)
        txtText.Multiline = True
        txtText.ReadOnly = True
        txtText.ScrollBars = ScrollBars.Vertical
        txtText.SetBounds(12, 12, 476, 347)
        btnOK.Text = "&OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(413, 367, 75, 23)
        Me.Controls.AddRange(New Control() {txtText, btnOK})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnOK
    End Sub

    Private Sub frmLicenseAgreement_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Text = DocumentName
        Dim xPath As String = IO.Path.Combine(Application.StartupPath, DocumentName & ".txt")
        If IO.File.Exists(xPath) Then
            txtText.Text = IO.File.ReadAllText(xPath)
        Else
            txtText.Text = "The " & DocumentName & " is not installed with this copy of the " & Application.ProductName & "."
        End If
    End Sub

End Class

''' <summary>Shows the privacy policy from "Privacy Policy.txt" in the program's folder.</summary>
Public Class frmPrivacyPolicy
    Inherits frmLicenseAgreement

    Public Sub New()
        MyBase.New()
        DocumentName = "Privacy Policy"
    End Sub

End Class
