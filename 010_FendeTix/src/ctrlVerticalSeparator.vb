''' <summary>A thin etched vertical line down the middle of the control, between the parts of a
''' MagnoControlList or down the side of a dialog.</summary>
Public Class ctrlVerticalSeparator
    Inherits UserControl

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim x As Integer = Me.Width \ 2 - 1
        e.Graphics.DrawLine(SystemPens.ControlDark, x, 0, x, Me.Height)
        e.Graphics.DrawLine(SystemPens.ControlLightLight, x + 1, 0, x + 1, Me.Height)
    End Sub

End Class
