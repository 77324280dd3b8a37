Imports FendeTix.DranoTro.Components

''' <summary>
''' The installed software of an asset, one row per program (name, version, vendor, install date);
''' Delete removes the selected rows, and SettingsSave writes the rows back.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class ctrlAssetSoftware
    Inherits UserControl

    Public Event OnDataModified()

    Private varCurrentAsset As Asset
    Private WithEvents lstSoftware As New ListView

    Public Sub New()
        lstSoftware.Dock = DockStyle.Fill
        lstSoftware.View = View.Details
        lstSoftware.FullRowSelect = True
        lstSoftware.Columns.Add("Name", 220)
        lstSoftware.Columns.Add("Version", 90)
        lstSoftware.Columns.Add("Vendor", 130)
        lstSoftware.Columns.Add("Installed", 90)
        Me.Controls.Add(lstSoftware)
    End Sub

    ''' <summary>Rebuilds the asset's software from the rows. SettingsLoad must run first.</summary>
    Public Sub SettingsSave()
        varCurrentAsset.Asset_InstalledSoftware.Clear()
        For Each row As ListViewItem In lstSoftware.Items
            Dim Software As New AssetSoftware
            Software.Name = row.SubItems(0).Text
            Software.Version = row.SubItems(1).Text
            Software.Vendor = row.SubItems(2).Text
            Software.InstallDate = row.SubItems(3).Text
            varCurrentAsset.Asset_InstalledSoftware.Add(Software)
        Next
    End Sub

    Public Sub SettingsLoad(ByVal Asset As Asset)
        varCurrentAsset = Asset
        lstSoftware.Items.Clear()
        If Asset.Asset_InstalledSoftware Is Nothing Then Return
        For Each Software As AssetSoftware In Asset.Asset_InstalledSoftware
            lstSoftware.Items.Add(New ListViewItem(New String() {Software.Name, Software.Version, Software.Vendor, Software.InstallDate}))
        Next
    End Sub

    Private Sub lstSoftware_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lstSoftware.KeyUp
        If e.KeyCode = Keys.Delete AndAlso lstSoftware.SelectedItems.Count > 0 Then
            If MessageBox.Show("Are you sure you'd like to delete the selected item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                For Each row As ListViewItem In New ArrayList(lstSoftware.SelectedItems)
                    row.Remove()
                Next
                RaiseEvent OnDataModified()
            End If
        End If
    End Sub

End Class
