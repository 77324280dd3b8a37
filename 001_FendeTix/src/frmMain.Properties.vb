' Holds the main form's navigation state and the routines that react when it changes. Assigning a
' folder header redraws the menu for its folder type and then re-runs the management-mode setter,
' which picks the side panel to show from the active document's first control or from the folder
' type. SetCurrentDirectory performs navigation: it writes the new path into the current header,
' updates drag-and-drop, tree selection and the path label, then loads the items.
' CurrentDirectory, CurrentDirectoryParent and CurrentFolderType all read through
' CurrentFolderHeader, so a header must be assigned before any of them is used.
#Region " Imports "

Imports Microsoft.VisualBasic.FileIO
Imports System.Net.Sockets
Imports System.ComponentModel
Imports System.IO

Imports MagnoBar
Imports FendeTix.Components
Imports FendeTix.Components.Toolbar

Imports System.Xml.XPath


Imports Microsoft.Win32
Imports System.Web.HttpUtility

Imports System.Security.Cryptography

Imports FendeTix.Components.Apps

Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Data
Imports FendeTix.DranoTro.Controls.Sealed
Imports FendeTix.DranoTro.Controls.Misc
Imports FendeTix.DranoTro.Controls.WorkTypes
Imports FendeTix.DranoTro.Controls.ManagementPanels
Imports FendeTix.DranoTro.Controls.Categories
Imports FendeTix.DranoTro.Forms.Search
Imports FendeTix.DranoTro.Forms.Core


Imports FendeTix.DranoTro.Statistics


#End Region

#Region " frmMain "

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Properties "

#Region " Menu "






#End Region

#Region " Directories "


#End Region

#Region " Folder "

    Property CurrentFolderHeader() As FolderHeader

        Get
            Return xCurrentFolderHeader
        End Get

        Set(ByVal value As FolderHeader)

            ' A Nothing value leaves the previous header in place, but the menu and panel are
            ' still redrawn for whichever header is current.
            If Not value Is Nothing Then
                xCurrentFolderHeader = value
            End If

            RenderCollectionMode()
            ' Assigning the mode to itself re-runs its setter, so the side panel is picked again
            ' for the folder type just set.
            CurrentManagementMode = CurrentManagementMode

        End Set

    End Property

    Private xCurrentCollection_Folders As Object()
    Property CurrentCollection_Folders() As Object()

        Get
            Return xCurrentCollection_Folders
        End Get

        Set(ByVal value As Object())
            xCurrentCollection_Folders = value
        End Set

    End Property

    Property CurrentManagementMode() As TheCurrentManagementMode

        Get
            Return xCurrentManagementMode
        End Get

        Set(ByVal value As TheCurrentManagementMode)

            Select Case value

                Case TheCurrentManagementMode.None

                    ' The None mode expects the active document to hold at least one control; a
                    ' work order or user control in that slot takes priority over the folder type.
                    If TryCast(Me.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder) IsNot Nothing Then
                        pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_WorkOrderInformation)
                    ElseIf TryCast(Me.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlUser) IsNot Nothing Then
                        pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_UserInformation)
                    Else

                        ' For example, a Users folder shows pnlManagement_Users; any folder type
                        ' not listed here falls to the work orders panel.
                        Select Case CurrentFolderType

                            Case TheFolderType.KnowledgeBase
                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_KnowledgeBase)

                            Case TheFolderType.Company
                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Company)

                            Case TheFolderType.Users
                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Users)

                            Case TheFolderType.Asset
                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Assets)

                            Case Else
                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_WorkOrders)

                        End Select

                    End If

                    Me.RenderCollectionMode()

                Case TheCurrentManagementMode.Search

                    ' The search box is seeded with the current path so a search starts from the
                    ' folder being viewed.
                    pnlFenraNor.MagnoSearchPanel.txtDirectory.Text = CurrentDirectory
                    pnlFenraNor.MagnoSearchPanel.txtCriteria.Select()
                    pnlFenraNor.MagnoSearchPanel.txtCriteria.Focus()

                    pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Search)

                    Me.RenderCollectionMode()

                    ' Focus is set again after the panel is shown and the menu redrawn, so the
                    ' criteria box ends up focused once the search panel is visible.
                    pnlFenraNor.MagnoSearchPanel.txtCriteria.Select()
                    pnlFenraNor.MagnoSearchPanel.txtCriteria.Focus()

                Case TheCurrentManagementMode.Folder

                    pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Folders)
                    Me.RenderCollectionMode()

            End Select

            ' The backing field is stored only after the panel has been rendered, so code run
            ' during rendering still reads the previous mode from the getter.
            xCurrentManagementMode = value

        End Set

    End Property

    Public Property CurrentDirectoryCreatedFrom() As TheCreatedFrom

        Get
            Return xCurrentDirectoryCreatedFrom
        End Get

        Set(ByVal value As TheCreatedFrom)
            xCurrentDirectoryCreatedFrom = value
        End Set

    End Property

    Property CurrentBackOrForward() As Boolean

        Get
            Return xCurrentBackOrForward
        End Get

        Set(ByVal value As Boolean)
            xCurrentBackOrForward = value
        End Set

    End Property

    Private xCurrentSelectedNode As TreeNode
    Property CurrentSelectedNode() As TreeNode

        Get
            Return xCurrentSelectedNode
        End Get
        Set(ByVal value As TreeNode)
            xCurrentSelectedNode = value
        End Set

    End Property

    Property CurrentIsProcessing() As Boolean

        Get
            Return xCurrentIsProcessing
        End Get

        Set(ByVal Value As Boolean)

            ' IS_LOADED is True, so Not IS_LOADED is False: a value of False shows the connected
            ' host and a value of True shows "Processing...".
            Const IS_LOADED As Boolean = True
            Dim IS_PROCESSING As Boolean = True

            xCurrentIsProcessing = Value

            If Value = Not IS_LOADED Then
                pnlConnected.Text = DranoTro.Management.CurrentSession.modCurrentSession.CurrentHost
            ElseIf Value = IS_PROCESSING Then
                pnlConnected.Text = "Processing..."
            End If


        End Set

    End Property

    Property CurrentWindowClosed() As Boolean

        Get
            ' Backed by a shared flag in modForms rather than a field of this form, so other code
            ' reading that flag sees the same value.
            Return Forms.modForms.MainFormClosed
        End Get

        Set(ByVal Value As Boolean)
            Forms.modForms.MainFormClosed = Value
        End Set

    End Property

    ReadOnly Property CurrentDirectoryParent() As String
        Get
            Return CurrentFolderHeader.Folder_ParentPath
        End Get
    End Property


    ReadOnly Property CurrentDirectory() As String
        Get
            Return CurrentFolderHeader.Folder_Path
        End Get
    End Property

    ReadOnly Property CurrentFolderType() As TheFolderType
        Get
            Return Me.CurrentFolderHeader.Folder_Type
        End Get
    End Property

    ReadOnly Property CurrentClosedWorkOrders() As ArrayList
        Get
            Return xCurrentClosedWorkOrders
        End Get
    End Property

    ReadOnly Property CurrentUndoRedoItems() As UndoRedo
        Get
            Return xCurrentUndoRedoItems
        End Get
    End Property

#End Region

#End Region

#Region " Methods "

#Region " Sub Functions "

    Public Sub SetCurrentDirectory(ByVal Path As String)

        ' Column layout is saved before leaving the current folder, but only when no processing is
        ' under way.
        If Forms.modForms.frmMain.CurrentIsProcessing = False Then Forms.modForms.frmMain.SaveColumns()

        ' The centre document is made active again before the path changes, so the item list is
        ' shown for the new folder.
        CenterDocumentContainer.ActiveDocument = CenterDocument

        CurrentFolderHeader.Folder_Path = Path

        Me.SetListViewTreeViewDragDrop()

        ' The path is formatted with dtFunctions.FormatPath before it is matched against the nodes
        ' of the folder tree.
        SelectNode(dtFunctions.FormatPath(CurrentDirectory), pnlFenraNor.lstFolders)

        pnlPath.Text = CurrentDirectory

        ' Items are loaded last, after the header, drag-and-drop settings and path label already
        ' reflect the new folder.
        GetItemsNow()

    End Sub

    Public Sub SetListViewTreeViewDragDrop()

        ' Dropping is allowed on the main list and the folder tree only for folder types not
        ' listed; an Asset, Company, KnowledgeBase or Users folder turns it off on both.
        Select Case CurrentFolderType

            Case TheFolderType.Asset

                CenterListViewPanel.lstMain.AllowDrop = False
                pnlFenraNor.lstFolders.AllowDrop = False

            Case TheFolderType.Company

                CenterListViewPanel.lstMain.AllowDrop = False
                pnlFenraNor.lstFolders.AllowDrop = False

            Case TheFolderType.KnowledgeBase

                CenterListViewPanel.lstMain.AllowDrop = False
                pnlFenraNor.lstFolders.AllowDrop = False

            Case TheFolderType.Users

                CenterListViewPanel.lstMain.AllowDrop = False
                pnlFenraNor.lstFolders.AllowDrop = False

            Case Else

                CenterListViewPanel.lstMain.AllowDrop = True
                pnlFenraNor.lstFolders.AllowDrop = True

        End Select

    End Sub

    Public Sub RenderCollectionMode()

        ' Only the menu is redrawn here, chosen by the current folder type.
        Me.RenderMenu(Me.CurrentFolderType)

    End Sub

    Public Property IsOperating() As Boolean
        Get
            Return xIsOperating
        End Get
        Set(ByVal Value As Boolean)
            xIsOperating = Value
        End Set
    End Property

    Public Sub SelectAll()

        ' Does nothing while the Select All menu item is disabled, so the menu state gates this
        ' call as well.
        If mnuSelectAll.Enabled = True Then

            Cursor.Current = Cursors.WaitCursor

            ' Pending window messages are processed before the loop starts.
            Application.DoEvents()

            ' IsOperating stays True for the whole loop and is cleared before CheckFeatures and
            ' RenderDetails run once at the end.
            IsOperating = True
            CenterListViewPanel.lstMain.Focus()

            For Each itm As ListViewItem In CenterListViewPanel.lstMain.Items
                itm.Selected = True
            Next

            Cursor.Current = Cursors.Default
            IsOperating = False

            Me.CheckFeatures()
            Me.RenderDetails()


        End If

    End Sub


    Public Sub DeSelectAll()

        ' Gated on the Deselect All menu item in the same way as SelectAll.
        If mnuDeSelectAll.Enabled = True Then

            Cursor.Current = Cursors.WaitCursor

            Application.DoEvents()

            IsOperating = True
            CenterListViewPanel.lstMain.Focus()

            For Each itm As ListViewItem In CenterListViewPanel.lstMain.SelectedItems
                itm.Selected = False
            Next

            ' Unlike SelectAll, the object count is refreshed here, while IsOperating is still
            ' True.
            Me.DetermineObjectCount()

            Cursor.Current = Cursors.Default
            IsOperating = False

            Me.CheckFeatures()
            Me.RenderDetails()


        End If
    End Sub

#End Region


#End Region

End Class

#End Region
