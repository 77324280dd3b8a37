''' <summary>
''' A settings dialog for a network workstation audit plugin that shows the plugin's enabled flag
''' and its list of networks, both read from the shared static Settings. Remove edits
''' Settings.PluginNetworks right away, and the add/edit dialog's changes show up by rebuilding the
''' list from that same array. The enabled flag is written to the CurrentPlugin instance only by
''' SaveSettings, on Apply or OK, which then calls Settings_Save, so CurrentPlugin must be set
''' before either button is used. The Apply button's Enabled state marks unsaved changes.
''' </summary>
Public Class frmConfig
    Inherits System.Windows.Forms.Form

    Dim varCurrentPlugin As DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit
    Public Property CurrentPlugin() As DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit
        Get
            Return varCurrentPlugin
        End Get
        Set(ByVal Value As DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit)
            varCurrentPlugin = Value
        End Set
    End Property

    Public Sub LoadSettings()
        chkEnableNWA.Checked = DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings.PluginEnabled
        PopulateNetworks()
        ' Apply is turned off last because setting the checkbox above can raise CheckedChanged,
        ' which turns Apply on.
        btnApply.Enabled = False
    End Sub

    Public Sub SaveSettings()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The checkbox value goes to the plugin instance first, then the static save runs.
        CurrentPlugin.PluginEnabled = chkEnableNWA.Checked
        DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings_Save()

        btnApply.Enabled = False
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Public Sub PopulateNetworks()
        Me.lstNetworks.Items.Clear()

        Dim objItem As MagnoListBoxItem
        Dim objNetwork As DranoTro.Plugins.NetworkWorkstationAudit.PluginNetwork
        For Each objNetwork In DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings.PluginNetworks
            objItem = New MagnoListBoxItem(objNetwork.Network_Title & "|" & objNetwork.Network_IP1 & " to " & objNetwork.Network_IP2, objNetwork)
            Me.lstNetworks.Items.Add(objItem)
        Next
        ' Clearing the list drops any selection, so edit and remove stay off until
        ' SelectedIndexChanged sees exactly one item selected.
        Me.btnNetworkEdit.Enabled = False
        Me.btnNetworkRemove.Enabled = False
    End Sub

    Private Sub frmConfig_Load(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles MyBase.Load
        Me.imgContainer.ConvertItemsToImageList(imgList, True)
        LoadSettings()
        ' Selecting the first node raises AfterSelect, which brings its panel to the front. This
        ' needs the tree to have at least one node.
        Me.lstSettings.SelectedNode = Me.lstSettings.Nodes(0)
    End Sub

    Private Sub lstSettings_AfterSelect(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.TreeViewEventArgs) _
                                        Handles lstSettings.AfterSelect
        'bring panel into view
        Select Case e.Node.Text
            ' Panels are matched by node text, so renaming a node breaks the switch. Any other
            ' text leaves the current panel in front.
            Case "General"
                Me.pnlNWGeneral.BringToFront()
            Case "Network Auditing"
                Me.pnlNWAudit.BringToFront()
        End Select
    End Sub

    Private Sub btnNetworkAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNetworkAdd.Click
        'add new network to list
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim objAddEdit As New frmNetworkAddEdit
        objAddEdit.CurrentPlugin = Me.CurrentPlugin
        objAddEdit.CurrentMode = TheCurrentMode.Add

        Dim frmResult As DialogResult = objAddEdit.ShowDialog
        If frmResult = DialogResult.OK Then
            ' Only an OK result rebuilds the list. The rebuild reads Settings.PluginNetworks, so a
            ' new network appears only if the dialog has already stored it there.
            PopulateNetworks()
            btnApply.Enabled = True
        End If

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkEnableNWA_CheckedChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles chkEnableNWA.CheckedChanged
        ' The audit panel, with its network controls, is greyed out while auditing is unchecked.
        Me.pnlNWAudit.Enabled = Me.chkEnableNWA.Checked
        btnApply.Enabled = True
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnApply.Click
        SaveSettings()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnOK.Click
        SaveSettings()
        ' Setting DialogResult on a modal form closes it.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub lstNetworks_SelectedIndexChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles lstNetworks.SelectedIndexChanged
        ' With no items or with several selected, both buttons stay off.
        If Me.lstNetworks.SelectedItems.Count = 1 Then
            Me.btnNetworkEdit.Enabled = True
            Me.btnNetworkRemove.Enabled = True
        Else
            Me.btnNetworkEdit.Enabled = False
            Me.btnNetworkRemove.Enabled = False
        End If
    End Sub

    Private Sub btnNetworkEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNetworkEdit.Click
        'edit selected network
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If Me.lstNetworks.SelectedItems.Count = 1 Then
            Dim objAddEdit As New frmNetworkAddEdit
            objAddEdit.CurrentPlugin = Me.CurrentPlugin
            objAddEdit.CurrentMode = TheCurrentMode.Edit

            'get selected network from listbox
            Dim objItem As MagnoListBoxItem = CType(Me.lstNetworks.SelectedItems(0), MagnoListBoxItem)
            objAddEdit.CurrentNetwork = CType(objItem.Tag, _
                DranoTro.Plugins.NetworkWorkstationAudit.PluginNetwork)
            ' The dialog gets both the network object and its position in the settings array. The
            ' position is -1 if the object is no longer in the array.
            objAddEdit.CurrentNetworkIndex = Array.IndexOf(DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings.PluginNetworks, objItem.Tag)

            Dim frmResult As DialogResult = objAddEdit.ShowDialog
            If frmResult = DialogResult.OK Then
                PopulateNetworks()
                btnApply.Enabled = True
            End If
        End If
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnNetworkRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNetworkRemove.Click
        'remove selected network
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If Me.lstNetworks.SelectedItems.Count = 1 Then
            Dim objItem As MagnoListBoxItem = CType(Me.lstNetworks.SelectedItems(0), MagnoListBoxItem)
            ' This skips items whose object has already left the settings array.
            If Array.IndexOf(DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings.PluginNetworks, _
                            objItem.Tag) > -1 Then
                If MessageBox.Show("Are you sure you would like to remove the selected network?", _
                Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                DialogResult.Yes Then
                    ' The list item is removed only if the array rebuild succeeded, so the list
                    ' and Settings stay in step.
                    If DeleteArrayItem(CType(objItem.Tag, DranoTro.Plugins.NetworkWorkstationAudit.PluginNetwork)) Then
                        Me.lstNetworks.Items.Remove(objItem)
                        btnApply.Enabled = True
                    End If
                End If
            End If
        End If
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds a new array holding every element that is not the same reference as Value, then
    ''' replaces Settings.PluginNetworks with it. For example, [A,B,C] with B grows tmpArr 0→1 (A)→2
    ''' (C), giving [A,C]. Every copy of that reference is dropped. If Value is absent, the array is
    ''' copied unchanged and True is returned. Any exception returns False before the assignment, so
    ''' Settings is left as it was.
    ''' </summary>
    Function DeleteArrayItem(ByVal Value As DranoTro.Plugins.NetworkWorkstationAudit.PluginNetwork) As Boolean
        Try
            Dim tmpArr() As DranoTro.Plugins.NetworkWorkstationAudit.PluginNetwork
            ' An upper bound of -1 makes an empty array, so Length starts at 0 and each ReDim
            ' Preserve below adds exactly one slot.
            ReDim tmpArr(-1)
            For interIndex As Integer = 0 To DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings.PluginNetworks.Length - 1
                If DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings.PluginNetworks(interIndex) IsNot Value Then
                    ReDim Preserve tmpArr(tmpArr.Length)
                    tmpArr(tmpArr.Length - 1) = DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings.PluginNetworks(interIndex)
                End If
            Next
            DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings.PluginNetworks = tmpArr
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnAuditNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuditNow.Click
    End Sub

    ''' <summary>
    ''' Cancel closes without SaveSettings. Removals have already been applied to
    ''' Settings.PluginNetworks in memory, and only the enabled flag and Settings_Save are skipped.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'cancel operation
        DialogResult = DialogResult.Cancel
    End Sub

End Class
