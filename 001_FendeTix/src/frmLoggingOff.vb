''' <summary>
''' Shown while the main window logs off; lblStatus names the step under way.
''' </summary>
Public Class frmLoggingOff
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblStatus As New Label

    Public Sub New()
        MyBase.New()
        Me.Text = "Logging Off"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(360, 60)
        lblStatus.Text = "Logging off..."
        lblStatus.SetBounds(12, 20, 336, 20)
        Me.Controls.Add(lblStatus)
    End Sub

End Class
