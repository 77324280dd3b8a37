Imports FendeTix.DranoTro.Components

''' <summary>
''' The operating system section of an asset: name, version, manufacturer, Windows folder and
''' locale, edited in place and written back by SettingsSave.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class ctrlAssetOperatingSystem
    Inherits UserControl

    Public Event OnDataModified()

    Private varCurrentAsset As Asset
    Private WithEvents lblName As New ctrlAssetDefinitionControl
    Private WithEvents lblVersion As New ctrlAssetDefinitionControl
    Private WithEvents lblManufacturer As New ctrlAssetDefinitionControl
    Private WithEvents lblWindowsDirectory As New ctrlAssetDefinitionControl
    Private WithEvents lblLocale As New ctrlAssetDefinitionControl

    Public Sub New()
        Dim fields() As ctrlAssetDefinitionControl = {lblLocale, lblWindowsDirectory, lblManufacturer, lblVersion, lblName}
        Dim labels() As String = {"Locale:", "Windows Directory:", "Manufacturer:", "Version:", "Operating System:"}
        For i As Integer = 0 To fields.Length - 1
            fields(i).ControlLabel = labels(i)
            fields(i).Dock = DockStyle.Top
            Me.Controls.Add(fields(i))
        Next
    End Sub

    ''' <summary>SettingsLoad must run first, or the asset is Nothing.</summary>
    Public Sub SettingsSave()
        varCurrentAsset.Asset_OperatingSystemName = lblName.ControlValue
        varCurrentAsset.Asset_OperatingSystemVersion = lblVersion.ControlValue
        varCurrentAsset.Asset_OperatingSystemManufacturer = lblManufacturer.ControlValue
        varCurrentAsset.Asset_OperatingSystemWindowsDirectory = lblWindowsDirectory.ControlValue
        varCurrentAsset.Asset_OperatingSystemLocale = lblLocale.ControlValue
    End Sub

    Public Sub SettingsLoad(ByVal Asset As Asset)
        varCurrentAsset = Asset
        lblName.ControlValue = Asset.Asset_OperatingSystemName
        lblVersion.ControlValue = Asset.Asset_OperatingSystemVersion
        lblManufacturer.ControlValue = Asset.Asset_OperatingSystemManufacturer
        lblWindowsDirectory.ControlValue = Asset.Asset_OperatingSystemWindowsDirectory
        lblLocale.ControlValue = Asset.Asset_OperatingSystemLocale
    End Sub

    Private Sub Field_OnDataModified() Handles lblName.OnDataModified, lblVersion.OnDataModified, lblManufacturer.OnDataModified, lblWindowsDirectory.OnDataModified, lblLocale.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

End Class
