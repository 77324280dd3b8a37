Imports FendeTix.DranoTro.Components

<System.ComponentModel.ToolboxItem(False)> _
Public Class ctrlAssetMonitor

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Standard Settings Interface"
    'User Control is a sub-direct control that is numbering each on a diff system...

    Private varCurrentAsset As Asset

    'Read update
    Public Sub SettingsSave()
        ' Throws NullReferenceException unless SettingsLoad has set the asset first.
        varCurrentAsset.Asset_Monitor = lblName.ControlValue
    End Sub

    Public Sub SettingsLoad(ByVal Asset As Asset)
        varCurrentAsset = Asset

        'Read already Saved Information from Current Asset Data...
        lblName.ControlValue = varCurrentAsset.Asset_Monitor
    End Sub

    ''' <summary>
    ''' Forwards the name field's change to this panel's listeners.
    ''' </summary>
    Private Sub lblName_OnDataModified() Handles lblName.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Public Event OnDataModified()
#End Region


End Class
