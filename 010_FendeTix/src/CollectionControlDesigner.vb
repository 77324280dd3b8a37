' Design-time support for DraderelCollectionPanel: it ties the control's child panels to the
' designer and adds two context commands that cycle which panel is shown. Initialize keeps a typed
' reference to the component and subscribes to the selection and component-change services.
' Dispose looks the same services up again to unsubscribe, so both services must be available at
' both times. After each verb the list is rotated and its new first item is selected, so the
' visible panel is the head of CurrentPanelItems.
Imports System.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design

Class CollectionControlDesigner
    Inherits ControlDesigner
    Private DraderelCollectionPanel As DraderelCollectionPanel
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Sub Initialize(ByVal component As System.ComponentModel.IComponent)
        MyBase.Initialize(component)
        ' The implicit cast means this designer only works with a DraderelCollectionPanel or a
        ' type derived from it; any other component fails here.
        DraderelCollectionPanel = component

        Dim Selection As ISelectionService
        Dim Change As IComponentChangeService

        Selection = GetService(GetType(ISelectionService))
        Change = GetService(GetType(IComponentChangeService))

        ' The service events outlive the designer, which is why Dispose removes these same
        ' delegates.
        AddHandler Selection.SelectionChanged, AddressOf Me.OnSelectionChanged
        AddHandler Change.ComponentRemoving, AddressOf Me.OnComponentRemoving
    End Sub

    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub OnComponentRemoving(ByVal sender As Object, ByVal e As ComponentEventArgs)

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Dim Selection As ISelectionService
        Dim Change As IComponentChangeService

        Selection = GetService(GetType(ISelectionService))
        Change = GetService(GetType(IComponentChangeService))

        RemoveHandler Selection.SelectionChanged, AddressOf Me.OnSelectionChanged
        RemoveHandler Change.ComponentRemoving, AddressOf Me.OnComponentRemoving
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Returning the child panels makes the design surface treat them as part of this control, for
    ''' example when it is copied or deleted.
    ''' </summary>
    Public Overrides ReadOnly Property AssociatedComponents() As ICollection
        Get
            Return DraderelCollectionPanel.CurrentPanelItems
        End Get
    End Property
    ''' <summary>
    ''' A fresh collection is built on each read, and each verb is shown as a command on the
    ''' control's designer context menu.
    ''' </summary>
    Public Overrides ReadOnly Property Verbs() As DesignerVerbCollection
        Get
            Dim ReturnedVerbs As New DesignerVerbCollection

            ReturnedVerbs.Add(New DesignerVerb("<< Prev. Panel", AddressOf OnPrevSelect))
            ReturnedVerbs.Add(New DesignerVerb("Next Panel >>", AddressOf OnNextSelect))

            Return ReturnedVerbs
        End Get
    End Property
    ''' <summary>
    ''' Rotates forward: items [A, B, C] become [B, C, A], and B is selected and brought to the
    ''' front. RemoveAt is inherited from CollectionBase and doesn't notify the panel, but Add calls
    ''' ItemAdded, so OnItemAdded fires for A. The new order is also the order the designer
    ''' serializes.
    ''' </summary>
    Private Sub OnNextSelect(ByVal sender As Object, ByVal e As EventArgs)
        If DraderelCollectionPanel.CurrentPanelItems.Count > 0 Then
            Dim TempPanel As DraderelPanel
            TempPanel = DraderelCollectionPanel.CurrentPanelItems.Item(0)
            DraderelCollectionPanel.CurrentPanelItems.RemoveAt(0)
            DraderelCollectionPanel.CurrentPanelItems.Add(TempPanel)
            DraderelCollectionPanel.ItemSelected(DraderelCollectionPanel.CurrentPanelItems.Item(0))
        End If
    End Sub
    ''' <summary>
    ''' Rotates backward: [A, B, C] becomes [C, A, B], and C is selected. Insert also goes through
    ''' ItemAdded, so OnItemAdded fires for the moved panel. With a single item, both verbs leave
    ''' the list as it is and reselect that item.
    ''' </summary>
    Private Sub OnPrevSelect(ByVal sender As Object, ByVal e As EventArgs)
        If DraderelCollectionPanel.CurrentPanelItems.Count > 0 Then
            Dim TempPanel As DraderelPanel
            TempPanel = DraderelCollectionPanel.CurrentPanelItems.Item(DraderelCollectionPanel.CurrentPanelItems.Count - 1)
            DraderelCollectionPanel.CurrentPanelItems.RemoveAt(DraderelCollectionPanel.CurrentPanelItems.Count - 1)
            DraderelCollectionPanel.CurrentPanelItems.Insert(0, TempPanel)
            DraderelCollectionPanel.ItemSelected(DraderelCollectionPanel.CurrentPanelItems.Item(0))
        End If
    End Sub
End Class
