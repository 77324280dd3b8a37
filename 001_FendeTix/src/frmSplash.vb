''' <summary>
''' The window shown while the client starts, until the log-on window opens.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblProduct As New Label
    Friend WithEvents lblStatus As New Label

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.Size = New Size(400, 150)
        Me.BackColor = Color.White
        lblProduct.Font = New Font(Me.Font.FontFamily, 14, FontStyle.Bold)
        lblProduct.Text = Application.ProductName
        lblProduct.SetBounds(20, 40, 360, 30)
        lblStatus.Text = "Version " & Application.ProductVersion & " - Starting..."
        lblStatus.SetBounds(20, 90, 360, 20)
        Me.Controls.Add(lblProduct)
        Me.Controls.Add(lblStatus)
    End Sub

End Class
