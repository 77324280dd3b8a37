''' <summary>
''' A user control that shows one field's name beside two checkboxes, each tied to a property name
''' string that is either present in or absent from the field definition's Field_Properties list.
''' Assigning a property name loads the matching checkbox from that list. Toggling either checkbox
''' writes both states back, persists the definition through Field_Update and raises
''' OnFieldCheckChanged. CurrentFieldDefinition must be assigned before either property name, and
''' IsLoading should be True while loading so that changes made in code are not saved.
''' </summary>
Public Class FieldEditingItem
    Inherits System.Windows.Forms.UserControl
    Private varCurrentFieldDefinition As DranoTro.Components.Fields.FieldDefinition
    Private varCurrentPageCustomizationPropertyCheck1 As String
    Private varCurrentPageCustomizationPropertyCheck2 As String
    Public Event OnFieldCheckChanged()
    ''' <summary>
    ''' Prevents odd behaviour and bugs when initially loading checkbox values from the database
    ''' </summary>
    ''' <remarks></remarks>
    Public IsLoading As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property CurrentFieldDefinition() As DranoTro.Components.Fields.FieldDefinition
        Get
            Return varCurrentFieldDefinition
        End Get
        Set(ByVal id As DranoTro.Components.Fields.FieldDefinition)
            varCurrentFieldDefinition = id
            SetDefinition(id)
        End Set
    End Property

    Public Property CurrentPageCustomizationPropertyCheck1() As String
        Get
            Return varCurrentPageCustomizationPropertyCheck1
        End Get
        Set(ByVal id As String)
            varCurrentPageCustomizationPropertyCheck1 = id
            ' When the first checkbox stands for search-result or history visibility, the second
            ' checkbox is hidden, and it stays hidden even if another name is assigned later.
            If id = "VisibleInSearchResults" Or id = "VisibleInHistory" Then
                chk2.Visible = False
            End If
            ' Reads CurrentFieldDefinition at once, so the definition must already be set, or this
            ' throws.
            GetPropertySettings()
        End Set
    End Property

    Public Property CurrentPageCustomizationPropertyCheck2() As String
        Get
            Return varCurrentPageCustomizationPropertyCheck2
        End Get
        Set(ByVal id As String)
            varCurrentPageCustomizationPropertyCheck2 = id
            GetPropertySettings()
        End Set
    End Property
    ''' <summary>
    ''' Syncs both checkboxes every time, even when only one changed. The Contains checks keep the
    ''' list free of duplicates and avoid removing a name that is absent. For example, if chk1 is
    ''' unchecked and "VisibleInHistory" is in the list, that name is removed.
    ''' </summary>
    Public Sub SavePropertySettings()
        Me.Cursor = Cursors.AppStarting
        If chk1.Checked Then
            If CurrentFieldDefinition.Field_Properties.Contains( _
                CurrentPageCustomizationPropertyCheck1) = False Then
                CurrentFieldDefinition.Field_Properties.Add( _
                CurrentPageCustomizationPropertyCheck1)
            End If
        Else
            If CurrentFieldDefinition.Field_Properties.Contains( _
                CurrentPageCustomizationPropertyCheck1) Then
                CurrentFieldDefinition.Field_Properties.Remove( _
                CurrentPageCustomizationPropertyCheck1)
            End If
        End If
        If chk2.Checked Then
            If CurrentFieldDefinition.Field_Properties.Contains( _
                CurrentPageCustomizationPropertyCheck2) = False Then
                CurrentFieldDefinition.Field_Properties.Add( _
                CurrentPageCustomizationPropertyCheck2)
            End If
        Else
            If CurrentFieldDefinition.Field_Properties.Contains( _
                CurrentPageCustomizationPropertyCheck2) Then
                CurrentFieldDefinition.Field_Properties.Remove( _
                CurrentPageCustomizationPropertyCheck2)
            End If
        End If
        ' Persists the whole definition, keyed by its reference name, after both property names
        ' are reconciled.
        DranoTro.Components.FieldManagement.Field_Update( _
            CurrentFieldDefinition.Field_ReferenceName, _
            CurrentFieldDefinition, False)
        Me.Cursor = Cursors.Default
    End Sub
    Public Sub GetPropertySettings()
        ' Setting Checked raises CheckedChanged only when the value actually changes. That handler
        ' saves unless IsLoading is True.
        chk2.Checked = CurrentFieldDefinition.Field_Properties.Contains( _
            CurrentPageCustomizationPropertyCheck2)
        chk1.Checked = CurrentFieldDefinition.Field_Properties.Contains( _
            CurrentPageCustomizationPropertyCheck1)

    End Sub
    Public Sub SetDefinition(ByVal Definition As DranoTro.Components.Fields.FieldDefinition)
        lblFieldName.Text = Definition.Field_Name
    End Sub

    Private Sub chk1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1.CheckedChanged
        ' The second option is editable only while the first is checked, including when the first
        ' is checked during loading.
        chk2.Enabled = chk1.Checked
        If IsLoading = False Then
            SavePropertySettings()
            RaiseEvent OnFieldCheckChanged()


        End If
    End Sub

    Private Sub chk2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk2.CheckedChanged
        If IsLoading = False Then
            SavePropertySettings()
            RaiseEvent OnFieldCheckChanged()
        End If
    End Sub
End Class
