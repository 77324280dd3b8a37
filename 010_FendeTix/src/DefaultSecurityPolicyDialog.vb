''' <summary>
''' Edits the default security policy name for web client registration. Load fills the text box from
''' session settings under the key "DefaultPolicy_WebClientRegistration". The lookup button opens a
''' GroupPolicyEditor and copies the picked policy's name into the box. OK writes the text back
''' under the same key, and Cancel writes nothing.
''' </summary>
Public Class DefaultSecurityPolicyDialog

   Public Sub New()
      ' This call is required by the Windows Form Designer.
      InitializeComponent()
   End Sub

   Private Sub btnLookupPolicy_WebClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookupPolicy_WebClient.Click
      Cursor.Current = Cursors.WaitCursor

      Dim GroupPolicyEditor As New GroupPolicyEditor
      GroupPolicyEditor.CurrentSelectionMode = TheCurrentSelectionMode.Select

      Dim DialogResult As DialogResult = GroupPolicyEditor.ShowDialog
      ' The editor's selection handler sets OK, but closing the editor with its close button
      ' yields Cancel, which leaves the text unchanged.
      If DialogResult = Windows.Forms.DialogResult.OK Then
         If Not GroupPolicyEditor.CurrentSelectedPolicy Is Nothing Then
            Me.txtPolicy_WebClient.Text = GroupPolicyEditor.CurrentSelectedPolicy.PolicyName
         End If
      End If
      ' A form shown with ShowDialog is not disposed when it closes, so the editor is disposed
      ' here.
      GroupPolicyEditor.Dispose()

      Cursor.Current = Cursors.Default
   End Sub

   Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
      FendeTix.DranoTro.Components.Data.DataManagement.Session.Settings_DefaultSecurityPolicies("DefaultPolicy_WebClientRegistration") = Me.txtPolicy_WebClient.Text
      Me.DialogResult = Windows.Forms.DialogResult.OK
   End Sub

   Private Sub DefaultSecurityPolicyDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Me.txtPolicy_WebClient.Text = FendeTix.DranoTro.Components.Data.DataManagement.Session.Settings_DefaultSecurityPolicies("DefaultPolicy_WebClientRegistration")

      dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
   End Sub

   Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
   End Sub
End Class
