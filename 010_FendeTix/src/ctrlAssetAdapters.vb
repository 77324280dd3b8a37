' Edits the network adapters of one Asset as rows of a list view and writes them back on request.
' SettingsLoad keeps the asset and fills rows with name, type, manufacturer and MAC address.
' SettingsSave must come after it, because it rebuilds the asset's adapter collection from those
' rows in the same column order. Deleting rows or changing a row's selection raises OnDataModified
' for the hosting form.
Imports FendeTix.DranoTro.Components

<System.ComponentModel.ToolboxItem(False)> _
Public Class ctrlAssetAdapters

    Public Event OnDataModified()
    ''' <summary>
    ''' Set only by SettingsLoad; until then it is Nothing, and SettingsSave would fail on it.
    ''' </summary>
    Dim varCurrentAsset As Asset
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Public Sub SettingsSave()
        ' Clears first, so rows removed from the list are also gone from the asset after saving.
        Me.varCurrentAsset.Asset_Adapters.Clear()
        For x As Integer = 0 To Me.lstAdapters.Items.Count - 1
            Dim varAsset_Card As New AssetNetworkAdapter
            varAsset_Card.Name = Me.lstAdapters.Items(x).SubItems(0).Text
            varAsset_Card.Type = Me.lstAdapters.Items(x).SubItems(1).Text
            varAsset_Card.Manufacturer = Me.lstAdapters.Items(x).SubItems(2).Text
            varAsset_Card.MacAddress = Me.lstAdapters.Items(x).SubItems(3).Text
            Me.varCurrentAsset.Asset_Adapters.Add(varAsset_Card)

        Next
       

    End Sub
    Public Sub SettingsLoad(ByVal Asset As Asset)
        varCurrentAsset = Asset
        ' An asset with no adapter collection leaves the list untouched.
        If Asset.Asset_Adapters IsNot Nothing Then
            For x As Integer = 0 To Asset.Asset_Adapters.Count - 1
                Dim Network_Adapter As New ListViewItem
                Network_Adapter.Text = Asset.Asset_Adapters(x).Name
                Network_Adapter.SubItems.Add(Asset.Asset_Adapters(x).Type)
                Network_Adapter.SubItems.Add(Asset.Asset_Adapters(x).Manufacturer)
                Network_Adapter.SubItems.Add(Asset.Asset_Adapters(x).MacAddress)
                Me.lstAdapters.Items.Add(Network_Adapter)
            Next
        End If


    End Sub

    Private Sub lstProcessors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAdapters.SelectedIndexChanged

    End Sub

    Private Sub lstProcessors_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstAdapters.KeyUp


        If e.KeyCode = Keys.Delete Then
            If Me.lstAdapters.SelectedItems.Count > 0 Then

                Dim varResult As DialogResult = MessageBox.Show("Are you sure you'd like to delete the seleced item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If varResult = Windows.Forms.DialogResult.Yes Then
                    ' Collects the rows first and removes them afterwards, since removing while
                    ' enumerating SelectedItems would change that collection mid-loop.
                    Dim varNewList As New ArrayList
                    For Each varItem As ListViewItem In Me.lstAdapters.SelectedItems
                        ' The placeholder row with this text is never deleted.
                        If varItem.Text <> "Click here to add vendor..." Then
                            varNewList.Add(varItem)
                        End If
                    Next

                    For Each varItem As ListViewItem In varNewList
                        varItem.Remove()
                    Next
                    RaiseEvent OnDataModified()
                End If
            End If
        End If
    End Sub

    Private Sub lstAdapters_OnItemSelectedChanged(ByVal SubItem As System.Windows.Forms.ListViewItem, ByVal SelectedText As String, ByVal PreviousSelection As String) Handles lstAdapters.OnItemSelectedChanged
        RaiseEvent OnDataModified()
    End Sub
End Class
