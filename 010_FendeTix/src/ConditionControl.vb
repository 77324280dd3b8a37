Public Class ConditionControl
    Inherits System.Windows.Forms.UserControl

    Private varConditionObjectType As TheObjectType = TheObjectType.WorkOrder
    Private varConditionFieldDefinitions As FendeTix.DranoTro.Components.Fields.FieldDefinitionCollection 'We need to populate this so we can get datatypes associated.
    Private varSelectedFieldDefinition As FendeTix.DranoTro.Components.Fields.FieldDefinition

    Private varEnableAdd As Boolean = True
    Private varEnableRemove As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Property EnableRemove() As Boolean
        Get
            ' This reads the button's own state, not varEnableRemove.
            Return Me.btnRemove.Enabled

        End Get
        Set(ByVal Value As Boolean)
            Dim MadeTrue As Boolean = True
            btnRemove.Enabled = Value
            If Value = False Then
                ' The hidden imgRemove keeps the original image, so the button can get a greyed
                ' copy and still go back to the full image later.
                btnRemove.Image = dtFunctions.GenerateDisabledImage(Me.imgRemove.Image)
            ElseIf Value = MadeTrue Then
                Me.btnRemove.Image = Me.imgRemove.Image
            End If
        End Set


    End Property

#Region "Event Delcarations"
    ''' <summary>
    ''' Event raised when a Field is looked up...
    ''' </summary>
    ''' <param name="ObjectType">The objecttype of the field being looked up</param>
    ''' <param name="TargetField">The currently focused control on the Form. 
    ''' This allows us to manipulate that control programatically after the related record is identified inside the LookupWindow.</param>
    ''' <remarks>This event needs to be passed on to our host Control or Form implementing this component.
    ''' On that Control or Form we need to handle this event and present the Lookup.</remarks>


#End Region

    Public Event EventOnShowLookUpWindow(ByVal ObjectType As TheObjectType, ByVal TargetField As FieldControl)

    Public Event OnConditionAdd()
    Public Event OnConditionRemove(ByVal ConditionControl As ConditionControl)

    ''' <summary>
    ''' ObjectType the selection criteria will be applied against.
    ''' </summary>
    Public Property ConditionObjectType() As TheObjectType
        Get
            Return varConditionObjectType
        End Get
        Set(ByVal Value As TheObjectType)
            varConditionObjectType = Value
            ' Each change reloads the field list from the cache and drops the current field
            ' choice. This is skipped in the designer.
            If Me.DesignMode = False Then
                RenderInterface()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Collection of possible conditions...
    ''' </summary>
    Public Property ConditionFieldDefinitions() As FendeTix.DranoTro.Components.Fields.FieldDefinitionCollection
        Get
            Return varConditionFieldDefinitions
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.Fields.FieldDefinitionCollection)
            varConditionFieldDefinitions = Value
        End Set
    End Property

    ''' <summary>
    ''' Distinctly the condition encompassed by this control
    ''' </summary>
    Public Property Condition() As FendeTix.DranoTro.Components.RuleCondition
        Get
            ' Each read builds a new RuleCondition from the current selections. Nothing is cached.
            Return GenerateCondition()
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.RuleCondition)
            ' Nothing is ignored, and the row keeps what it shows.
            If Value Is Nothing = False Then
                RenderInterface(Value)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Field that has been selected in our parent region and associated controls
    ''' </summary>
    Public Property SelectedFieldDefinition() As FendeTix.DranoTro.Components.Fields.FieldDefinition
        Get
            Return varSelectedFieldDefinition
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.Fields.FieldDefinition)
            varSelectedFieldDefinition = Value
        End Set
    End Property

    ''' <summary>
    ''' Initial render when control is empty...
    ''' </summary>
    Public Sub RenderInterface()
        If Me.DesignMode = False Then
            ' Clearing first stops names from being listed twice when this runs more than once,
            ' for example on each ConditionObjectType change.
            lstFields.Items.Clear()
            'Populate lstFields
            ConditionFieldDefinitions = FendeTix.DranoTro.Components.FieldManagement.CachedObjects(ConditionObjectType)
            For Each field As FendeTix.DranoTro.Components.Fields.FieldDefinition In ConditionFieldDefinitions
                lstFields.Items.Add(field.Field_Name)
            Next
        End If
    End Sub

    Public Sub RenderInterface(ByVal FieldName As String)
        ' This relies on lstFields listing names in the same order as ConditionFieldDefinitions,
        ' which RenderInterface() sets up by filling both from one loop.
        SelectedFieldDefinition = ConditionFieldDefinitions.Item(CInt(lstFields.Items.IndexOf(FieldName)))

        If Not SelectedFieldDefinition Is Nothing Then
            ' The field definition goes to FieldControl before the operator is selected, because
            ' selecting it fires lstOperator_SelectedIndexChanged, which sets
            ' FieldControl.CurrentOperator.
            FieldControl.CurrentFieldDefinition = SelectedFieldDefinition
            lstOperator.Items.Clear()
            'Populate lstOperators
            Dim Operators() As String = DranoTro.Components.RuleCondition.GetSupportedOperators(SelectedFieldDefinition.Field_DataType)
            For Each strOperator As String In Operators
                lstOperator.Items.Add(strOperator)
            Next
            ' This needs at least one supported operator for the data type. With none, setting
            ' index 0 throws.
            lstOperator.SelectedIndex = 0
        End If
    End Sub

    Public Sub RenderInterface(ByVal Condition As FendeTix.DranoTro.Components.RuleCondition)
        If Condition Is Nothing = False Then
            ' Setting the field first fires lstFields_SelectedIndexChanged, which refills
            ' lstOperator. The operator can only be chosen after that.
            lstFields.SelectedIndex = lstFields.Items.IndexOf(Condition.ConditionFieldDefinition.Field_Name)
            lstOperator.SelectedItem = Condition.FormatOperator()
            FieldControl.CurrentControlValue = Condition.ConditionValue
        End If
    End Sub

    ''' <summary>
    ''' A field must have been chosen first. SelectedFieldDefinition is read with no check for
    ''' Nothing.
    ''' </summary>
    Public Function GenerateCondition()
        'Generate new Condition Scriptlet based on current values in the interface...
        Dim newCondition As New DranoTro.Components.RuleCondition
        newCondition.ConditionFieldDefinition = New FendeTix.DranoTro.Components.Fields.FieldDefinition
        newCondition.ConditionFieldDefinition.Field_ReferenceName = SelectedFieldDefinition.Field_ReferenceName
        newCondition.ConditionFieldDefinition.Field_Name = SelectedFieldDefinition.Field_Name
        newCondition.ConditionFieldDefinition.Field_DataType = SelectedFieldDefinition.Field_DataType
        newCondition.ConditionFieldDefinition.Field_ObjectType = SelectedFieldDefinition.Field_ObjectType
        newCondition.ConditionFieldDefinition = SelectedFieldDefinition


        'Need to capture data from FieldControl
        newCondition.ConditionValue = CStr(FieldControl.CurrentControlValue)

        newCondition.ConditionOperator = newCondition.FormatOperandFromString(CStr(lstOperator.SelectedItem))
        Return newCondition

    End Function

    Private Sub ConditionControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub lstFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFields.SelectedIndexChanged
        If lstFields.SelectedIndex >= 0 Then
            RenderInterface(lstFields.SelectedItem)
        End If
    End Sub

    Private Sub FieldControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldControl.Load

    End Sub

    Private Sub FieldControl_OnShowLookUpWindow(ByVal ObjectType As TheObjectType, ByVal TargetField As FendeTix.FieldControl) Handles FieldControl.OnLookupFieldInvoked
        'Intercept event and reraise...
        RaiseEvent EventOnShowLookUpWindow(ObjectType, TargetField)
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Passes this row so the host knows which one to drop.
        RaiseEvent OnConditionRemove(Me)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        RaiseEvent OnConditionAdd()
    End Sub

    Private Sub lstOperator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOperator.SelectedIndexChanged
        ' Reading Condition here runs GenerateCondition, so this handler needs
        ' SelectedFieldDefinition to be set already. RenderInterface(FieldName) sets it before it
        ' selects the first operator.
        FieldControl.CurrentOperator = Condition.FormatOperandFromString(CStr(lstOperator.SelectedItem))
    End Sub
End Class
