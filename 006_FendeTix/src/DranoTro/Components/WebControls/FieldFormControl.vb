Imports System.Web.UI
Imports FendeTix.DranoTro.Components.Fields

Namespace DranoTro.Components.WebControls
    ''' <summary>
    ''' The form of one object type: a FieldControl for each field that the server's web-client
    ''' field settings show on the submit form (new items) or the edit form, editable as those
    ''' settings say. The page renders it again on every request, before the posted values load.
    ''' </summary>
    Public Class FieldFormControl
        Inherits System.Web.UI.WebControls.PlaceHolder

        Private xCurrentMode As TheCurrentMode
        Public Property CurrentMode() As TheCurrentMode
            Get
                Return xCurrentMode
            End Get
            Set(ByVal Value As TheCurrentMode)
                xCurrentMode = Value
            End Set
        End Property

        Private xCurrentObjectType As TheObjectType
        Public Property CurrentObjectType() As TheObjectType
            Get
                Return xCurrentObjectType
            End Get
            Set(ByVal Value As TheObjectType)
                xCurrentObjectType = Value
            End Set
        End Property

        Public ReadOnly Property FieldControls() As List(Of FieldControl)
            Get
                Dim Result As New List(Of FieldControl)
                For Each xControl As Control In Me.Controls
                    If TypeOf xControl Is FieldControl Then Result.Add(xControl)
                Next
                Return Result
            End Get
        End Property

        Public Sub RenderForm()
            Dim VisibleProperty As String = "VisibleOnWebClientSubmitForm"
            Dim EditableProperty As String = "EditableOnWebClientSubmitForm"
            ' Users have one form in the server's field editor, its "Create New Account" page,
            ' which serves the account settings too.
            If CurrentMode = TheCurrentMode.Edit And CurrentObjectType <> TheObjectType.User Then
                VisibleProperty = "VisibleOnWebClientEditForm"
                EditableProperty = "EditableOnWebClientEditForm"
            End If

            Me.Controls.Clear()
            For Each Definition As FieldDefinition In dtMain.CurrentFieldDefinitions(CurrentObjectType)
                If Definition.Field_Properties.Contains(VisibleProperty) And Definition.Field_DataType = TheDataType.FileAttachment Then
                    Dim Attachments As ctrlWorkOrderAttachments = CType(Me.Page.LoadControl("WorkOrderAttachments.ascx"), ctrlWorkOrderAttachments)
                    Attachments.ID = Definition.Field_ReferenceName
                    Me.Controls.Add(Attachments)
                    If Not Definition.Field_Properties.Contains(EditableProperty) Then Attachments.DisableAttachmentOptions()
                ElseIf Definition.Field_Properties.Contains(VisibleProperty) Then
                    Dim Item As FieldControl = CType(Me.Page.LoadControl("FieldControl.ascx"), FieldControl)
                    Item.ID = Definition.Field_ReferenceName
                    Item.CurrentEditable = Definition.Field_Properties.Contains(EditableProperty)
                    Item.CurrentFieldDefinition = Definition
                    Me.Controls.Add(Item)
                End If
            Next
        End Sub

        ''' <summary>Shows the values of the object in the fields.</summary>
        Public Sub RenderFieldValues(ByVal Item As ObjectParent)
            For Each Attachments As ctrlWorkOrderAttachments In Me.Controls.OfType(Of ctrlWorkOrderAttachments)()
                Attachments.CurrentAttachments = Item.Attachments
            Next
            For Each Field As FieldControl In FieldControls
                Try
                    Dim Definition As FieldDefinition = Field.CurrentFieldDefinition
                    If Definition.Field_IsUserDefined Then
                        Field.SetValue(Item.UserDefinedFields.Item(Definition.Field_ReferenceName).FieldValue)
                    Else
                        Field.SetValue(Item.GetFieldByReference(Definition.Field_ReferenceName).Field_Value)
                    End If
                Catch ex As Exception
                End Try
            Next
        End Sub

        ''' <summary>Writes the values of the editable fields into the object and returns it.</summary>
        Public Function ConvertToObjectParent(ByVal Item As ObjectParent) As ObjectParent
            For Each Attachments As ctrlWorkOrderAttachments In Me.Controls.OfType(Of ctrlWorkOrderAttachments)()
                Item.Attachments = Attachments.CurrentAttachments
            Next
            For Each Field As FieldControl In FieldControls
                If Field.CurrentEditable Then
                    Try
                        Item.SetValue(Field.CurrentFieldDefinition, Field.GetValue)
                    Catch ex As Exception
                    End Try
                End If
            Next
            Return Item
        End Function

        ''' <summary>
        ''' True when every filled-in editable field holds a value its data type takes; otherwise
        ''' an alert names the first field that does not.
        ''' </summary>
        Public Function CheckDataIntegrity() As Boolean
            For Each Field As FieldControl In FieldControls
                If Field.CurrentEditable Then
                    Dim Value As Object = Field.GetValue
                    If Value IsNot Nothing AndAlso Not (TypeOf Value Is String AndAlso CStr(Value) = "") AndAlso ObjectParent.SetValueOK(Field.CurrentFieldDefinition, Value) = False Then
                        Me.Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & "Please specify a valid value for " & Field.CurrentFieldDefinition.Field_Name & "." & Chr(34) & ");</script>")
                        Return False
                    End If
                End If
            Next
            Return True
        End Function
    End Class
End Namespace
