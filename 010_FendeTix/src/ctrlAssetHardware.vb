''' <summary>
''' Shows an asset's owner, contact, computer name, domain, model, type, BIOS and manufacturer in
''' eight child controls and writes edits back to the same asset object. SettingsLoad keeps a
''' reference to the asset and fills the controls, and SettingsSave later copies the control values
''' back into that stored asset. Every child's OnDataModified, and the control's own Load, is
''' re-raised as this control's single OnDataModified event. The attribute keeps the control out of
''' the designer toolbox.
''' </summary>
<System.ComponentModel.ToolboxItem(False)>
Public Class ctrlAssetHardware
#Region "Events"
    Public Event OnDataModified()
#End Region

#Region "Declarations"
    ''' <summary>
    ''' Assigned only in SettingsLoad, so it stays Nothing until that has been called.
    ''' </summary>
    Dim varCurrentAsset As FendeTix.DranoTro.Components.Asset
#End Region

#Region "Property Events"
    ''' <summary>
    ''' Call SettingsLoad first, because every line here writes through varCurrentAsset. The field
    ''' pairing mirrors SettingsLoad one for one.
    ''' </summary>
    Public Sub SettingsSave()
        varCurrentAsset.Asset_PrimaryOwner = lblPrimaryOwner.ControlValue
        varCurrentAsset.Asset_PrimaryOwnerContactInformation = lblPrimaryContactInformation.ControlValue
        varCurrentAsset.Asset_ComputerName = lblComputerName.ControlValue
        varCurrentAsset.Asset_Domain = lblDomain.ControlValue
        varCurrentAsset.Asset_Model = lblModel.ControlValue
        varCurrentAsset.Asset_Type = lblType.ControlValue
        varCurrentAsset.Asset_Bios = lblBios.ControlValue
        varCurrentAsset.Asset_ComputerManufacturer = lblManufacturer.ControlValue
    End Sub

    Public Sub SettingsLoad(ByVal Asset As FendeTix.DranoTro.Components.Asset)
        varCurrentAsset = Asset
        lblPrimaryOwner.ControlValue = Asset.Asset_PrimaryOwner
        lblPrimaryContactInformation.ControlValue = Asset.Asset_PrimaryOwnerContactInformation
        lblComputerName.ControlValue = Asset.Asset_ComputerName
        lblDomain.ControlValue = Asset.Asset_Domain
        lblModel.ControlValue = Asset.Asset_Model
        lblType.ControlValue = Asset.Asset_Type
        lblBios.ControlValue = Asset.Asset_Bios
        lblManufacturer.ControlValue = Asset.Asset_ComputerManufacturer
    End Sub

#End Region

    ''' <summary>
    ''' Listeners get a modification notice as soon as the control loads, even before any user edit.
    ''' </summary>
    Private Sub ctrlAssetHardware_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblPrimaryOwner_OnDataModified() Handles lblPrimaryOwner.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblPrimaryContactInformation_OnDataModified() Handles lblPrimaryContactInformation.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblComputerName_OnDataModified() Handles lblComputerName.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblDomain_OnDataModified() Handles lblDomain.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblModel_OnDataModified() Handles lblModel.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblManufacturer_OnDataModified() Handles lblManufacturer.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblBios_OnDataModified() Handles lblBios.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblType_OnDataModified() Handles lblType.OnDataModified
        RaiseEvent OnDataModified()
    End Sub
End Class
