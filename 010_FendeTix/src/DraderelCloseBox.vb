' Draws a fixed 13 by 13 close button whose window region clips its corners. It swaps imgMain's
' picture between the normal, highlighted and pressed images on mouse events, and re-raises
' picture clicks as its own argument-free Click.
Imports System.Drawing.Drawing2D ' for GraphicsPath class

<System.ComponentModel.DefaultEvent("Click")> Public Class DraderelCloseBox

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        IntitializeRegion()
    End Sub

    Public Sub IntitializeRegion()
        ' Make the region rounded
        Dim GP As New GraphicsPath

        ' The eight points cut one pixel off each corner of the 13 by 13 square.
        GP.AddPolygon( _
          New PointF() {
            New PointF(1, 0),
            New PointF(12, 0),
            New PointF(13, 1),
            New PointF(13, 12),
            New PointF(12, 13),
            New PointF(1, 13),
            New PointF(0, 12),
            New PointF(0, 1)
             }
          )

        Me.Region = New System.Drawing.Region(GP)
    End Sub


#Region " Click Logic "

    ''' <summary>
    ''' Shadows hides the base Click; handlers receive no sender or event arguments.
    ''' </summary>
    Public Shadows Event Click()
    Private Sub imgMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles imgMain.Click
        RaiseEvent Click()
    End Sub


    Private Sub imgMain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles imgMain.MouseEnter
        imgMain.Image = imgHighlighted.Image

    End Sub

    Private Sub imgMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles imgMain.MouseLeave
        imgMain.Image = imgNormal.Image
    End Sub

    Private Sub imgMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles imgMain.MouseDown
        imgMain.Image = imgPressed.Image
    End Sub

    Private Sub imgMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles imgMain.MouseUp
        imgMain.Image = imgNormal.Image
    End Sub

    Private Sub DraderelCloseBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Any resize snaps back to 13 by 13 to match the region polygon.
        Me.Size = New Size(13, 13)
    End Sub

#End Region

End Class
