''' <summary>Adds (CurrentMode Add) or edits a question and its answer of an article's FAQ.</summary>
Public Class frmFaqAddEdit
    Inherits ClientDialog

    Friend WithEvents txtQuestion As New TextBox
    Friend WithEvents txtAnswer As New TextBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button
    Public CurrentMode As TheCurrentMode

    Public Sub New()
        MyBase.New()
        Me.ClientSize = New Size(400, 300)
        Dim xLabelQuestion As New Label
        xLabelQuestion.Text = "Question:"
        xLabelQuestion.SetBounds(12, 9, 376, 18)
        txtQuestion.SetBounds(12, 28, 376, 20)
        Dim xLabelAnswer As New Label
        xLabelAnswer.Text = "Answer:"
        xLabelAnswer.SetBounds(12, 56, 376, 18)
        txtAnswer.Multiline = True
        txtAnswer.ScrollBars = ScrollBars.Vertical
        txtAnswer.SetBounds(12, 75, 376, 180)
        btnOK.Text = "&OK"
        btnOK.SetBounds(232, 265, 75, 23)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(313, 265, 75, 23)
        Me.Controls.AddRange(New Control() {xLabelQuestion, txtQuestion, xLabelAnswer, txtAnswer, btnOK, btnCancel})
        Me.CancelButton = btnCancel
    End Sub

    Public Property CurrentQuestion() As String
        Get
            Return txtQuestion.Text
        End Get
        Set(ByVal Value As String)
            txtQuestion.Text = Value
        End Set
    End Property

    Public Property CurrentAnswer() As String
        Get
            Return txtAnswer.Text
        End Get
        Set(ByVal Value As String)
            txtAnswer.Text = Value
        End Set
    End Property

    Private Sub frmFaqAddEdit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Text = If(CurrentMode = TheCurrentMode.Add, "New FAQ Entry", "Edit FAQ Entry")
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If txtQuestion.Text.Trim = "" Then
            MessageBox.Show("Please enter the question.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
