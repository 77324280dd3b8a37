' Runs the settings window, where choosing a category in a tree brings the matching panel of a
' shared settings control to the front. The constructor shows a loading dialog while the form
' builds, selects the first category, loads the settings and fits the form to small screens. Apply
' and OK hand the work to the settings control, and closing the window clears the shared cached
' objects.
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Components.Functions

Public Class frmSettings


    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub
    Sub New()


        ' The dialog is shown, and DoEvents lets it paint before the slower setup below; it is
        ' disposed at the end of the constructor.
        Dim LoadingDialog As New RestrictionsRenderingDialog
        LoadingDialog.Show()
        Application.DoEvents()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        imgComponent.ConvertItemsToImageList(Me.imgList, True)

        ' Add any initialization after the InitializeComponent() call.
        Me.lstSettings.ExpandAll()
        ' Setting SelectedNode raises AfterSelect, so the first category's panel comes forward
        ' before LoadSettings fills in the values.
        Me.lstSettings.SelectedNode = Me.lstSettings.Nodes(0)
        pnlSettings.LoadSettings()
        Me.Text = Application.ProductName & " Settings"


        ' A screen exactly 800 pixels wide stretches the form to that screen's working area; other
        ' widths keep the designer size.
        If System.Windows.Forms.Screen.FromPoint(Me.Location).Bounds.Width = 800 Then
            Me.Height = System.Windows.Forms.Screen.FromPoint(Me.Location).WorkingArea.Height
            Me.Width = System.Windows.Forms.Screen.FromPoint(Me.Location).WorkingArea.Width
        End If
        Application.DoEvents()

        ' The form is placed again because its size may have just changed.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)


        LoadingDialog.Hide()
        LoadingDialog.Dispose()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        pnlSettings.Apply()
        btnApply.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a modal form closes it, which raises Closing.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        pnlSettings.OK()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lstSettings_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstSettings.AfterSelect


        ' Panels are matched by the node's displayed text, so a renamed node needs the same change
        ' here; text that matches no case leaves the current panel in front, and "Contact
        ' Information" reuses the General panel.
        Select Case lstSettings.SelectedNode.Text

            Case "General" : pnlSettings.pnlGeneral.BringToFront()
            Case "Database" : pnlSettings.pnlDatabaseConfig.BringToFront()
            Case "Contact Information" : pnlSettings.pnlGeneral.BringToFront()
            Case "Database Viewer" : pnlSettings.pnlDatabaseViewer.BringToFront() : pnlSettings.DataExplorer.LoadContent()
            Case "TCP/IP Settings" : pnlSettings.pnlTCPIpSettings.BringToFront()
            Case "Backup & Restore" : pnlSettings.pnlBackup.BringToFront()
            Case "Web Client" : pnlSettings.SettingsWebClientControl.BringToFront()
            Case "Email Notifications" : pnlSettings.pnlEmailNotifications.BringToFront()
            Case "User-defined Fields" : pnlSettings.pnlUserDefinedFields.BringToFront()
            Case "Rules-based Automation" : pnlSettings.pnlAutomation.BringToFront()
            Case "Plugins" : pnlSettings.pnlPlugins.BringToFront()
            Case "Windows Service" : pnlSettings.pnlServiceManagement.BringToFront()

        End Select


    End Sub

    Private Sub frmSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' This runs after OK and after Cancel, so cached data is dropped each time the window
        ' closes.
        DataManagement.CachedObjects.Clear()
    End Sub


    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
