Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Every field below is Nothing until it is assigned, so nothing should use them before this
    ''' call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is False when called from the finalizer, and other managed objects may already
        ' be finalized by then, so components is released only on an explicit Dispose. components
        ' can be Nothing when no component needed a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path so that the control's window handle and child controls
        ' are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
