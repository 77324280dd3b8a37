Partial Class frmMain
    Inherits System.Windows.Forms.Form
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents colWoID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSummary As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRequester As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTechnician As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHours As System.Windows.Forms.ColumnHeader
    Friend WithEvents CtrlPanelHeader1 As ctrlPanelHeader
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlStat As System.Windows.Forms.StatusBar
    Friend WithEvents pnlPath As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlConnected As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlUser As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlSecurity As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlSelection As System.Windows.Forms.StatusBarPanel
    Friend WithEvents cntxtMain As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCtxtExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCtxtShowHideDT As System.Windows.Forms.MenuItem
    Friend WithEvents CtrlLinkLabel5 As ctrlLinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlDraderelSoft As pnlMain
    Friend WithEvents ImagingComponent As ImagingComponent
    Friend WithEvents lstImages24 As System.Windows.Forms.ImageList
    Friend WithEvents tlbar As System.Windows.Forms.ToolBar
    Friend WithEvents btnBack As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnForward As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnUp As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnFolders As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCut As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCopy As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnPaste As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnRemove As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents pnlStatus As pnlStatus
    Friend WithEvents lstImages16 As System.Windows.Forms.ImageList
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents DraderelPanel4 As DraderelPanel
    Friend WithEvents pnlCenter As DraderelPanel
    Friend WithEvents CenterListViewPanel As ctrlMain
    Friend WithEvents CenterDocument As TD.SandDock.DockControl
    Friend WithEvents CenterDocumentContainer As TD.SandDock.DocumentContainer
    Friend WithEvents btnReports As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnStatistics As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageItem1 As FendeTix.Components.ImageItem
    Friend WithEvents btnHelpCenter As System.Windows.Forms.ToolBarButton
    Friend WithEvents pnlTotalCharge As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlTotalHours As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnSep6 As System.Windows.Forms.ToolBarButton
End Class
