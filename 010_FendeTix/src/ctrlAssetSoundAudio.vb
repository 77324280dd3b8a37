' Edits an asset's sound device in one field. SettingsLoad keeps the asset and fills the field,
' and SettingsSave writes the field back onto that same asset, so SettingsLoad must come first.
' Edits in the field are relayed as this control's OnDataModified.
Imports System.ComponentModel
''' <summary>
''' Keeps this control out of the designer toolbox.
''' </summary>
<ToolboxItem(False)> _
Public Class ctrlAssetSoundAudio

    Public Event OnDataModified()
    Private varCurrentAsset As FendeTix.DranoTro.Components.Asset
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub SettingsSave()
        varCurrentAsset.Asset_SoundDevice = lblName.ControlValue
    End Sub

    Public Sub SettingsLoad(ByVal Asset As FendeTix.DranoTro.Components.Asset)
        Me.varCurrentAsset = Asset
        lblName.ControlValue = varCurrentAsset.Asset_SoundDevice
    End Sub

    Private Sub lblName_OnDataModified() Handles lblName.OnDataModified
        RaiseEvent OnDataModified()
    End Sub
End Class
