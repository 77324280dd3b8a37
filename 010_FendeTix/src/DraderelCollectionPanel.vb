' Container panel that stacks child DraderelPanel controls on top of each other and shows one at a
' time. DraderelPanelCollection calls ItemAdded and ItemRemoved as its contents change, and these
' keep Controls in step and raise the matching events. ItemSelected brings the chosen panel to the
' front and records it as the current selection.
Imports System.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design
Imports System.Drawing.Design
''' <summary>
''' DefaultEvent makes a double-click in the designer create an OnItemSelected handler, and the
''' Designer attribute attaches the panel-cycling verbs and the child-panel handling.
''' </summary>
<DefaultEvent("OnItemSelected"), Designer(GetType(CollectionControlDesigner))> _
Public Class DraderelCollectionPanel
    Inherits DraderelPanel
    Sub New()
    End Sub
    Public Event OnItemAdded(ByVal Panel As DraderelPanel)
    Public Event OnItemRemoved(ByVal Panel As DraderelPanel)
    Public Event OnItemSelected(ByVal Panel As DraderelPanel)
    Private xCurrentPanelItems As New DraderelPanelCollection(Me)
    Private xCurrentSelectedPanel As DraderelPanel
    Friend Sub ItemAdded(ByVal Panel As DraderelPanel)
        Me.Controls.Add(Panel)
        ' Every child fills the whole panel, so only the frontmost is visible, and a newly added
        ' panel covers the rest.
        Panel.Dock = DockStyle.Fill
        Panel.BringToFront()
        RaiseEvent OnItemAdded(Panel)
        Me.Refresh()
    End Sub
    Friend Sub ItemRemoved(ByVal Panel As DraderelPanel)
        Me.Controls.Remove(Panel)
        RaiseEvent OnItemRemoved(Panel)
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Nothing is accepted: it clears the selection and raises the event with Nothing.
    ''' </summary>
    Friend Sub ItemSelected(ByVal Panel As DraderelPanel)
        If Panel IsNot Nothing Then Panel.BringToFront()
        xCurrentSelectedPanel = Panel
        RaiseEvent OnItemSelected(Panel)
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Content visibility makes the designer write code that adds each panel to this collection
    ''' instead of assigning a new collection.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content), Browsable(True)> _
    Public Property CurrentPanelItems() As DraderelPanelCollection
        Get
            Return xCurrentPanelItems
        End Get
        Set(ByVal value As DraderelPanelCollection)
            xCurrentPanelItems = value
        End Set
    End Property
    ''' <summary>
    ''' The setter goes through ItemSelected, so the panel is raised to the front and OnItemSelected
    ''' fires, the same as with the designer verbs.
    ''' </summary>
    Public Property CurrentSelectedPanel() As DraderelPanel
        Get
            Return xCurrentSelectedPanel
        End Get
        Set(ByVal value As DraderelPanel)
            ItemSelected(value)
        End Set
    End Property
End Class
