Imports System.Windows.Forms

Namespace DranoTro.Forms
Module modForms

    ''' <summary>
    ''' Stays Nothing until console startup creates the main window.
    ''' </summary>
    Friend frmMain As frmMain
    ''' <summary>
    ''' The splash is created on first module access.
    ''' </summary>
    Friend frmSplash As frmSplash = New frmSplash()

    ''' <summary>
    ''' What the forms shared with the desktop client (frmAbout, frmTipOfTheDay) read here: the
    ''' server's own release date and tips, and the open tip window.
    ''' </summary>
    Friend ReadOnly Property AssemblyDateReleased() As String
        Get
            Return modMain.AssemblyDateReleased
        End Get
    End Property
    Friend ReadOnly Property AssemblyTips() As String
        Get
            Return modMain.AssemblyTips
        End Get
    End Property
    Friend frmTipOfTheDay As frmTipOfTheDay

End Module
End Namespace
