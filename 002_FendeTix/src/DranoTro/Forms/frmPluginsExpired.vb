Namespace DranoTro.Forms
    ''' <summary>
    ''' Lists the plug-ins whose trial is over; Plugins.Plugin_LoadPlugins shows it after loading
    ''' unless Settings_DontShowPluginExiry is set.
    ''' </summary>
    Public Class frmPluginsExpired
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Names of the expired plug-ins.
        ''' </summary>
        Public ExpiredPlugins As New ArrayList

        Friend WithEvents lblMessage As System.Windows.Forms.Label
        Friend WithEvents lstPlugins As System.Windows.Forms.ListBox
        Friend WithEvents btnOK As System.Windows.Forms.Button

        Public Sub New()
            MyBase.New()
            Me.lblMessage = New System.Windows.Forms.Label
            Me.lstPlugins = New System.Windows.Forms.ListBox
            Me.btnOK = New System.Windows.Forms.Button
            Me.SuspendLayout()
            Me.lblMessage.Location = New System.Drawing.Point(12, 12)
            Me.lblMessage.Size = New System.Drawing.Size(376, 32)
            Me.lblMessage.Text = "The trial of the following plugins has expired.  They stay disabled until they are registered under Configure Server Options, Plugins."
            Me.lstPlugins.Location = New System.Drawing.Point(12, 50)
            Me.lstPlugins.Size = New System.Drawing.Size(376, 82)
            Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.btnOK.Location = New System.Drawing.Point(313, 142)
            Me.btnOK.Text = "&OK"
            Me.AcceptButton = Me.btnOK
            Me.ClientSize = New System.Drawing.Size(400, 178)
            Me.Controls.Add(Me.lblMessage)
            Me.Controls.Add(Me.lstPlugins)
            Me.Controls.Add(Me.btnOK)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmPluginsExpired"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Plugins Expired"
            Me.ResumeLayout(False)
        End Sub

        Private Sub frmPluginsExpired_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            For Each PluginName As Object In ExpiredPlugins
                lstPlugins.Items.Add(PluginName)
            Next
        End Sub

    End Class
End Namespace
