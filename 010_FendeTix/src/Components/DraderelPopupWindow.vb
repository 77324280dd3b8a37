Namespace Components

    ''' <summary>
    ''' Shows a form as a drop-down beside a control of its owner form. It watches the owner form
    ''' (AssignHandle) and reports how the popup ended: DraderelPopupClosed when its form closed
    ''' with DialogResult OK, DraderelPopupCancel otherwise or when the owner moves or closes.
    ''' </summary>
    Public Class DraderelPopupWindow
        Public Event DraderelPopupClosed(ByVal sender As Object, ByVal e As DraderelPopupClosedEventArgs)
        Public Event DraderelPopupCancel(ByVal sender As Object, ByVal e As DraderelPopupCancelEventArgs)

        Private WithEvents varPopup As Form
        Private WithEvents varOwner As Form

        ''' <summary>
        ''' Watches the form whose window handle this is, through its own Move and FormClosing
        ''' events: a second window procedure on the form's handle would take the form's messages
        ''' from it under Mono, and the form would neither lay out nor paint.
        ''' </summary>
        Public Sub AssignHandle(ByVal Handle As IntPtr)
            varOwner = TryCast(Control.FromHandle(Handle), Form)
        End Sub

        ''' <summary>Shows Popup at Location (screen coordinates), owned by Owner.</summary>
        Public Sub ShowDraderelPopup(ByVal Owner As Form, ByVal Popup As Form, ByVal Location As Point)
            varPopup = Popup
            Popup.StartPosition = FormStartPosition.Manual
            Popup.ShowInTaskbar = False
            Popup.Location = Location
            If Owner IsNot Nothing AndAlso Popup.Owner IsNot Owner Then Popup.Owner = Owner
            If Owner IsNot Nothing AndAlso varOwner Is Nothing Then Me.AssignHandle(Owner.Handle)
            Popup.Show()
            Popup.Activate()
        End Sub

        Private Sub varPopup_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles varPopup.FormClosed
            Dim Popup As Form = varPopup
            varPopup = Nothing
            If Popup.DialogResult = DialogResult.OK Then
                RaiseEvent DraderelPopupClosed(Me, New DraderelPopupClosedEventArgs(Popup))
            Else
                RaiseEvent DraderelPopupCancel(Me, New DraderelPopupCancelEventArgs(Popup))
            End If
        End Sub

        ' The popup is placed relative to the owner, so moving or closing the owner ends it.
        Private Sub varOwner_Move(ByVal sender As Object, ByVal e As EventArgs) Handles varOwner.Move, varOwner.FormClosing
            If varPopup IsNot Nothing Then
                Dim Popup As Form = varPopup
                varPopup = Nothing
                Popup.Hide()
                RaiseEvent DraderelPopupCancel(Me, New DraderelPopupCancelEventArgs(Popup))
            End If
        End Sub

    End Class

    Public Class DraderelPopupClosedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Popup As Form

        Public Sub New(ByVal Popup As Form)
            Me.Popup = Popup
        End Sub
    End Class

    Public Class DraderelPopupCancelEventArgs
        Inherits EventArgs

        Public ReadOnly Property Popup As Form

        Public Sub New(ByVal Popup As Form)
            Me.Popup = Popup
        End Sub
    End Class

End Namespace
