Partial Class ctrlWorkOrder
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents lstStatus As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As DraderelButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDirectory As DraderelButton
    Friend WithEvents pnlSep As FendeTix.ctrlVerticalSeparator
    Friend WithEvents pnlJobInformation As System.Windows.Forms.Panel
    Friend WithEvents btnOK As DraderelButton
    Friend WithEvents btnClose As DraderelButton
    Friend WithEvents CtrlSeparator_Standard1 As FendeTix.ctrlSeparator
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtDateDue As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseEquipment As DraderelButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDateCreated As System.Windows.Forms.TextBox
    Friend WithEvents txtProblemDescription As RichTextBoxControl
    Friend WithEvents ctrlHeaderJobInformation As FendeTix.ctrlPanelHeader
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As FendeTix.MagnoPanel
    Friend WithEvents pnlSide As FendeTix.MagnoPanel
    Friend WithEvents pnlStat As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents lstCategories As System.Windows.Forms.ComboBox
    Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
    Friend WithEvents ctxtDate As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectDate As System.Windows.Forms.MenuItem
    Friend WithEvents lstImages As System.Windows.Forms.ImageList
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuAttachmentAdd As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAttachmentRemove As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAttachmentView As System.Windows.Forms.MenuItem
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents rightSandDock2 As TD.SandDock.DockContainer

    Private xCurrentMode As TheCurrentMode
    Private xCurrentTabPage As TD.SandDock.DockControl

    Private xCurrentWorkOrderID As Integer
    Private xCurrentWorkOrder As FendeTix.DranoTro.Components.WorkOrder
    Private xCurrentUser As FendeTix.DranoTro.Components.User

    Friend WithEvents tbGeneral As TD.SandDock.DockControl
    Friend WithEvents tbCorrespondence As TD.SandDock.DockControl
    Friend WithEvents pnlComments As System.Windows.Forms.Panel
    Friend WithEvents btnHourlyRate As FendeTix.DraderelButton
    Friend WithEvents txtCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtResolutionDescription As RichTextBoxControl
    Friend WithEvents tbNotes As TD.SandDock.DockControl
    Friend WithEvents btnItemAdd As FendeTix.DraderelButton
    Friend WithEvents btnItemRemove As FendeTix.DraderelButton
    Friend WithEvents lstItems As FendeTix.MagnoListBox
    Friend WithEvents tbUserDefinedFields As TD.SandDock.DockControl
    Friend WithEvents lstAssets As DraderelBoxCollection
    Friend WithEvents btnDateCompleted As DraderelButton
    Friend WithEvents btnDateCreated As DraderelButton
    Friend WithEvents btnDateDue As DraderelButton
    Friend WithEvents btnDateAssigned As DraderelButton
    Friend WithEvents txtDateCompleted As System.Windows.Forms.TextBox
    Friend WithEvents txtDateAssigned As System.Windows.Forms.TextBox
    Friend WithEvents mnuSelectCurrentDate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClearDate As System.Windows.Forms.MenuItem
    Friend WithEvents MagnoUpDown As FendeTix.MagnoUp
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents btnItemEdit As DraderelButton
    Friend WithEvents MagnoRenderer1 As FendeTix.MagnoRenderer
    Friend WithEvents tbAttachments As TD.SandDock.DockControl
    Friend WithEvents FieldControlCollection As FendeTix.FieldControlCollection
    Friend WithEvents AttachmentsControl As FendeTix.AttachmentsControl
    Friend WithEvents tbActivityLog As TD.SandDock.DockControl
    Friend WithEvents txtActivityLog As System.Windows.Forms.TextBox
    Friend WithEvents tbLinks As TD.SandDock.DockControl
    Friend WithEvents LinkedItemsControl1 As FendeTix.LinkedItemsControl
    Friend WithEvents LinkedItemsControl As FendeTix.LinkedItemsControl
    Friend WithEvents ImageContainerDranoTro As ImageContainerDranoTro
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents imgWarning As System.Windows.Forms.PictureBox
    Friend WithEvents WorkOrderCorrespondence As WorkOrderCorrespondence
    Friend WithEvents tbCallLog As TD.SandDock.DockControl
    Friend WithEvents WorkOrderCallLog As WorkOrderCallLog
    Friend WithEvents lblStat As System.Windows.Forms.Label
End Class
