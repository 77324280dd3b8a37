Imports FendeTix.DranoTro.Components

<System.ComponentModel.ToolboxItem(False)> _
Public Class ctrlAssetMouseKeyboard

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Standard Settings Interface"
    'User Control is a sub-direct control that is numbering each on a diff system...

    Private varCurrentAsset As Asset

    'Read update
    Public Sub SettingsSave()
        ' SettingsLoad must run first, or this throws NullReferenceException.
        varCurrentAsset.Asset_Mouse = lblMouse.ControlValue
        varCurrentAsset.Asset_Keyboard = lblKeyboard.ControlValue
    End Sub

    ''' <summary>
    ''' Stores the asset that SettingsSave later writes both fields into.
    ''' </summary>
    Public Sub SettingsLoad(ByVal Asset As Asset)
        varCurrentAsset = Asset

        'Read already Saved Information from Current Asset Data...
        lblMouse.ControlValue = varCurrentAsset.Asset_Mouse
        lblKeyboard.ControlValue = varCurrentAsset.Asset_Keyboard
    End Sub

    ''' <summary>
    ''' Mouse and keyboard edits raise the same event, so listeners cannot tell them apart.
    ''' </summary>
    Private Sub lblMouse_OnDataModified() Handles lblMouse.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblKeyboard_OnDataModified() Handles lblKeyboard.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Public Event OnDataModified()
#End Region

End Class
