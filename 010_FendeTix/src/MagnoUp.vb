<System.ComponentModel.DefaultEvent("OnValueChanged")> _
Public Class MagnoUp
    Public Enum UpDown
        Up
        Down
    End Enum
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Event OnValueChanged(ByVal UpDown As UpDown)
    ''' <summary>
    ''' The picker's date is ignored; each press on its arrows is reported only as a direction.
    ''' </summary>
    Private Sub DateTimePicker1_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.MouseDown
        Dim MousePosition As Point = Me.PointToClient(Cursor.Position)
        ' Lower half means Down; upper half and the exact middle mean Up.
        If MousePosition.Y > Me.Height / 2 Then
            RaiseEvent OnValueChanged(UpDown.Down)
        Else
            RaiseEvent OnValueChanged(UpDown.Up)
        End If
    End Sub

    Private Sub MagnoUp_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Size = New Size(17, 16)
    End Sub
End Class
