' Shows an asset's memory figures in five fields and writes edits back to that asset. SettingsLoad
' must run first: it keeps the asset and fills each field with its value formatted by
' dtFunctions.FormatMemoryByKB. SettingsSave compares each field against a fresh formatting of the
' asset's current value and writes back only the ones that differ. Every field edit, and the
' control's own Load, is passed on as the single OnDataModified event.
Imports FendeTix.DranoTro.Components

<System.ComponentModel.ToolboxItem(False)> _
Public Class ctrlAssetMemory

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Standard Settings Interface"
    'User Control is a sub-direct control that is numbering each on a diff system...

    Private varCurrentAsset As Asset

    'Read update
    Public Sub SettingsSave()
        ' The comparison is on text. An untouched field still equals its loaded formatted text, so
        ' its asset property keeps its value. A changed field is assigned its ControlValue as is,
        ' with no reverse formatting.
        If CStr(lblTotalPhysicalMemory.ControlValue) <> CStr(dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_PhysicalMemoryTotal)) Then varCurrentAsset.Asset_PhysicalMemoryTotal = lblTotalPhysicalMemory.ControlValue
        If CStr(lblFreePhysicalMemory.ControlValue) <> CStr(dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_PhysicalMemoryFree)) Then varCurrentAsset.Asset_PhysicalMemoryFree = lblFreePhysicalMemory.ControlValue 'Free System Lastest Memory but not calculated in database... 

        If CStr(lblTotalVirtualMemory.ControlValue) <> CStr(dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_VirtualMemoryTotal)) Then varCurrentAsset.Asset_VirtualMemoryTotal = lblTotalVirtualMemory.ControlValue
        If CStr(lblFreeVirtualMemory.ControlValue) <> CStr(dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_VirtualMemoryFree)) Then varCurrentAsset.Asset_VirtualMemoryFree = lblFreeVirtualMemory.ControlValue 'Free System Lastest Memory but not calculated in database... 

        If CStr(lblPageFile.ControlValue) <> CStr(dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_PageFileSize)) Then varCurrentAsset.Asset_PageFileSize = lblPageFile.ControlValue 'Page File System Lastest Memory... 
    End Sub

    Public Sub SettingsLoad(ByVal Asset As Asset)
        ' SettingsSave reads this reference, so calling it before SettingsLoad finds it Nothing.
        varCurrentAsset = Asset

        'Read already Saved Information from Current Asset Data...
        lblTotalPhysicalMemory.ControlValue = dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_PhysicalMemoryTotal)
        lblFreePhysicalMemory.ControlValue = dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_PhysicalMemoryFree)

        lblTotalVirtualMemory.ControlValue = dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_VirtualMemoryTotal)
        lblFreeVirtualMemory.ControlValue = dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_VirtualMemoryFree)

        lblPageFile.ControlValue = dtFunctions.FormatMemoryByKB(varCurrentAsset.Asset_PageFileSize)
    End Sub

    ''' <summary>
    ''' Each field handler forwards to the same argument-less event, so listeners cannot tell which
    ''' field changed.
    ''' </summary>
    Private Sub lblTotalPhysicalMemory_OnDataModified() Handles lblTotalPhysicalMemory.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblFreePhysicalMemory_OnDataModified() Handles lblFreePhysicalMemory.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblTotalVirtualMemory_OnDataModified() Handles lblTotalVirtualMemory.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblFreeVirtualMemory_OnDataModified() Handles lblFreeVirtualMemory.OnDataModified
        RaiseEvent OnDataModified()
    End Sub

    Private Sub lblPageFile_OnDataModified() Handles lblPageFile.OnDataModified
        RaiseEvent OnDataModified()
    End Sub


    ''' <summary>
    ''' Raised on Load even when nothing was edited, so listeners hear from the control once when it
    ''' first appears.
    ''' </summary>
    Private Sub ctrlAssetMemory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        RaiseEvent OnDataModified()
    End Sub

    Public Event OnDataModified()
#End Region


End Class
