Imports MagnoBar.ModernTheme
Partial Public Class ctrlSettings
    Inherits System.Windows.Forms.UserControl

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Each new panel starts in General mode, so anything that reads the mode before another one is
    ''' chosen sees General.
    ''' </summary>
    Private xCurrentMode As TheCurrentServerSettingsMode = TheCurrentServerSettingsMode.General

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, where other managed objects
        ' may already be gone, so components is only released on an explicit Dispose. The Nothing
        ' check covers a form that holds no non-control components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths so the base control still frees its window handle and child
        ' controls even when components was skipped.
        MyBase.Dispose(disposing)
    End Sub
End Class
