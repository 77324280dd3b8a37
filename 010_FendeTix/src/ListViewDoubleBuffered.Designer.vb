Partial Class ListViewDoubleBuffered
    Inherits System.Windows.Forms.ListView

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Component Designer generated code"

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        '
        'LV_DoubleBuffered
        '
        Me.components = New System.ComponentModel.Container
    End Sub

    Private components As System.ComponentModel.IContainer

#End Region

End Class
