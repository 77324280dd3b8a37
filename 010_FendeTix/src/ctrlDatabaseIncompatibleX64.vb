''' <summary>
''' Notice on the database wizards that the file database type (Access through Jet) cannot be used
''' when the program runs as a 64-bit process; it shows itself only then.
''' </summary>
<System.ComponentModel.ToolboxItem(True)> _
Public Class ctrlDatabaseIncompatibleX64
    Inherits UserControl

    Private lblMessage As New Label

    Public Sub New()
        lblMessage.Dock = DockStyle.Fill
        lblMessage.Text = "Microsoft Access databases cannot be used while this program runs as a 64-bit process. Choose another database type."
        Me.Controls.Add(lblMessage)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Me.Visible = Environment.Is64BitProcess
    End Sub

End Class
