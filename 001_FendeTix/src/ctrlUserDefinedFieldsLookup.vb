' A work-order field that refers to one object, such as an asset, company, user or product, chosen
' through an object browser dialog. CurrentLookupType picks which kind of object the browser shows
' and which icon the single-item list uses. Lookup opens the browser and writes the chosen
' object's name into CurrentLookupObject. The name lives as the text of the one item in lstField,
' and GetCurrentControlData returns it after the field name. Picking or removing an item marks the
' parent work order as unsaved.
Option Strict On
Public Class ctrlUserDefinedFieldsLookup
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region


#Region "Properties"

    Private xCurrentUserDefinedFieldName As String
    Private xCurrentWorkOrderParent As FendeTix.ctrlWorkOrder
    Public Property CurrentWorkOrderParent() As FendeTix.ctrlWorkOrder
        Get
            Return Me.xCurrentWorkOrderParent
        End Get
        Set(ByVal Value As FendeTix.ctrlWorkOrder)
            Me.xCurrentWorkOrderParent = Value
        End Set
    End Property
    Public Property CurrentUserDefinedFieldName() As String
        Get
            Return Me.xCurrentUserDefinedFieldName
        End Get
        Set(ByVal Value As String)
            Me.xCurrentUserDefinedFieldName = Value
        End Set
    End Property
    Public Property CurrentLabel() As String
        Get
            Return Me.lblText.Text
        End Get
        Set(ByVal Value As String)
            Me.lblText.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the text of the single list item; with zero or several items the getter
    ''' returns an empty string.
    ''' </summary>
    Public Property CurrentLookupObject() As String
        Get
            If Me.lstField.Items.Count = 1 Then
                Return CType(Me.lstField.Items(0), DraderelBoxSubItem).ItemText
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            ' An empty value leaves the list untouched. A non-empty value replaces the text of the
            ' single item when exactly one exists, and otherwise is added as a new item.
            If Not Value = "" Then
                If Me.lstField.Items.Count = 1 Then
                    CType(Me.lstField.Items(0), DraderelBoxSubItem).ItemText = Value
                Else
                    Me.lstField.Items.Add(New DraderelBoxSubItem(Value))
                End If
            End If
            ' Layout is recalculated on every set, including the empty-value case.
            Me.lstField.CalculateLayout()
        End Set
    End Property
    Public Property CurrentLookupType() As TheObjectType
        Get
            Return Me.xCurrentLookupType
        End Get
        Set(ByVal Value As TheObjectType)
            Me.xCurrentLookupType = Value

            ' Element and Product_Serial_Number reuse the item image; a type not listed here keeps
            ' whatever image was set before.
            Select Case Value
                Case TheObjectType.Asset
                    Me.lstField.ItemImage = Me.imgAsset.Image
                Case TheObjectType.Company
                    Me.lstField.ItemImage = Me.imgCompany.Image
                Case TheObjectType.Item
                    Me.lstField.ItemImage = Me.imgItem.Image
                Case TheObjectType.KnowledgeBase
                    Me.lstField.ItemImage = Me.imgArticle.Image
                Case TheObjectType.Element
                    Me.lstField.ItemImage = Me.imgItem.Image
                Case TheObjectType.Product_Serial_Number
                    Me.lstField.ItemImage = Me.imgItem.Image
                Case TheObjectType.User
                    Me.lstField.ItemImage = Me.imgUser.Image
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Starts at Asset without running the setter, so ItemImage follows the type only once
    ''' CurrentLookupType is assigned.
    ''' </summary>
    Private xCurrentLookupType As TheObjectType = TheObjectType.Asset

#End Region

#Region "Public Functions"

    Public Function GetCurrentControlData() As ArrayList

        Dim currentControlDataArrayList As New ArrayList

        currentControlDataArrayList.Add(Me.CurrentUserDefinedFieldName)
        currentControlDataArrayList.Add(Me.CurrentLookupObject)

        Return currentControlDataArrayList

    End Function

#End Region

#Region "Functions"

    Public Sub Lookup()
        ' Any exception inside, including a failed cast of the selected item, is swallowed and
        ' leaves the previous value in place.
        Try
            ' The browser opens in the current lookup type with no side bar and multi-select, but
            ' only the first selected item is used below; Using disposes the form afterwards.
            Using frmSelector As New frmObjectBrowser
            frmSelector.CurrentBrowseMode = Me.CurrentLookupType
            frmSelector.CurrentSideBarMode = TheCurrentSideBarMode.None
            frmSelector.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
            Dim frmselectorresult As DialogResult = frmSelector.ShowDialog
            If frmselectorresult = Windows.Forms.DialogResult.OK Then
                If Not frmSelector.CurrentSelectedItems Is Nothing Then
                    ' Asset, company, user and product objects supply their name property, while
                    ' Item and Element selections are already strings. KnowledgeBase has no case
                    ' here, so nothing is written, yet the work order is still marked unsaved.
                    Select Case frmSelector.CurrentBrowseMode
                        Case TheObjectType.Asset
                            Me.CurrentLookupObject = CType(frmSelector.CurrentSelectedItems(0), DranoTro.Components.Asset).Asset_Name
                        Case TheObjectType.Company
                            Me.CurrentLookupObject = CType(frmSelector.CurrentSelectedItems(0), DranoTro.Components.Company).Company_Name
                        Case TheObjectType.Item
                            Me.CurrentLookupObject = CType(frmSelector.CurrentSelectedItems(0), String)
                        Case TheObjectType.Element
                            Me.CurrentLookupObject = CType(frmSelector.CurrentSelectedItems(0), String)
                        Case TheObjectType.User
                            Me.CurrentLookupObject = CType(frmSelector.CurrentSelectedItems(0), DranoTro.Components.User).User_Name
                        Case TheObjectType.Product_Serial_Number
                            Me.CurrentLookupObject = CType(frmSelector.CurrentSelectedItems(0), DranoTro.Components.Product).Product_Name
                    End Select
                    ' Only the unsaved flag is set here; CheckIfFilled is not called after a
                    ' lookup.
                    Me.CurrentWorkOrderParent.CurrentChangesSaved = False
                End If
            End If
            End Using
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

#End Region

    Private Sub txtObjectLookup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.CurrentWorkOrderParent.CurrentChangesSaved = False
        Me.CurrentWorkOrderParent.CheckIfFilled()
    End Sub

    Private Sub ctrlUserDefinedFieldsLookup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnBrowseObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseObject.Click
        Cursor.Current = Cursors.WaitCursor
        Me.Lookup()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adding an item through the list starts the same browser lookup as the browse button.
    ''' </summary>
    Private Sub lstField_OnItemAdded() Handles lstField.OnItemAdded
        Cursor.Current = Cursors.WaitCursor
        Lookup()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removing the item marks the work order unsaved without rechecking its filled state; with the
    ''' list empty, CurrentLookupObject then returns an empty string.
    ''' </summary>
    Private Sub lstField_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles lstField.OnItemRemoved
        Me.CurrentWorkOrderParent.CurrentChangesSaved = False
    End Sub
End Class
