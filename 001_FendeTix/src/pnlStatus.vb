''' <summary>
''' Status overlay that switches between an error pane, a progress pane and a hidden state. Setting
''' PanelMode stores the mode and, once the control sits on a form with a created handle, runs
''' ChangeMode on the UI thread through Invoke. PanelErrorMessage supplies the text for the error
''' pane.
''' </summary>
Public Class pnlStatus
    Inherits System.Windows.Forms.UserControl

    Sub New()
        InitializeComponent()
    End Sub

    Delegate Sub delChangeMode()

    Private xPanelMode As TheStatusRenderMode
    Public Property PanelMode() As TheStatusRenderMode
        Get
            Return xPanelMode
        End Get
        Set(ByVal value As TheStatusRenderMode)
            ' The mode is always stored. The visual switch happens only when a parent form exists
            ' and the handle is created; otherwise nothing applies the stored mode until the next
            ' set.
            xPanelMode = value

            'Invoke the change if we have a parent. Otherwise there is no panel mode.
            If Me.ParentForm IsNot Nothing Then
                'Check handle to see if owning form is created.
                If Me.IsHandleCreated Then
                    'Invoke the change.
                    Me.Invoke(New delChangeMode(AddressOf ChangeMode))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Progress and Search share the progress pane and differ only in status text. None hides the
    ''' whole panel. DoEvents lets pending paint messages run, so each change appears at once.
    ''' Values that match no case do nothing.
    ''' </summary>
    Sub ChangeMode()
        Select Case PanelMode
            Case TheStatusRenderMode.Error
                Me.pnlError.BringToFront()
                Me.progMain.Visible = False
                Me.Show()
                Application.DoEvents()
            Case TheStatusRenderMode.Progress
                Me.lblStat.Text = "Retrieving Information.  Please standby..."
                Me.pnlProgress.BringToFront()
                Me.progMain.Visible = True
                Me.Show()
                Application.DoEvents()
            Case TheStatusRenderMode.None
                Me.progMain.Visible = False
                Me.Hide()
                Application.DoEvents()
            Case TheStatusRenderMode.Search
                Me.lblStat.Text = "Searching File System.  Please standby."
                Me.pnlProgress.BringToFront()
                Me.progMain.Visible = True
                Me.Show()
                Application.DoEvents()
        End Select
    End Sub

    ''' <summary>
    ''' Reads and writes the error label directly; the text is shown only when the mode is Error.
    ''' </summary>
    Property PanelErrorMessage() As String
        Get
            Return Me.lblErrorMessage.Text
        End Get
        Set(ByVal value As String)
            Me.lblErrorMessage.Text = value
        End Set
    End Property

End Class
