' Edits an asset's video card name, memory and processor in three fields. SettingsLoad keeps the
' asset and copies its three values into the fields; SettingsSave copies all three back onto that
' same asset, so it needs a prior SettingsLoad. A change in any field is relayed as the single
' OnDataModified event, which does not say which field changed.
Imports System.ComponentModel
''' <summary>
''' Keeps this control out of the designer toolbox.
''' </summary>
<ToolboxItem(False)> _
Public Class ctrlAssetVideo


    Public Event OnDataModified()
    Private varCurrentAsset As FendeTix.DranoTro.Components.Asset
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Writes every field back, changed or not, onto the asset stored by SettingsLoad.
    ''' </summary>
    Public Sub SettingsSave()
        varCurrentAsset.Asset_VideoCardName = lblName.ControlValue
        varCurrentAsset.Asset_VideoCardMemory = lblVideoMemory.ControlValue
        varCurrentAsset.Asset_VideoCardProcessor = lblVideoProcessor.ControlValue
    End Sub

    Public Sub SettingsLoad(ByVal Asset As FendeTix.DranoTro.Components.Asset)
        Me.varCurrentAsset = Asset
        lblName.ControlValue = varCurrentAsset.Asset_VideoCardName
        lblVideoMemory.ControlValue = varCurrentAsset.Asset_VideoCardMemory
        lblVideoProcessor.ControlValue = varCurrentAsset.Asset_VideoCardProcessor
    End Sub

    Private Sub lblVideoMemory_OnDataModified() Handles lblVideoMemory.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblName_OnDataModified() Handles lblName.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblVideoProcessor_OnDataModified() Handles lblVideoProcessor.OnDataModified
        RaiseEvent OnDataModified()
    End Sub
End Class
