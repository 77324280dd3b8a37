Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Forms

Public Class frmTipOfTheDay

    'The Tip of the Day form

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Set the form location
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    Public Sub PaintForm()

        'Paint the form
        Me.BackColor = ColorScheme.modColorScheme.Color_MiddlePanel
        txtTip.BackColor = ColorScheme.modColorScheme.Color_MiddlePanel

        lblheader.ForeColor = Color.White

    End Sub

    Public Sub ShowTip()

        'Show the next tip

        Dim TipArray As String() = modForms.AssemblyTips.Split("|"c)

        Dim r As New Random
        Dim nextTip As Integer

        ' The upper bound of Random.Next is exclusive, so the index stays within the array; each
        ' draw is independent, so Next Tip can show the same tip again.
        nextTip = r.Next(0, TipArray.Length)
        txtTip.Text = TipArray(nextTip)

    End Sub

    Private Sub frmTipOfTheDay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load the form
        PaintForm()
        ' Setting Checked here raises CheckedChanged only when the value differs, and that handler
        ' writes the same value back to the setting.
        chkEnableTips.Checked = ModSettings.EnableTips

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ShowTip()

    End Sub

    Private Sub frmTipOfTheDay_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        'Paint the form
        PaintForm()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        'Close the form
        Me.Close()

    End Sub

    ''' <summary>
    ''' The setting is saved on every toggle, so it persists however the dialog is closed.
    ''' </summary>
    Private Sub chkEnableTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableTips.CheckedChanged

        'Save the state of the popup for tips on load

        ModSettings.EnableTips = chkEnableTips.Checked

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        'Get the next tip from the list

        ShowTip()

    End Sub

    Private Sub frmTipOfTheDay_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'Release the shared reference to this form

        modForms.frmTipOfTheDay = Nothing
    End Sub
End Class
