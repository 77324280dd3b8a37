<System.ComponentModel.DefaultEvent("OnDataModified")> _
Partial Public Class ctrlAssetAuditOptions
    Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Event OnDataModified()
    ''' <summary>
    ''' Only a request; this control does no auditing itself, so the handler decides what happens.
    ''' </summary>
    Public Event OnAuditNow()

    ''' <summary>
    ''' Nothing until SettingsLoad runs, and SettingsSave reads it, so SettingsSave must not be
    ''' called before a load.
    ''' </summary>
    Dim varCurrentAsset As FendeTix.DranoTro.Components.Asset

    ''' <summary>
    ''' This routine saves the data in the current form to the property datastore. Do not do
    ''' lengthy calculations or data handles here, otherwise there will be a noticeable
    ''' lag when switching between OK controls in a propertytabpage: task is:
    ''' MOVE MEMORY TO DB, DO NOT PROCESS / MODIFY/ ACCESS DB FROM MEM VARS
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SettingsSave()
        ' The host text is stored as typed and not trimmed; an empty box stores an empty string.
        varCurrentAsset.Asset_KeepUpToDate = chkKeepUpToDate.Checked
        varCurrentAsset.Asset_Host = txtIPhostname.Text
    End Sub

    ''' <summary>
    ''' Loads the data from the property datastore into the control. Do not do lengthy
    ''' calculations or data handles here, otherwise there will be a noticeable
    ''' lag when switching between OK controls in a propertytabpage: task is:
    ''' MOVE MEMORY TO CONTROLS, DO NOT PROCESS / MODIFY/ ACCESS DB FROM MEM VARS
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SettingsLoad(ByVal Asset As FendeTix.DranoTro.Components.Asset)

        varCurrentAsset = Asset

        ' These assignments raise CheckedChanged and TextChanged when the value differs from what
        ' is shown, so callers may see OnDataModified during a load.
        chkKeepUpToDate.Checked = Asset.Asset_KeepUpToDate
        txtIPhostname.Text = Asset.Asset_Host
    End Sub


#Region " Control Modifiers "
    Private Sub txtIPhostname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPhostname.TextChanged
        RaiseEvent OnDataModified()
    End Sub

    Private Sub chkKeepUpToDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKeepUpToDate.CheckedChanged
        RaiseEvent OnDataModified()
    End Sub

#End Region

    Private Sub btnAuditNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuditNow.Click
        RaiseEvent OnAuditNow()
    End Sub
End Class
