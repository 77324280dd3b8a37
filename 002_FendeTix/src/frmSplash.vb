''' <summary>
''' Start-up splash: modMain shows it before the first check and hides it before any dialog or
''' the main window appears.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.lblProduct.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblProduct.Location = New System.Drawing.Point(20, 30)
        Me.lblProduct.Size = New System.Drawing.Size(340, 30)
        Me.lblProduct.Text = Application.ProductName
        Me.lblStatus.Location = New System.Drawing.Point(22, 80)
        Me.lblStatus.Size = New System.Drawing.Size(340, 20)
        Me.lblStatus.Text = "Version " & Application.ProductVersion & " - starting..."
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(380, 130)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblProduct)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Application.ProductName
        Me.TopMost = True
        Me.ResumeLayout(False)
    End Sub

End Class
