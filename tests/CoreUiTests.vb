Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports Xunit

Public Class CoreUiTests

    ' The database wizard builds from its embedded resources and, through CurrentStep, opens on its
    ' welcome page.
    <Fact>
    Public Sub DatabaseWizardOpensOnWelcomePage()
        Using Wizard As New frmDatabaseWizard
            Assert.Equal(TheCurrentStep.First, Wizard.CurrentStep)
            Dim Welcome As Control = Wizard.Controls.Find("pnlWelcome", True)(0)
            Assert.Equal(0, Welcome.Parent.Controls.GetChildIndex(Welcome))
        End Using
    End Sub

    ' In the restrictions dialog a checked operation is allowed: unchecking one restricts it, and
    ' the operations already restricted stay restricted.
    <Fact>
    Public Sub RestrictionsDialogRestrictsUncheckedOperations()
        Dim Policy As New UserSecurityPolicy
        Policy.RestrictedOperations.Add("Users_Delete")
        Using Dialog As New RestrictionsDialog
            Dialog.CurrentUserName = "Tester"
            Dialog.CurrentSecurityPolicy = Policy
            Dialog.Show()
            Dim Operations As CheckedListBox = CType(Dialog.Controls.Find("lstOperations", True)(0), CheckedListBox)
            Dim AddUsers As Integer = Operations.Items.IndexOf("Tester may create users.")
            Assert.True(Operations.GetItemChecked(AddUsers))
            Operations.SetItemChecked(AddUsers, False)
            Dialog.AcceptButton.PerformClick()
            Assert.Equal(DialogResult.OK, Dialog.DialogResult)
            Assert.True(Dialog.CurrentSecurityPolicy.IsRestricted("Users_Add"))
            Assert.True(Dialog.CurrentSecurityPolicy.IsRestricted("Users_Delete"))
            Assert.False(Dialog.CurrentSecurityPolicy.IsRestricted("Users_Edit"))
        End Using
    End Sub

End Class
