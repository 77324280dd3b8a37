' Renders one FieldControl editor per definition in a supplied collection, with labels above the
' inputs, and can grow its own height to fit the stack. Editor update and lookup events are
' re-raised as this control's events. GenerateFieldValues reads back every editor's value, so it
' reflects only the most recent render.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Fields

<System.ComponentModel.DefaultEvent("OnFieldUpdateMade")> _
Public Class FieldDefinitionControlCollection
    Inherits UserControl
    Event OnFieldUpdateMade()
    Event OnShowLookupWindow(ByVal ObjectType As TheObjectType, ByVal TargetField As FieldControl)

    ''' <summary>
    ''' When True, the control resizes itself to the total height of its editors on each render.
    ''' </summary>
    Dim varAdjustHeightToFitControls As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Property AdjustHeightToFitControls() As Boolean
        Get
            Return varAdjustHeightToFitControls
        End Get
        Set(ByVal value As Boolean)
            varAdjustHeightToFitControls = value
        End Set
    End Property

    Dim varCurrentFieldDefinitionCollection As Fields.FieldDefinitionCollection

    Sub RenderFieldControls(ByVal FieldDefinitionCollection As Fields.FieldDefinitionCollection)

        ' A Nothing collection leaves the existing editors and height untouched.
        If Not FieldDefinitionCollection Is Nothing Then
            ' Disposes from the last index down, then clears whatever remains, so no editor from a
            ' previous render survives.
            For i As Integer = Me.Controls.Count - 1 To 0 Step -1
                Me.Controls(i).Dispose()
            Next
            Me.Controls.Clear()
            ' Height restarts at zero and grows by each editor's height. For example, three
            ' editors 25 pixels tall leave the control 75 pixels tall.
            If AdjustHeightToFitControls Then Me.Height = 0

            For Each FieldDef As Fields.FieldDefinition In FieldDefinitionCollection
                Dim NewControl As New FieldControl

                Me.Controls.Add(NewControl)
                NewControl.CurrentFieldDefinition = FieldDef
                NewControl.Dock = DockStyle.Top
                NewControl.CurrentControl.TabStop = True
                ' Tab indexes start at 100, so the first definition gets 100 and the second gets
                ' 101.
                NewControl.CurrentControl.TabIndex = FieldDefinitionCollection.IndexOf(FieldDef) + 100
                NewControl.ShowLabelOnSide = False
                NewControl.ShowLabel = True
                NewControl.BringToFront()

                AddHandler NewControl.OnFieldUpdateMade, AddressOf UpdateMade
                ' Removing the handler from the shared event before adding it keeps this instance
                ' subscribed once, whatever the number of editors.
                RemoveHandler FieldControl.OnLookupFieldInvoked, AddressOf ShowLookupWindow
                AddHandler FieldControl.OnLookupFieldInvoked, AddressOf ShowLookupWindow

                If AdjustHeightToFitControls Then
                    Me.Height = Me.Height + NewControl.Height
                End If


            Next
        End If


    End Sub

    Function GenerateFieldValues() As Fields.FieldCollection
        Dim NewCollection As New Fields.FieldCollection

        ' Every editor is included even when its value is Nothing, unlike
        ' FieldControlCollection.GetFieldCollection, which skips those.
        For Each Control As FieldControl In Me.Controls
            NewCollection.Add(Control.CurrentFieldDefinition.Field_ReferenceName, Control.CurrentControlValue, Control.CurrentFieldDefinition)
        Next

        Return NewCollection
    End Function

    Public Sub UpdateMade()
        RaiseEvent OnFieldUpdateMade()
    End Sub

    Public Sub ShowLookupWindow(ByVal ObjectType As TheObjectType, ByVal TargetField As FieldControl)
        RaiseEvent OnShowLookupWindow(ObjectType, TargetField)
    End Sub

    Private Sub FieldDefinitionControlCollection_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Detaches from the shared event so it no longer calls into this disposed instance.
        RemoveHandler FieldControl.OnLookupFieldInvoked, AddressOf ShowLookupWindow
    End Sub

End Class
