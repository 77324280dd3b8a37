Namespace MagnoBar
    ''' <summary>
    ''' A themed frame drawn around the area it covers; the database viewer puts one behind its
    ''' record grid.
    ''' </summary>
    Public Class RichTextBoxBorder
        Inherits System.Windows.Forms.Control

        Public Sub New()
            SetStyle(System.Windows.Forms.ControlStyles.ResizeRedraw Or System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            System.Windows.Forms.ControlPaint.DrawBorder(e.Graphics, ClientRectangle, System.Drawing.SystemColors.ControlDark, System.Windows.Forms.ButtonBorderStyle.Solid)
        End Sub
    End Class
End Namespace
