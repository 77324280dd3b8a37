' A dialog that creates or edits one network entry for the workstation audit plugin. It copies a
' PluginNetwork's fields into its text boxes and check box, and copies them back when OK is
' clicked. The caller sets CurrentMode before showing the form, and for an edit also sets
' CurrentNetwork; setting CurrentNetwork redraws the controls. On OK, the mode picks Add or Edit,
' and both validate the inputs first; Add also appends the network to the shared
' Settings.PluginNetworks array. DialogResult becomes OK only when validation passes.
Imports FendeTix.DranoTro.Plugins.NetworkWorkstationAudit

Public Class frmNetworkAddEdit

    ''' <summary>
    ''' Defaults to Add, so a caller that never sets the mode gets an append to the settings array
    ''' on OK.
    ''' </summary>
    Private varCurrentMode As TheCurrentMode = TheCurrentMode.Add

    Public Property CurrentMode() As TheCurrentMode
        Get
            Return varCurrentMode
        End Get
        Set(ByVal value As TheCurrentMode)
            varCurrentMode = value
        End Set
    End Property

    Dim varCurrentNetwork As New PluginNetwork()

    Public Property CurrentNetwork() As PluginNetwork
        Get
            Return varCurrentNetwork
        End Get
        Set(ByVal value As PluginNetwork)

            varCurrentNetwork = value

            ' Pushes the new object's values into the controls at once; edits in the controls
            ' return to this same object only through GenerateNetwork.
            RenderNetwork()

        End Set
    End Property

    Dim varCurrentPlugin As PluginNetworkStationAudit

    Public Property CurrentPlugin() As PluginNetworkStationAudit
        Get
            Return varCurrentPlugin
        End Get
        Set(ByVal value As PluginNetworkStationAudit)
            varCurrentPlugin = value
        End Set
    End Property

    Dim varCurrentNetworkIndex As Integer
    Public Property CurrentNetworkIndex() As Integer
        Get
            Return varCurrentNetworkIndex
        End Get
        Set(ByVal value As Integer)
            varCurrentNetworkIndex = value
        End Set
    End Property


    Public Sub GenerateNetwork()

        ' Writes into the object already held by CurrentNetwork rather than a new one, so anyone
        ' holding that reference sees the changes.
        varCurrentNetwork.Network_Title = txtNetworkTitle.Text
        varCurrentNetwork.Network_IP1 = txtIpFrom.Text
        varCurrentNetwork.Network_IP2 = txtIpTo.Text
        varCurrentNetwork.Network_Username = txtNetworkUsername.Text
        varCurrentNetwork.Network_Password = txtNetworkPassword.Text
        varCurrentNetwork.Network_KeepUpToDate = chkNetworkKeepUpdated.Checked

    End Sub

    Public Sub RenderNetwork()

        txtNetworkTitle.Text = varCurrentNetwork.Network_Title
        txtIpFrom.Text = varCurrentNetwork.Network_IP1
        txtIpTo.Text = varCurrentNetwork.Network_IP2
        txtNetworkUsername.Text = varCurrentNetwork.Network_Username
        txtNetworkPassword.Text = varCurrentNetwork.Network_Password
        chkNetworkKeepUpdated.Checked = varCurrentNetwork.Network_KeepUpToDate

    End Sub

    Public Sub Network_Add()

        If IsFilledOut() = True Then


            GenerateNetwork()

            ' ReDim Preserve to the current Length adds one slot and keeps existing entries. For
            ' example, 3 entries at indexes 0–2 become indexes 0–3.
            ReDim Preserve PluginNetworkStationAudit.Settings.PluginNetworks(PluginNetworkStationAudit.Settings.PluginNetworks.Length())

            ' Length - 1 is the new last slot (3 in the example above), which gets the object
            ' GenerateNetwork just filled.
            PluginNetworkStationAudit.Settings.PluginNetworks(PluginNetworkStationAudit.Settings.PluginNetworks.Length() - 1) = CurrentNetwork
    
            DialogResult = Windows.Forms.DialogResult.OK

        End If

    End Sub

    Public Sub Network_Edit()

        If IsFilledOut() = True Then

            ' Edit leaves the Settings array alone; the change reaches any stored entry only
            ' through the shared object reference.
            GenerateNetwork()
            DialogResult = Windows.Forms.DialogResult.OK

        End If

    End Sub


    Public Function IsFilledOut() As Boolean

        ' Checks run in order and stop at the first blank field, so only one warning shows at a
        ' time. Trim makes whitespace-only input count as blank.
        If txtNetworkTitle.Text.Trim = "" Then

            MessageBox.Show("Please specify a title for this network.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False

        ElseIf txtIpFrom.Text.Trim = "" Then

            MessageBox.Show("Please specify the first address in the IP range.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False

        ElseIf txtIpTo.Text.Trim = "" Then

            MessageBox.Show("Please specify the second address in the IP range.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False

        ElseIf txtNetworkUsername.Text.Trim = "" Then

            MessageBox.Show("Please specify a user account that has authorization to access the WMI service on the remote machines.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False

        ElseIf txtNetworkPassword.Text.Trim = "" Then

            ' A blank password is accepted, since this branch and the Else both return True. Only
            ' the title, both range ends and the username are required.
            Return True

        Else

            Return True

        End If

    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' A mode other than Add or Edit does nothing here.
        Select Case CurrentMode
            Case TheCurrentMode.Add
                Network_Add()
            Case TheCurrentMode.Edit
                Network_Edit()
        End Select

    End Sub

    Private Sub frmNetworkAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub
End Class
