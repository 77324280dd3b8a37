' Applies the Explorer window theme to the tree view on message 1, before default processing.
Imports System.Windows.Forms
Public Class TreeViewThemed
    Inherits System.Windows.Forms.TreeView
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = 1 Then
            ThemeMaker.SetWindowTheme(Me.Handle, "Explorer", 0)
        End If
        MyBase.WndProc(m)
    End Sub
End Class
