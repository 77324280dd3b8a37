''' <summary>
''' A date criterion: which date field (lstDateType) and which dates (txtDate), chosen through the
''' date dialog that opens from the button; FieldValue is the criterion's text.
''' </summary>
Public Class MagnoSearchDate
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lstDateType As New ComboBox
    Friend WithEvents txtDate As New TextBox
    Friend WithEvents btnDate As New Button
    Private WithEvents xPopup As New FendeTix.Components.DraderelPopupWindow
    Private xDateForm As frmConfigDate

    Public Sub New()
        MyBase.New()
        lstDateType.DropDownStyle = ComboBoxStyle.DropDownList
        lstDateType.SetBounds(0, 0, 150, 21)
        txtDate.SetBounds(155, 0, 120, 20)
        btnDate.Text = "..."
        btnDate.SetBounds(279, 0, 26, 21)
        Me.Height = 24
        Me.Controls.AddRange(New Control() {lstDateType, txtDate, btnDate})
    End Sub

    Public Property FieldValue() As String
        Get
            Return txtDate.Text
        End Get
        Set(ByVal Value As String)
            txtDate.Text = Value
        End Set
    End Property

    ''' <summary>The date dialog hands back the chosen dates here.</summary>
    Public Sub DialogResultOK(ByVal Value As String)
        txtDate.Text = Value
    End Sub

    Private Sub btnDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDate.Click
        If xDateForm Is Nothing Then xDateForm = New frmConfigDate
        xDateForm.CurrentParentItem = Me
        xDateForm.CurrentParentPopupItem = xPopup
        xPopup.ShowDraderelPopup(Me.ParentForm, xDateForm, Me.PointToScreen(New Point(txtDate.Left, Me.Height)))
    End Sub

End Class
