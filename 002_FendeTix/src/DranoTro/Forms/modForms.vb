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

End Module
End Namespace
