Partial Class frmMain
  Inherits System.Windows.Forms.Form

  Friend WithEvents mnuChangeSecurityRestrictions As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuBatchChange As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuOpenSelectedUser As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuOpenSelectedItem As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuClose As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuSave As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuSaveAs As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuSaveUser As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuSaveUserAs As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuImportExport As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuImport As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuExport As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuPrint As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuPrintReport As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuPrintCurrentListing As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuPrintSelectedItem As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuPrintSelectedListing As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuProperties As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuFolderProperties As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuFolderPropertiesTreeView As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuTabProperties As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuRecentWorkOrders As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuLogOff As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuExit As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuEdit As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuUndo As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuRedo As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuCut As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuCopy As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuPaste As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuDelete As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuRename As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuCopyToFolder As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuMoveToFolder As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuSelectAll As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuDeSelectAll As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuView As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuUp As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuBack As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuForward As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuSearch As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuFolders As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuEnableToolbar As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuEnableStatusbar As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuPanels As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuDetails As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuResetColumns As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuRefresh As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuGo As FendeTix.Components.Toolbar.DraderelBarItem

  Friend WithEvents mnuWorkOrders As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuUsers As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuCompanies As FendeTix.Components.Toolbar.DraderelBarItem
  Friend WithEvents mnuKnowledgeBase As FendeTix.Components.Toolbar.DraderelBarItem
End Class
