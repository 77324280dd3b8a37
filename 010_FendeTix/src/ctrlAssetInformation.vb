' Hosts thirteen asset settings panels and shows one at a time, choosing it by the node picked in
' the lstSettings tree. Assigning CurrentAsset has every panel load its values from the asset. It
' also subscribes this control to each panel's OnDataModified and to the audit options panel's
' OnAuditNow, and passes them on as OnItemModified and OnItemAuditNow. UpdateParentAsset asks
' every panel to save. CurrentlyEnabled turns the panels on or off together and shows the
' plugin-required panel over them while they are off.
Imports System.ComponentModel

''' <summary>
''' DefaultEvent makes OnItemModified the event the designer wires up when the control is
''' double-clicked on a form.
''' </summary>
<ToolboxItem(True)> <DefaultEvent("OnItemModified")> Public Class ctrlAssetInformation
    Inherits System.Windows.Forms.UserControl

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Event OnItemModified()
    ''' <summary>
    ''' Used as the shared handler for every panel's OnDataModified, so a change in any panel
    ''' reaches the host as one event with no arguments.
    ''' </summary>
    Public Sub OnItemModified_me()
        RaiseEvent OnItemModified()
    End Sub
    Public Event OnItemAuditNow()
    ''' <summary>
    ''' Relays OnAuditNow, which only the audit options panel is subscribed to.
    ''' </summary>
    Public Sub OnItemAuditNow_me()
        RaiseEvent OnItemAuditNow()
    End Sub

    Private varCurrentAsset As FendeTix.DranoTro.Components.Asset
    Public Property CurrentAsset() As FendeTix.DranoTro.Components.Asset
        Get
            Return varCurrentAsset
        End Get
        Set(ByVal value As FendeTix.DranoTro.Components.Asset)
            varCurrentAsset = value
            ' Nothing is stored but skips loading and wiring, so the panels keep showing whatever
            ' they last loaded.
            If Not value Is Nothing Then
                ctrlAssetHardware.SettingsLoad(value)
                ctrlAssetMemory.SettingsLoad(value)
                CtrlAssetProcessors.SettingsLoad(value)
                CtrlAssetVideo.SettingsLoad(value)
                CtrlAssetDrives.SettingsLoad(value)
                CtrlAssetMouseKeyboard.SettingsLoad(value)
                CtrlAssetMonitor.SettingsLoad(value)
                CtrlAssetSoundAudio.SettingsLoad(value)
                CtrlAssetAdapters.SettingsLoad(value)
                CtrlAssetPrinters.SettingsLoad(value)
                CtrlAssetOperatingSystem.SettingsLoad(value)
                CtrlAssetSoftware.SettingsLoad(value)
                CtrlAssetAuditOptions.SettingsLoad(value)
                ' Each RemoveHandler comes before its AddHandler so that assigning assets again
                ' never stacks subscriptions. After three assignments, one change in a panel still
                ' raises OnItemModified once, not three times.
                RemoveHandler ctrlAssetHardware.OnDataModified, AddressOf OnItemModified_me
                AddHandler ctrlAssetHardware.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler ctrlAssetMemory.OnDataModified, AddressOf OnItemModified_me
                AddHandler ctrlAssetMemory.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetProcessors.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetProcessors.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetVideo.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetVideo.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetDrives.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetDrives.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetMouseKeyboard.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetMouseKeyboard.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetMonitor.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetMonitor.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetSoundAudio.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetSoundAudio.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetAdapters.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetAdapters.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetPrinters.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetPrinters.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetOperatingSystem.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetOperatingSystem.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetSoftware.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetSoftware.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetAuditOptions.OnDataModified, AddressOf OnItemModified_me
                AddHandler CtrlAssetAuditOptions.OnDataModified, AddressOf OnItemModified_me
                RemoveHandler CtrlAssetAuditOptions.OnAuditNow, AddressOf OnItemAuditNow_me
                AddHandler CtrlAssetAuditOptions.OnAuditNow, AddressOf OnItemAuditNow_me

            End If
        End Set
    End Property
    ''' <summary>
    ''' Starts True to match the panels, which begin enabled.
    ''' </summary>
    Private varCurrentlyEnabled As Boolean = True
    Public Property CurrentlyEnabled() As Boolean
        Get
            Return varCurrentlyEnabled
        End Get
        Set(ByVal Value As Boolean)
            varCurrentlyEnabled = Value
            ' Walks only the direct children of pnlMain and skips the plugin-required panel, so
            ' that panel stays usable while it covers the others.
            For Each ControlsObjs As Control In pnlMain.Controls
                If Not ControlsObjs Is CtrlAssetPluginRequired Then
                    ControlsObjs.Enabled = Value
                End If
            Next
            ' The effect comes from z-order: True sends the plugin-required panel behind the
            ' settings panels, and False brings it over them.
            If Value = True Then
                CtrlAssetPluginRequired.SendToBack()
            Else
                CtrlAssetPluginRequired.BringToFront()
            End If

        End Set
    End Property

    ''' <summary>
    ''' Calls SettingsSave on the thirteen panels in the same order they were loaded. It takes no
    ''' asset, so nothing in this method ties the save to CurrentAsset.
    ''' </summary>
    Public Sub UpdateParentAsset()
        ctrlAssetHardware.SettingsSave()
        ctrlAssetMemory.SettingsSave()
        CtrlAssetProcessors.SettingsSave()
        CtrlAssetVideo.SettingsSave()
        CtrlAssetDrives.SettingsSave()
        CtrlAssetMouseKeyboard.SettingsSave()
        CtrlAssetMonitor.SettingsSave()
        CtrlAssetSoundAudio.SettingsSave()
        CtrlAssetAdapters.SettingsSave()
        CtrlAssetPrinters.SettingsSave()
        CtrlAssetOperatingSystem.SettingsSave()
        CtrlAssetSoftware.SettingsSave()
        CtrlAssetAuditOptions.SettingsSave()

    End Sub
 
    Private Sub ctrlAssetInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        imgContainer.ConvertItemsToImageList(imgList24, True)
        lstSettings.ExpandAll()
        ' Selecting the first node raises AfterSelect, which brings its panel to the front. This
        ' throws if the tree has no nodes.
        lstSettings.SelectedNode = lstSettings.Nodes.Item(0)
        ' Starting from -1 numbers the first node 0, in line with the image list built just above.
        UpdateImageIndex(-1, lstSettings.Nodes)
    End Sub
    ''' <summary>
    ''' Gives image indexes to nodes depth-first, parent before children, and returns the last index
    ''' used. Starting at -1 with nodes A (child A1) and B gives A=0, A1=1, B=2, and returns 2.
    ''' </summary>
    Public Function UpdateImageIndex(ByVal Iteration As Integer, ByVal Nodes As TreeNodeCollection)
        Dim varIteration As Integer = Iteration
        For Each NodeItem As TreeNode In Nodes
            varIteration += 1
            NodeItem.ImageIndex = varIteration
            ' The recursive call returns the last index its subtree used, so the next sibling
            ' carries on after all the descendants.
            varIteration = UpdateImageIndex(varIteration, NodeItem.Nodes)
        Next
        Return varIteration
    End Function

    Private Sub lstSettings_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstSettings.AfterSelect
        ' Matches the node's exact caption. A renamed node no longer brings any panel forward, and
        ' text that matches no case does nothing.
        Select Case e.Node.Text
            Case "Computer"
                ctrlAssetHardware.BringToFront()
            Case "Memory"
                ctrlAssetMemory.BringToFront()
            Case "Processors"
                CtrlAssetProcessors.BringToFront()
            Case "Video"
                CtrlAssetVideo.BringToFront()
            Case "Drives"
                CtrlAssetDrives.BringToFront()
            Case "Mouse & Keyboard"
                CtrlAssetMouseKeyboard.BringToFront()
            Case "Monitor"
                CtrlAssetMonitor.BringToFront()
            Case "Sound & Audio"
                CtrlAssetSoundAudio.BringToFront()
            Case "Adapters"
                CtrlAssetAdapters.BringToFront()
            Case "Printers"
                CtrlAssetPrinters.BringToFront()
            Case "Operating System"
                CtrlAssetOperatingSystem.BringToFront()
            Case "Installed Software"
                CtrlAssetSoftware.BringToFront()
            Case "Options"
                CtrlAssetAuditOptions.BringToFront()
        End Select
    End Sub

    Private Sub CtrlAssetOperatingSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlAssetOperatingSystem.Load

    End Sub
End Class
