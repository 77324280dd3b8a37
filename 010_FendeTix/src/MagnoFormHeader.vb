''' <summary>
''' A header control whose picture box paint handler outlines the box in the header panel's
''' background colour, draws the box's current image at its top-left corner, then copies
''' PictureBox1's image into imgContainer for later paints.
''' </summary>
Public Class MagnoFormHeader

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub MagnoFormHeader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgContainer.Click

    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles imgContainer.Paint
        Using borderPen As New Pen(pnlHeader.BackColor)
            ' The outline height is the box height minus its Top offset; for example, Height 40 at
            ' Top 4 gives 36.
            e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, imgContainer.Width, imgContainer.Height - imgContainer.Top))
        End Using
        If imgContainer.Image IsNot Nothing Then
            e.Graphics.DrawImage(imgContainer.Image, 0, 0)
        End If
        imgContainer.Image = Me.PictureBox1.Image
    End Sub
End Class
