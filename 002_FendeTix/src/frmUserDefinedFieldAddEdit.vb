' A dialog for adding or editing a user-defined field: it gathers name, data type, object type,
' list values and properties, then saves them through FieldManagement. Callers set CurrentMode,
' which seeds default properties in Add mode or locks the object type in Edit mode. In Edit mode
' they also set CurrentFieldDefinition, which fills the controls. btnOK_Click builds a fresh
' FieldDefinition from the controls, turns on every policy except None, and calls Field_Add or
' Field_Update. In Edit mode CurrentFieldDefinition must be set before OK is pressed, because the
' update reads its object type and old reference name.
Option Explicit On


Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Collections

Imports System.Reflection

Imports FendeTix.DranoTro.Components.Fields

Public Class frmUserDefinedFieldAddEdit
    Inherits System.Windows.Forms.Form

#Region " General Form Stuff "

#Region " Private Form Variables "

    ''' <summary>
    ''' Defaults to Add, and the Load handler picks the first object type only in this mode.
    ''' </summary>
    Private xCurrentMode As TheCurrentMode = TheCurrentMode.Add
    Private xCurrentFieldName As String
    ''' <summary>
    ''' Holds the definition being edited; after a successful save it is replaced by the newly built
    ''' definition.
    ''' </summary>
    Private varCurrentFieldDefinition As FendeTix.DranoTro.Components.Fields.FieldDefinition

#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Choosing index 0 raises SelectedIndexChanged, so the form height is set for the first
        ' data type from the start.
        txtFieldDataType.SelectedIndex = 0
    End Sub

#End Region

#Region " Public Properties "

    Public Property CurrentFieldDefinition() As FendeTix.DranoTro.Components.Fields.FieldDefinition
        Get
            Return varCurrentFieldDefinition
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.Fields.FieldDefinition)
            ' The value is stored before the Nothing check, so a failed lookup still replaces the
            ' field.
            varCurrentFieldDefinition = Value

            If Not Value Is Nothing Then
                txtFieldName.Text = Value.Field_Name
                ' Field_DataType is used directly as the combo index, and btnOK_Click writes
                ' SelectedIndex back the same way, so the combo order must follow the data type
                ' numbering.
                txtFieldDataType.SelectedIndex = Value.Field_DataType
                lstObjectType.SelectedIndex = Me.ConvertObjectTypeToListType(Value.Field_ObjectType)

                ' Populate the list items.

                For xIndex As Integer = 0 To Value.Field_Values.Count - 1
                    ' Items are added to whatever the list already holds; it is not cleared first.
                    lstListItems.Items.Add(Value.Field_Values(xIndex).ToString)
                Next

                ' Populate the field properties.

                FieldEditorControl.CurrentFieldDefinitionProperties = Value.Field_Properties
            Else
                ' A Nothing value means the field was not found; Cancel is set so a modal caller
                ' treats the edit as abandoned.
                MessageBox.Show("The specified user-defined field could not be located.  It is possible it was deleted.", _
                    Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Me.DialogResult = DialogResult.Cancel
            End If

        End Set
    End Property

    Public Property CurrentMode() As TheCurrentMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheCurrentMode)
            xCurrentMode = Value

            ' Add seeds the property editor with defaults, while Edit keeps the properties loaded
            ' from CurrentFieldDefinition.
            Select Case Value
                Case TheCurrentMode.Add
                    Me.Text = "Add User-defined Field"
                    btnOK.Text = "&Add"

                    ' OK, need to create a array for the default field properties.

                    Dim cDefaultFieldProperties As New ArrayList

                    ' Six default properties are read from settings, one per call, and passed to
                    ' the editor control in this fixed order.
                    cDefaultFieldProperties.Add(dtFunctions.Settings("Default_VisibleOnWebClientSubmitForm", "VisibleOnWebClientSubmitForm"))
                    cDefaultFieldProperties.Add(dtFunctions.Settings("Default_EditableOnWebClientSubmitForm", "EditableOnWebClientSubmitForm"))
                    cDefaultFieldProperties.Add(dtFunctions.Settings("Default_VisibleOnWebClientEditForm", "VisibleOnWebClientEditForm"))
                    cDefaultFieldProperties.Add(dtFunctions.Settings("Default_EditableOnWebClientEditForm", "EditableOnWebClientEditForm"))
                    cDefaultFieldProperties.Add(dtFunctions.Settings("Default_VisibleInSearchResults", ""))
                    cDefaultFieldProperties.Add(dtFunctions.Settings("Default_VisibleInHistory", ""))

                    FieldEditorControl.CurrentFieldDefinitionProperties = cDefaultFieldProperties

                Case TheCurrentMode.Edit
                    Me.Text = "Edit User-defined Field"
                    btnOK.Text = "&Save"

                    ' The object type cannot change when editing, because btnOK_Click copies it
                    ' from the original definition anyway.
                    lstObjectType.Enabled = False

            End Select
        End Set
    End Property

#End Region

#Region " Private Functions and Procedures "

    ''' <summary>
    ''' Copies each list entry's Text into a new ArrayList; an empty list gives an empty ArrayList.
    ''' </summary>
    Public Function GenerateListItems() As ArrayList
        Dim xList As New ArrayList

        For xIndex As Integer = 0 To lstListItems.Items.Count - 1
            xList.Add(lstListItems.Items(xIndex).Text)
        Next

        Return xList
    End Function

    ''' <summary>
    ''' Must mirror ConvertListToObjectType and the item order of lstObjectType. An unmatched value
    ''' falls through and returns 0, which selects the WorkOrder position.
    ''' </summary>
    Public Function ConvertObjectTypeToListType(ByVal ObjectType As TheObjectType) As Integer

        Select Case ObjectType
            Case TheObjectType.Asset
                Return 4
            Case TheObjectType.Company
                Return 2
            Case TheObjectType.KnowledgeBase
                Return 3
            Case TheObjectType.User
                Return 1
            Case TheObjectType.WorkOrder
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' With no selection (index -1) no case matches, and the function returns the enum's zero
    ''' value.
    ''' </summary>
    Public Function ConvertListToObjectType() As TheObjectType

        Select Case lstObjectType.SelectedIndex
            Case 4
                Return TheObjectType.Asset
            Case 3
                Return TheObjectType.KnowledgeBase
            Case 2
                Return TheObjectType.Company
            Case 1
                Return TheObjectType.User
            Case 0
                Return TheObjectType.WorkOrder
        End Select

    End Function

    ''' <summary>
    ''' Only spaces are replaced, so "Serial Number" becomes "Serial_Number" and other characters
    ''' pass through unchanged.
    ''' </summary>
    Public Function ConvertFieldNameToReferenceName() As String
        Dim xFieldName As String = txtFieldName.Text
        Dim xFieldReferenceName As String = xFieldName.Replace(" ", "_")

        Return xFieldReferenceName
    End Function

#End Region

#Region " Form Event Handlers "

    Private Sub frmUserDefinedFieldAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ' In Edit mode the selection was already set by the CurrentFieldDefinition setter, so it
        ' is left alone.
        If Me.CurrentMode = TheCurrentMode.Add Then
            lstObjectType.SelectedIndex = 0
        End If

        txtFieldName.Select()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        ' A new object is built on every click, so nothing from the edited definition carries over
        ' unless it is copied below.
        Dim xFieldDefinition As New DranoTro.Components.Fields.FieldDefinition

        xFieldDefinition.Field_ReferenceName = Me.ConvertFieldNameToReferenceName
        xFieldDefinition.Field_DataType = txtFieldDataType.SelectedIndex
        xFieldDefinition.Field_Values = Me.GenerateListItems
        xFieldDefinition.Field_Name = txtFieldName.Text
        xFieldDefinition.Field_IsUserDefined = True

        xFieldDefinition.Field_Properties = Me.FieldEditorControl.CurrentFieldDefinitionProperties

        Dim xResult As Boolean

        ' To set the default policies for this user-defined field, we need to add the extra
        ' information of what the default policies actually are.

        For Each xFieldInfo As FieldInfo In GetType(FieldQueryPolicy).GetFields()
            ' Reflection walks FieldQueryPolicy's public static fields, and IsLiteral keeps only
            ' its constant members. Every member except None is then enabled on both the query
            ' policy and the current policy.
            If xFieldInfo.IsLiteral AndAlso Not xFieldInfo.GetValue(Nothing) = FieldQueryPolicy.None Then
                xFieldDefinition.Field_DefinitionQueryPolicy.IsPolicy(xFieldInfo.GetValue(Nothing)) = True
                xFieldDefinition.Field_DefinitionCurrentPolicy.IsPolicy(xFieldInfo.GetValue(Nothing)) = True
            End If
        Next

        Select Case Me.CurrentMode
            Case TheCurrentMode.Add
                xFieldDefinition.Field_ObjectType = Me.ConvertListToObjectType

                ' The new field's object type comes from the list selection through
                ' ConvertListToObjectType.
                xResult = FendeTix.DranoTro.Components.FieldManagement.Field_Add(xFieldDefinition)

            Case TheCurrentMode.Edit
                xFieldDefinition.Field_ObjectType = Me.CurrentFieldDefinition.Field_ObjectType

                ' The update is keyed by the old reference name, so a renamed field still finds
                ' its stored record.
                xResult = FendeTix.DranoTro.Components.FieldManagement.Field_Update(Me.CurrentFieldDefinition.Field_ReferenceName, xFieldDefinition, False)

        End Select

        ' On failure the dialog stays open so the user can change the name and retry; both modes
        ' show the same message.
        If xResult = True Then
            ' Assigning through the property runs the setter, which refills the controls from the
            ' saved definition.
            Me.CurrentFieldDefinition = xFieldDefinition
            Me.DialogResult = DialogResult.OK
        Else
            MessageBox.Show("Unable to add the specified field.  Please try modifying the field name.", Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End If

        ' Reached on both success and failure, so the wait cursor is always cleared.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub txtFieldDataType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFieldDataType.SelectedIndexChanged
        ' Compares the displayed text; "List" grows the form to 500 to show the list-item
        ' controls, and any other type shrinks it to 260.
        If txtFieldDataType.Text = "List" Then
            Me.Height = 500
        Else
            Me.Height = 260
        End If
    End Sub

    Private Sub txtListItem_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtListItem.Enter
        ' While typing a list item, Enter adds the item instead of triggering OK. AcceptButton is
        ' not set back when the box loses focus.
        Me.AcceptButton = btnListItemAdd
    End Sub

    Private Sub btnListItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListItemAdd.Click
        ' There is no check on the text, so blank and repeated entries are both added.
        lstListItems.Items.Add(txtListItem.Text)
        txtListItem.Text = ""
        txtListItem.Select()
    End Sub

    Private Sub lstListItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstListItems.SelectedIndexChanged
        ' Removal is allowed only when exactly one item is selected.
        If lstListItems.SelectedItems.Count = 1 Then
            btnListItemRemove.Enabled = True
        Else
            btnListItemRemove.Enabled = False
        End If
    End Sub

    Private Sub btnListItemRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListItemRemove.Click
        ' The count is checked again so the click does nothing unless exactly one item is
        ' selected.
        If lstListItems.SelectedItems.Count = 1 Then
            lstListItems.Items.Remove(lstListItems.SelectedItems.Item(0))
        End If
    End Sub

    Private Sub btnListItemRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListItemRemoveAll.Click
        lstListItems.Items.Clear()
    End Sub

#End Region

End Class
