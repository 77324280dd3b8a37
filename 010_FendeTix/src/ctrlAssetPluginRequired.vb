''' <summary>
''' Notice shown over the asset sections while they are locked: auditing workstations needs the
''' workstation audit plug-in.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class ctrlAssetPluginRequired
    Inherits UserControl

    Private lblMessage As New Label

    Public Sub New()
        lblMessage.Dock = DockStyle.Fill
        lblMessage.TextAlign = ContentAlignment.MiddleCenter
        lblMessage.Text = "The asset details can be edited once the Network Workstation Audit plug-in is enabled on the server."
        Me.Controls.Add(lblMessage)
    End Sub

End Class
