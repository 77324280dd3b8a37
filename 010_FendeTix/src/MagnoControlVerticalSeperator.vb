''' <summary>A thin etched vertical line between the parts of a MagnoControlList.</summary>
Public Class MagnoControlVerticalSeperator
    Inherits Control

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.DrawLine(SystemPens.ControlDark, 0, 0, 0, Me.Height)
        e.Graphics.DrawLine(SystemPens.ControlLightLight, 1, 0, 1, Me.Height)
    End Sub

End Class
