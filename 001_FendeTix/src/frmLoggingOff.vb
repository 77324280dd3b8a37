''' <summary>
''' Shown while the main window logs off; lblStatus names the step under way.
''' </summary>
Public Class frmLoggingOff
    Inherits ClientStatusDialog

    Public Sub New()
        MyBase.New()
        Me.Text = "Logging Off"
        Me.StartPosition = FormStartPosition.CenterScreen
        lblStatus.Text = "Logging off..."
    End Sub

End Class
