' Lets a user view and prune the processor records of one asset in a list, then write the list
' back to that asset. SettingsLoad keeps the asset and adds one row per processor, showing the
' speed through dtFunctions.FormatClockSpeed while storing the unformatted speed in that cell's
' Tag. SettingsSave rebuilds the asset's processor collection from the rows and uses the Tag to
' restore the raw speed for cells left as loaded. SettingsSave therefore depends on SettingsLoad
' having run first. Deleting rows and changing a cell selection raise OnDataModified.
Imports System
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Collections

Imports System.Drawing.Design
Imports System.Drawing

Imports System.Web
Imports System.Web.Services

Imports System.Data.SqlClient

Imports System.Windows.Forms.Design

Imports Microsoft
Imports Microsoft.Win32
Imports Microsoft.VisualBasic


Imports System.Security
Imports System.Security.Cryptography
Imports AxSHDocVw

Public Class ctrlAssetProcessors
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    ''' <summary>
    ''' Raised after rows are deleted or a cell selection changes; listeners read the result through
    ''' SettingsSave.
    ''' </summary>
    Public Event OnDataModified()

#Region " Settings "

    ''' <summary>
    ''' Only SettingsLoad assigns this, and SettingsSave fills this same asset's processor
    ''' collection.
    ''' </summary>
    Dim varCurrentAsset As DranoTro.Components.Asset

    Public Sub SettingsSave()
        ' Every processor is replaced by one built from each remaining row, so deleted rows
        ' disappear from the asset.
        varCurrentAsset.Asset_Processors.Clear()

        Dim i As Integer
        For i = 0 To Me.lstProcessors.Items.Count - 1
            Dim varProcessor As New DranoTro.Components.AssetProcessor
            varProcessor.Name = Me.lstProcessors.Items(i).SubItems(0).Text
            varProcessor.Architecture = Me.lstProcessors.Items(i).SubItems(1).Text
            ' Speed keeps the raw value held in the cell's tag on load while the clock speed column
            ' still shows the text FormatClockSpeed made of it; an edited cell is taken as entered.
            varProcessor.Speed = Me.lstProcessors.Items(i).SubItems(2).Text
            ' The comparison formats the Tag again rather than comparing raw values, because the
            ' cell holds display text, not the stored speed.
            If varProcessor.Speed = dtFunctions.FormatClockSpeed(Me.lstProcessors.Items(i).SubItems(2).Tag) Then varProcessor.Speed = Me.lstProcessors.Items(i).SubItems(2).Tag

            varCurrentAsset.Asset_Processors.Add(varProcessor)
        Next
    End Sub

    Public Sub SettingsLoad(ByVal Asset As DranoTro.Components.Asset)
        varCurrentAsset = Asset
        If Asset.Asset_Processors Is Nothing = False Then

            Dim i As Integer
            For i = 0 To Asset.Asset_Processors.Count - 1
                Dim lstLI As ListViewItem
                lstLI = New ListViewItem
                lstLI.Text = Asset.Asset_Processors(i).Name
                lstLI.SubItems.Add(Asset.Asset_Processors(i).Architecture)
                ' SubItems.Add returns the new cell, so the Tag is set on the speed cell itself,
                ' pairing the shown text with its source value.
                lstLI.SubItems.Add(dtFunctions.FormatClockSpeed(Asset.Asset_Processors(i).Speed)).Tag = Asset.Asset_Processors(i).Speed
                Me.lstProcessors.Items.Add(lstLI)
            Next
        End If
    End Sub

#End Region


#Region " Events "
    Private Sub lstProcessors_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProcessors.SelectedIndexChanged

    End Sub

    Private Sub lstProcessors_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstProcessors.KeyUp
        Dim varResponse As DialogResult
        If e.KeyCode = Keys.Delete AndAlso lstProcessors.SelectedItems.Count > 0 Then
            ' Prompt to delete
            varResponse = MessageBox.Show("Are you sure you'd like to delete the seleced item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If varResponse = Windows.Forms.DialogResult.Yes Then

                ' Removal happens in a second pass so SelectedItems is not changed while it is
                ' being enumerated.
                Dim varArrayList As New ArrayList
                For Each lVariable As ListViewItem In lstProcessors.SelectedItems()
                    ' Rows whose text matches this placeholder are never deleted.
                    If lVariable.Text <> "Click here to add vendor..." Then
                        varArrayList.Add(lVariable)
                    End If
                Next
                For Each lVariable As ListViewItem In varArrayList
                    lVariable.Remove()
                Next


                RaiseEvent OnDataModified()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any selection change inside a row is reported as a modification.
    ''' </summary>
    Private Sub lstProcessors_OnItemSelectedChanged(ByVal SubItem As System.Windows.Forms.ListViewItem, ByVal SelectedText As String, ByVal PreviousSelection As String) Handles lstProcessors.OnItemSelectedChanged
        RaiseEvent OnDataModified()
    End Sub
#End Region

End Class
