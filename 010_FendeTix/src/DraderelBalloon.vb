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
