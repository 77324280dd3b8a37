''' <summary>
''' The title bar of a task panel: Title in bold, in white when Inverted, with a close box
''' (ShowCloseBox) that raises CloseBoxClicked.
''' </summary>
<System.ComponentModel.DefaultEvent("CloseBoxClicked")> _
Public Class ctrlPanelHeader
    Inherits UserControl

    Public Event CloseBoxClicked()

    Private lblTitle As New Label
    Private WithEvents CloseBox As New DraderelCloseBox
    Private varInverted As Boolean

    Public Sub New()
        Me.Height = 22
        lblTitle.Dock = DockStyle.Fill
        lblTitle.TextAlign = ContentAlignment.MiddleLeft
        lblTitle.Font = New Font(Me.Font, FontStyle.Bold)
        lblTitle.BackColor = Color.Transparent
        ' The close box keeps its own 13 by 13 size, so it is anchored at the right, not docked
        ' (docking would stretch it and its Resize handler would shrink it again, without end).
        CloseBox.Location = New Point(Me.Width - 17, (Me.Height - 13) \ 2)
        CloseBox.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CloseBox.Visible = False
        Me.Controls.Add(CloseBox)
        Me.Controls.Add(lblTitle)
        Me.BackColor = ColorScheme.Color_SubColor
    End Sub

    Public Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
        End Set
    End Property

    Public Property ShowCloseBox() As Boolean
        Get
            Return CloseBox.Visible
        End Get
        Set(ByVal value As Boolean)
            CloseBox.Visible = value
        End Set
    End Property

    ''' <summary>True writes the title in white, for a dark header; False in the normal text colour.</summary>
    Public Property Inverted() As Boolean
        Get
            Return varInverted
        End Get
        Set(ByVal value As Boolean)
            varInverted = value
            lblTitle.ForeColor = If(value, Color.White, SystemColors.ControlText)
        End Set
    End Property

    Private Sub CloseBox_Click() Handles CloseBox.Click
        RaiseEvent CloseBoxClicked()
    End Sub

End Class
