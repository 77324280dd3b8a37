''' <summary>A thin etched horizontal line across the middle of the control, between the groups of a
''' task pane or above a dialog's buttons.</summary>
Public Class ctrlSeparator
    Inherits UserControl

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim y As Integer = Me.Height \ 2 - 1
        e.Graphics.DrawLine(SystemPens.ControlDark, 0, y, Me.Width, y)
        e.Graphics.DrawLine(SystemPens.ControlLightLight, 0, y + 1, Me.Width, y + 1)
    End Sub

End Class
