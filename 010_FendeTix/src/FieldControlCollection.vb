' Builds a panel of FieldControl editors from the cached field definitions for one object type,
' and rebuilds it whenever CurrentObjectType is assigned or RenderFieldControls is called. Each
' editor's update and lookup events are re-raised as this control's own events, so a host
' subscribes only here. Values move in and out as a FieldCollection or a
' UserDefinedFieldCollection and are matched to editors by field reference name. The panel must
' therefore be rendered before values are set, or they have no editor to land in. A tip panel is
' shown while no editors exist.
Option Explicit On
Option Infer Off

Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Fields

<System.ComponentModel.DefaultEvent("OnFieldUpdateMade")> _
Public Class FieldControlCollection
    Inherits UserControl
    ''' <summary>
    ''' Object type whose cached definitions are rendered; starts as WorkOrder.
    ''' </summary>
    Dim varCurrentObjectType As TheObjectType = TheObjectType.WorkOrder
    ''' <summary>
    ''' When True, only definitions flagged as user-defined get an editor.
    ''' </summary>
    Dim varCurrentShowOnlyUserDefinedFields As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Property CurrentObjectType() As TheObjectType
        Get
            Return varCurrentObjectType
        End Get
        Set(ByVal value As TheObjectType)
            varCurrentObjectType = value
            ' Assigning the type rebuilds the editors at once, discarding any values currently
            ' entered.
            RenderFieldControls()
        End Set
    End Property

    Property CurrentShowOnlyUserDefinedFields() As Boolean
        Get
            Return varCurrentShowOnlyUserDefinedFields
        End Get
        Set(ByVal value As Boolean)
            ' Unlike CurrentObjectType, this does not re-render; the new filter applies from the
            ' next RenderFieldControls call.
            varCurrentShowOnlyUserDefinedFields = value
        End Set
    End Property


    Event OnFieldUpdateMade()

    Event OnShowLookupWindow(ByVal ObjectType As TheObjectType, ByVal TargetField As FieldControl)

    Public Sub UpdateMade()
        RaiseEvent OnFieldUpdateMade()
    End Sub

    Public Sub ShowLookupWindow(ByVal ObjectType As TheObjectType, ByVal TargetField As FieldControl)
        RaiseEvent OnShowLookupWindow(ObjectType, TargetField)
    End Sub


    Public Delegate Sub RenderFieldControls_Delegate()

    Public Sub RenderFieldControls()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 always
        ' points at the next remaining editor and the loop ends once the panel is empty.
        Do While pnlControls.Controls.Count > 0
            pnlControls.Controls(0).Dispose()
        Loop

        Dim FieldDefinitionCollection As Fields.FieldDefinitionCollection = FendeTix.DranoTro.Components.FieldManagement.CachedObjects(CurrentObjectType)

        If Not FieldDefinitionCollection Is Nothing Then

            For Each FieldDef As Fields.FieldDefinition In FieldDefinitionCollection

                ' Not binds tighter than Or, so this reads (Not ShowOnlyUserDefined) Or
                ' IsUserDefined: with the filter off every definition passes, and with it on only
                ' user-defined ones pass.
                If Not CurrentShowOnlyUserDefinedFields Or FieldDef.Field_IsUserDefined = True Then
                    Dim NewControl As New FieldControl

                    pnlControls.Controls.Add(NewControl)
                    NewControl.CurrentFieldDefinition = FieldDef
                    NewControl.Dock = DockStyle.Top
                    NewControl.CurrentControl.TabStop = True
                    ' The tab order comes from the position in the full definition collection
                    ' rather than from the number of editors shown, so filtered-out fields leave
                    ' gaps. For example, the third definition gets TabIndex 3 even if the second
                    ' one was skipped.
                    NewControl.CurrentControl.TabIndex = FieldDefinitionCollection.IndexOf(FieldDef) + 1
                    NewControl.ShowLabelOnSide = True
                    ' Docked controls are laid out in reverse z-order, so bringing each new
                    ' Top-docked editor to the front places it below the ones already added and
                    ' keeps collection order from top to bottom.
                    NewControl.BringToFront()

                    AddHandler NewControl.OnFieldUpdateMade, AddressOf UpdateMade
                    ' OnLookupFieldInvoked is a shared event on the FieldControl type, so removing
                    ' before adding keeps at most one subscription of this handler however many
                    ' editors are created.
                    RemoveHandler FieldControl.OnLookupFieldInvoked, AddressOf ShowLookupWindow
                    AddHandler FieldControl.OnLookupFieldInvoked, AddressOf ShowLookupWindow

                    ' Hands the editor references to the same handlers that were just attached for
                    ' its two events.
                    NewControl.OnLookUpFieldRemoveHandle = AddressOf ShowLookupWindow
                    NewControl.OnFieldUpdateMadeRemoveHandle = AddressOf UpdateMade

                    ' Picks the security operation that matches the object type to build the
                    ' policy name for the editor. Object types not listed here get no policy name.
                    Select Case CurrentObjectType
                        Case TheObjectType.WorkOrder
                            CurrentPolicyRenderer.SetFieldName(NewControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.WorkOrders_Fields, FieldDef.Field_ReferenceName))
                        Case TheObjectType.User
                            CurrentPolicyRenderer.SetFieldName(NewControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.Users_Fields, FieldDef.Field_ReferenceName))
                        Case TheObjectType.Company
                            CurrentPolicyRenderer.SetFieldName(NewControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.Companies_Fields, FieldDef.Field_ReferenceName))
                        Case TheObjectType.KnowledgeBase
                            CurrentPolicyRenderer.SetFieldName(NewControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.KB_Fields, FieldDef.Field_ReferenceName))
                        Case TheObjectType.Asset
                            CurrentPolicyRenderer.SetFieldName(NewControl, SecurityOperationExtender.FormatPolicyString(TheSecurityOperation.Asset_Fields, FieldDef.Field_ReferenceName))
                    End Select

                End If

            Next
        End If

        ' Runs after the rebuild so the tip reflects the final editor count, including the case of
        ' no definitions or everything filtered out.
        CheckTip()

        ' Processes pending window messages so that the rebuilt editors are laid out and painted
        ' before the call returns.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Shows the tip panel in front when the panel holds no editors, and hides it and sends it back
    ''' otherwise.
    ''' </summary>
    Sub CheckTip()
        If pnlControls.Controls.Count = 0 Then
            pnlTip.BringToFront()
            pnlTip.Visible = True
        Else
            pnlTip.Visible = False
            pnlTip.SendToBack()

        End If
    End Sub

    Property CurrentFieldCollection() As Fields.FieldCollection
        Get
            Return GetFieldCollection()
        End Get
        Set(ByVal value As Fields.FieldCollection)
            SetFieldCollection(value)
        End Set
    End Property

    Property CurrentUserDefinedFieldCollection() As UserDefinedFieldCollection
        Get
            Return GetUserDefinedFieldCollection()
        End Get
        Set(ByVal value As UserDefinedFieldCollection)
            SetUserDefinedFieldCollection(value)
        End Set
    End Property

    Public Function GetFieldCollection() As Fields.FieldCollection
        Dim FieldCollection As New Fields.FieldCollection
        For Each Control As FieldControl In pnlControls.Controls
            ' Editors whose value equals Nothing are left out, so the result can hold fewer
            ' entries than there are editors.
            If Control.CurrentControlValue <> Nothing Then
                FieldCollection.Add(Control.CurrentFieldDefinition.Field_ReferenceName, Control.CurrentControlValue, Control.CurrentFieldDefinition)
            End If
        Next
        Return FieldCollection
    End Function
    Public Function SetFieldCollection(ByVal FieldCollection As Fields.FieldCollection)

        ' Each incoming field is compared with every editor by reference name. Fields with no
        ' matching editor are ignored, and editors with no matching field keep their current
        ' value.
        For Each Field As Field In FieldCollection
            For Each Control As FieldControl In pnlControls.Controls
                If CType(Control, FieldControl).CurrentFieldDefinition.Field_ReferenceName = CType(Field, Field).Field_ReferenceName Then
                    CType(Control, FieldControl).CurrentControlValue = CType(Field, Field).Field_Value
                End If
            Next
        Next
    End Function

    Public Function GetUserDefinedFieldCollection() As UserDefinedFieldCollection
        Dim UserDefinedFieldCollection As New UserDefinedFieldCollection
        For Each Control As FieldControl In pnlControls.Controls
            If Control.CurrentControlValue <> Nothing Then
                ' The editor value is converted to String because a user-defined field stores only
                ' the reference name and a text value.
                UserDefinedFieldCollection.Add(Control.CurrentFieldDefinition.Field_ReferenceName, CType(Control.CurrentControlValue, String))
            End If
        Next
        Return UserDefinedFieldCollection
    End Function
    Public Function SetUserDefinedFieldCollection(ByVal UserDefinedFieldCollection As UserDefinedFieldCollection)

        For Each UserDefinedField As UserDefinedField In UserDefinedFieldCollection
            For Each Control As FieldControl In pnlControls.Controls
                If Control.CurrentFieldDefinition.Field_ReferenceName = UserDefinedField.FieldReferenceName Then
                    Control.CurrentControlValue = UserDefinedField.FieldValue
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Copies only reference names and values, so the resulting fields carry no definition. A
    ''' Nothing input falls through and returns Nothing.
    ''' </summary>
    Public Function ConvertToFieldCollection(ByVal UserDefinedFieldCollection As UserDefinedFieldCollection) As Fields.FieldCollection
        If Not UserDefinedFieldCollection Is Nothing Then
            Dim FieldCollection As New Fields.FieldCollection

            For Each UserDefinedField As UserDefinedField In UserDefinedFieldCollection
                FieldCollection.Add(UserDefinedField.FieldReferenceName, UserDefinedField.FieldValue)
            Next

            Return FieldCollection
        End If

    End Function

    Public Function ConvertToUserDefinedFieldCollection(ByVal FieldCollection As Fields.FieldCollection) As UserDefinedFieldCollection
        If Not FieldCollection Is Nothing Then
            Dim UserDefinedFieldCollection As New UserDefinedFieldCollection

            For Each Field As Field In FieldCollection
                ' Each value is converted to String, so non-text values become their string form.
                ' A Nothing input returns Nothing.
                UserDefinedFieldCollection.Add(Field.Field_ReferenceName, CType(Field.Field_Value, String))
            Next

            Return UserDefinedFieldCollection
        End If
    End Function


    Private Sub FieldControlCollection_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    Private Sub UserDefinedFieldCollection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Forces a repaint when the control is first loaded.
        Me.Refresh()

    End Sub
End Class
