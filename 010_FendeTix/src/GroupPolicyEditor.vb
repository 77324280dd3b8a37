Imports FendeTix.DranoTro.Components

Public Class GroupPolicyEditor

   Public Sub New()
      ' Show the renderer and pump messages so it paints before InitializeComponent runs; it is
      ' closed once construction finishes.
      Dim Renderer As New RestrictionsRenderingDialog
      Try
         Renderer.Show()
         System.Windows.Forms.Application.DoEvents()

         ' This call is required by the Windows Form Designer.
         InitializeComponent()

         ' Add any initialization after the InitializeComponent() call.
      Finally
         Renderer.Close()
         Renderer.Dispose()
      End Try
   End Sub

   Public Property CurrentSelectionMode() As TheCurrentSelectionMode
      Get
         Return GroupPolicyEditorControl.CurrentSelectionMode
      End Get
      Set(ByVal value As TheCurrentSelectionMode)
         GroupPolicyEditorControl.CurrentSelectionMode = value
      End Set
   End Property

   Public ReadOnly Property CurrentSelectedPolicy() As FendeTix.DranoTro.Components.UserSecurityPolicy
      Get
         Return GroupPolicyEditorControl.CurrentSelectedPolicy
      End Get
   End Property

   ''' <summary>
   ''' Closing without setting DialogResult makes ShowDialog return Cancel.
   ''' </summary>
   Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
      Me.Close()
   End Sub

   Private Sub GroupPolicyEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
   End Sub

   Private Sub GroupPolicyEditorControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupPolicyEditorControl.Load

   End Sub

   ''' <summary>
   ''' Setting DialogResult ends the modal loop with OK; callers read CurrentSelectedPolicy, not
   ''' this argument.
   ''' </summary>
   Private Sub GroupPolicyEditorControl_OnSelectionMade(ByVal SelectedPolicy As DranoTro.Components.UserSecurityPolicy) Handles GroupPolicyEditorControl.OnSelectionMade
      Me.DialogResult = Windows.Forms.DialogResult.OK
   End Sub
End Class
