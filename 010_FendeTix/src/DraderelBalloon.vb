Namespace DraderelBalloon

    ''' <summary>Shows a balloon tip with a title and an icon beside a control.</summary>
    Public Class DraderelBalloon
        Inherits System.ComponentModel.Component

        Private WithEvents varToolTip As New ToolTip

        Sub New()
            varToolTip.IsBalloon = True
        End Sub

        Sub New(ByVal container As System.ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        ''' <summary>Shows Text under Title pointing at Control; FocusControl also moves the focus there.</summary>
        Public Sub Show(ByVal Text As String, ByVal Title As String, ByVal Control As Control, ByVal Icon As BalloonTooltipIcon, Optional ByVal FocusControl As Boolean = False)
            varToolTip.ToolTipTitle = Title
            varToolTip.ToolTipIcon = CType(Icon, ToolTipIcon)
            varToolTip.Hide(Control)
            varToolTip.Show(Text, Control, Control.Width \ 2, Control.Height, 5000)
            If FocusControl Then Control.Focus()
        End Sub

        ''' <summary>
        ''' Shows Text under Title beside Control at Alignment for Seconds; FocusControl also moves the
        ''' focus there and PlaySound sounds the icon's system sound.
        ''' </summary>
        Public Sub Show(ByVal Text As String, ByVal Title As String, ByVal Icon As BalloonTooltipIcon, ByVal Control As Control, ByVal Alignment As BalloonAlignment, ByVal FocusControl As Boolean, ByVal PlaySound As Boolean, ByVal Seconds As Integer)
            varToolTip.ToolTipTitle = Title
            varToolTip.ToolTipIcon = CType(Icon, ToolTipIcon)
            varToolTip.Hide(Control)
            Dim x As Integer = Control.Width \ 2
            Select Case Alignment
                Case BalloonAlignment.TopLeft, BalloonAlignment.LeftMiddle, BalloonAlignment.BottomLeft : x = 0
                Case BalloonAlignment.TopRight, BalloonAlignment.RightMiddle, BalloonAlignment.BottomRight : x = Control.Width
            End Select
            Dim y As Integer = Control.Height
            Select Case Alignment
                Case BalloonAlignment.TopLeft, BalloonAlignment.TopMiddle, BalloonAlignment.TopRight : y = 0
                Case BalloonAlignment.LeftMiddle, BalloonAlignment.RightMiddle : y = Control.Height \ 2
            End Select
            varToolTip.Show(Text, Control, x, y, Math.Max(1, Seconds) * 1000)
            If PlaySound Then
                If Icon = BalloonTooltipIcon.Error Then Media.SystemSounds.Hand.Play() Else Media.SystemSounds.Exclamation.Play()
            End If
            If FocusControl Then Control.Focus()
        End Sub

        ''' <summary>The document tabs beside the balloon's controls: changing tab hides the balloon.</summary>
        Public Property TabDocumentContainer() As TD.SandDock.DocumentContainer
            Get
                Return varTabDocumentContainer
            End Get
            Set(ByVal value As TD.SandDock.DocumentContainer)
                varTabDocumentContainer = value
            End Set
        End Property
        Private WithEvents varTabDocumentContainer As TD.SandDock.DocumentContainer

        Private Sub varTabDocumentContainer_ActiveDocumentChanged(ByVal sender As Object, ByVal e As TD.SandDock.ActiveDocumentEventArgs) Handles varTabDocumentContainer.ActiveDocumentChanged
            varToolTip.RemoveAll()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then varToolTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

Namespace MagnoBalloon

    ''' <summary>The DraderelBalloon under its newer name.</summary>
    Public Class MagnoBalloon
        Inherits DraderelBalloon.DraderelBalloon
    End Class

End Namespace
