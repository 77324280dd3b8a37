''' <summary>
''' A ListView that turns on double buffering when built and, on window message number 1, passes its
''' handle and "Explorer" to ThemeMaker.SetWindowTheme before normal handling continues; the
''' container constructor chains to the parameterless one, then adds itself to a non-null container.
''' </summary>
Public Class ListViewDoubleBuffered : Inherits ListView

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(container As System.ComponentModel.IContainer)
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        DoubleBuffered = True
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Listen for operating system messages
        Select Case m.Msg
            Case 1
                ThemeMaker.SetWindowTheme(Handle, "Explorer", 0)
        End Select
        MyBase.WndProc(m)
    End Sub

End Class
