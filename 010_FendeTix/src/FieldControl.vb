' A WinForms user control that edits one value described by a FieldDefinition. Assigning
' CurrentFieldDefinition calls RenderControl, which replaces the editor inside pnlControl with a
' ComboBox, TextBox or DraderelBoxCollection chosen by the field's data type.
' RenderControlInterface then lays out the labels, panel and browse button. Values enter through
' SetValue, whether from callers, lookup results via SetValueFromLookupForm or the date popup via
' DialogResultOK, and leave through GetValue; both branch on the editor's runtime type. Editor
' changes surface as OnFieldUpdateMade, while the browse button raises the Shared
' OnLookupFieldInvoked or opens a date popup.
Imports FendeTix.DranoTro.Components.Fields

Public Class FieldControl

#Region " Constructors "
  ''' <summary>
  ''' InitializeComponent has to run before CurrentFieldDefinition is assigned, because the setter
  ''' calls RenderControl, which uses the designer labels, panel and browse button.
  ''' </summary>
  Public Sub New(ByVal FieldDefinition As FendeTix.DranoTro.Components.Fields.FieldDefinition)
    InitializeComponent()
    CurrentFieldDefinition = FieldDefinition
  End Sub

  ''' <summary>
  ''' No editor is built here, so CurrentControl stays the placeholder Control and SetValue and
  ''' GetValue match none of their branches until CurrentFieldDefinition is assigned.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub
#End Region

#Region " OnFieldUpdate Event "
  Public Event OnFieldUpdateMade()
  ''' <summary>
  ''' Me_Disposed passes these two delegates to RemoveHandler, so a subscriber must store the same
  ''' delegate it attached here for it to be detached on disposal.
  ''' </summary>
  Public OnLookUpFieldRemoveHandle As OnLookupFieldInvokedEventHandler
  Public OnFieldUpdateMadeRemoveHandle As OnFieldUpdateMadeEventHandler
#End Region

#Region " OnLookupFieldInvoked Event "
  ''' <summary>
  ''' Because the event is Shared, every instance raises through one event and a single subscriber
  ''' hears lookups from all of them; TargetField tells it which control to fill, for example with
  ''' SetValueFromLookupForm.
  ''' </summary>
  Public Shared Event OnLookupFieldInvoked(ByVal ObjectType As TheObjectType, ByVal TargetField As FieldControl)
#End Region

#Region " Date Lookup Window "
  ''' <summary>
  ''' One popup per control, reused across openings; OnHandleCreated binds it to the parent form's
  ''' handle.
  ''' </summary>
  Private WithEvents DateSearchPopup As New FendeTix.Components.DraderelPopupWindow
  ''' <summary>
  ''' The date forms are created lazily in ShowPopup and set to Nothing when the popup closes or is
  ''' cancelled, so each opening gets a fresh form.
  ''' </summary>
  Dim WithEvents DateSearchFormAutomation As frmConfigDateAutomationAction
  Dim WithEvents DateSearchFormNormal As frmConfigDate
#End Region

#Region " Declarations"
  ''' <summary>
  ''' The overloads let AddressOf UpdateMade attach to events with different signatures; each one
  ''' only raises OnFieldUpdateMade.
  ''' </summary>
  Public Overloads Sub UpdateMade(ByVal sender As FendeTix.DraderelBoxSubItem)
    RaiseEvent OnFieldUpdateMade()
  End Sub
  Public Overloads Sub UpdateMade()
    RaiseEvent OnFieldUpdateMade()
  End Sub
#End Region

#Region " Lookup Form "
  ''' <summary>
  ''' Each selected item overwrites the previous one through SetValue, so with several selections
  ''' the field keeps the last, and OnFieldUpdateMade fires once per item. An exception stops the
  ''' remaining items and is not passed on to the caller.
  ''' </summary>
  Public Sub SetValueFromLookupForm(ByVal SelectedLookupCollection() As Object, ByVal ObjectType As TheObjectType)
    Try
      For Each Obj As Object In SelectedLookupCollection
        Dim ReturnValue As String
        ' Only the immediate base type is compared, so a class deriving from ObjectParent through
        ' an intermediate class falls to the CStr branch.
        If Obj.GetType.BaseType Is GetType(FendeTix.DranoTro.Components.ObjectParent) Then
          'this is an object of our components...lets verify the type 
          Dim IdentifierValue As Integer = 0
          Select Case ObjectType
            Case TheObjectType.Asset
              ReturnValue = CType(Obj, FendeTix.DranoTro.Components.Asset).Asset_Name
              IdentifierValue = CType(Obj, FendeTix.DranoTro.Components.Asset).Identifier
            Case TheObjectType.Company
              ReturnValue = CType(Obj, FendeTix.DranoTro.Components.Company).Company_Name
            Case TheObjectType.Department
              ' Department and Location are converted with CStr rather than read from a name
              ' property.
              ReturnValue = CStr(Obj)
            Case TheObjectType.Location
              ReturnValue = CStr(Obj)
            Case TheObjectType.Product
              ReturnValue = CType(Obj, FendeTix.DranoTro.Components.Product).Product_Name
            Case TheObjectType.User
              ReturnValue = CType(Obj, FendeTix.DranoTro.Components.User).User_Name
            Case TheObjectType.Vendor, TheObjectType.KnowledgeBaseCategory, TheObjectType.KnowledgeBase, TheObjectType.UserDefinedField, TheObjectType.Technician _
              , TheObjectType.Customer, TheObjectType.Administrator, TheObjectType.Staff

          End Select
        Else
          ReturnValue = CStr(Obj)
        End If
        SetValue(ReturnValue)
        RaiseEvent OnFieldUpdateMade()
      Next
    Catch ex As Exception

    End Try

  End Sub
#End Region

#Region " Render Control "
  ''' <summary>
  ''' With a Nothing definition the existing editor is kept and only the layout is recomputed.
  ''' </summary>
  Public Sub RenderControl(ByVal FieldDefinition As FendeTix.DranoTro.Components.Fields.FieldDefinition)
    If Not FieldDefinition Is Nothing Then
      ' Both labels get the name; ShowLabelOnSide decides which of the two is visible.
      Me.lblFieldName.Text = FieldDefinition.Field_Name
      Me.lblFieldName2.Text = FieldDefinition.Field_Name
      If Not CurrentControl Is Nothing Then
        ' The old control is removed from the panel and disposed.
        Me.pnlControl.Controls.Remove(Me.CurrentControl)
        Me.CurrentControl.Dispose()
      End If

      ' The lookup data types must match GetObjectTypeFromDataType and
      ' btnBrowseObject_Click; change all three together.
      Select Case FieldDefinition.Field_DataType
        Case FieldDataType.List
          CurrentControl = New ComboBox
          If Not FieldDefinition.Field_Values Is Nothing Then
            CType(CurrentControl, ComboBox).Items.AddRange(FieldDefinition.Field_Values.ToArray(GetType(String)))
          End If
          ' The priority field is limited to its listed values even when ModifiableDropDown is
          ' True.
          If FieldDefinition.Field_ReferenceName = "Work_Order_Priority" Then
            CType(CurrentControl, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
          End If

          ' Both events are wired, so a single selection can raise OnFieldUpdateMade more than
          ' once; listeners must tolerate repeated notices for one change.
          AddHandler CurrentControl.TextChanged, AddressOf UpdateMade
          AddHandler CType(CurrentControl, ComboBox).SelectedIndexChanged, AddressOf UpdateMade
          Me.btnBrowseObject.Visible = False
        Case FieldDataType.Boolean
          CurrentControl = New ComboBox
          ' The False/True choices are added only when Field_Values is not Nothing; otherwise the
          ' combo starts empty in the default editable style.
          If Not FieldDefinition.Field_Values Is Nothing Then
            CType(CurrentControl, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
            CType(CurrentControl, ComboBox).Items.AddRange(New String() {"False", "True"})
            ' For this field the colour names follow False and True in the list, so the combo
            ' offers nine choices.
            If FieldDefinition.Field_ReferenceName = "Work_Order_Bold" Then
              CType(CurrentControl, ComboBox).Items.AddRange(New String() {"Red", "Green", "Blue", "Purple", "Yellow", "Pink", "Gray"})
            End If

          End If
          AddHandler CurrentControl.TextChanged, AddressOf UpdateMade
          AddHandler CType(CurrentControl, ComboBox).SelectedIndexChanged, AddressOf UpdateMade
          Me.btnBrowseObject.Visible = False
        Case FieldDataType.UserLookup
          ' Lookup types hold their value as items rather than text; their item events are wired
          ' after the Select block.
          CurrentControl = New DraderelBoxCollection
          Me.btnBrowseObject.Visible = True
        Case FieldDataType.AssetLookup
          CurrentControl = New DraderelBoxCollection
          Me.btnBrowseObject.Visible = True
        Case FieldDataType.KnowledgeBaseLookup
          CurrentControl = New DraderelBoxCollection
          Me.btnBrowseObject.Visible = True
        Case FieldDataType.CompanyLookup
          CurrentControl = New DraderelBoxCollection
          Me.btnBrowseObject.Visible = True
        Case FieldDataType.FolderLookup
          CurrentControl = New DraderelBoxCollection
          Me.btnBrowseObject.Visible = True
        ' DateTime opens the date popup from the browse button. No TextChanged handler is attached,
        ' so edits here raise no OnFieldUpdateMade.
        Case FieldDataType.DateTime
          CurrentControl = New TextBox
          Me.btnBrowseObject.Visible = True
        Case Else
          ' Every other data type falls back to a plain TextBox that reports each keystroke.
          CurrentControl = New TextBox
          AddHandler CurrentControl.TextChanged, AddressOf UpdateMade
          Me.btnBrowseObject.Visible = False

      End Select
      ' When ModifiableDropDown is False, every combo is forced to DropDownList. When it is True,
      ' List combos stay editable unless they are the priority field.
      If TypeOf CurrentControl Is ComboBox Then
        If Not Me.ModifiableDropDown Then
          CType(CurrentControl, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
        End If
      ElseIf TypeOf CurrentControl Is FendeTix.DraderelBoxCollection Then
        AddHandler CType(CurrentControl, DraderelBoxCollection).OnItemAdded, AddressOf UpdateMade
        AddHandler CType(CurrentControl, DraderelBoxCollection).OnItemEdited, AddressOf UpdateMade
        AddHandler CType(CurrentControl, DraderelBoxCollection).OnItemRemoved, AddressOf UpdateMade
      End If
      ' The editor fills pnlControl, so the panel width set in RenderControlInterface decides the
      ' editor's width.
      CurrentControl.Dock = DockStyle.Fill
      Me.pnlControl.Controls.Add(Me.CurrentControl)
    End If
    RenderControlInterface()
  End Sub
  ''' <summary>
  ''' In labelled mode the panel's left edge follows the side label; otherwise the panel is centred
  ''' vertically and the browse button is pinned to the right edge. Both modes then stretch the
  ''' panel to the button's position.
  ''' </summary>
  Public Sub RenderControlInterface()
    If Me.ShowLabel = True Then
      If Me.lblFieldName.Visible = False Then
        ' With the side label hidden the panel starts near the edge on a 45-pixel-high control;
        ' otherwise it starts at 150, after a 145-wide label, on a 30-pixel row.
        Me.pnlControl.Left = 14
        Me.Height = 45
      Else
        Me.pnlControl.Left = 150
        Me.lblFieldName.Width = 145
        Me.Height = 30
      End If
      If Me.btnBrowseObject.Visible = False Then
        ' The panel's right edge is moved to the button's right edge. Example: Width 400 with the
        ' panel at Left 150 and Width 100 gives a gap of 150; a button gap of 10 adds 140, giving
        ' width 240 and a right edge at 390. With the button visible, 25 more is kept free: width
        ' 215, right edge 365.
        Me.pnlControl.Width += GetObjectRight(Me.pnlControl) - GetObjectRight(Me.btnBrowseObject)
      Else
        Me.pnlControl.Width += GetObjectRight(Me.pnlControl) - (GetObjectRight(Me.btnBrowseObject) + 25)
      End If
    Else
      Me.lblFieldName.Visible = False
      Me.lblFieldName2.Visible = False
      Me.pnlControl.Left = 5
      ' For example, a Height of 30 and a panel Height of 20 give Top 5.
      Me.pnlControl.Top = CInt((Me.Height / 2) - (Me.pnlControl.Height / 2))
      Me.btnBrowseObject.Top = Me.pnlControl.Top
      Me.btnBrowseObject.Left = Me.Width - Me.btnBrowseObject.Width
      If Me.btnBrowseObject.Visible = False Then
        Me.pnlControl.Width += GetObjectRight(Me.pnlControl) - GetObjectRight(Me.btnBrowseObject)
      Else
        Me.pnlControl.Width += GetObjectRight(Me.pnlControl) - (GetObjectRight(Me.btnBrowseObject) + 25)
      End If
    End If
  End Sub
  ''' <summary>
  ''' This is the distance from the control's right edge to this control's right edge. It uses Left,
  ''' so it only holds for controls placed directly in this one.
  ''' </summary>
  Public Function GetObjectRight(ByVal Control As Control) As Integer
    Return Me.Width - (Control.Left + Control.Width)
  End Function
  Public Overloads Sub UpdateMade(ByVal sender As Object, ByVal e As EventArgs)
    RaiseEvent OnFieldUpdateMade()
  End Sub

#End Region

#Region " Control Properties "
  ''' <summary>
  ''' EqualTo is the default. ShowPopup formats it into the normal date form's checkbox caption.
  ''' </summary>
  Private varCurrentOperator As FendeTix.DranoTro.Components.RuleCondition.ConditionOperatorType = FendeTix.DranoTro.Components.RuleCondition.ConditionOperatorType.EqualTo
  Public Property CurrentOperator() As FendeTix.DranoTro.Components.RuleCondition.ConditionOperatorType
    Get
      Return varCurrentOperator
    End Get
    Set(ByVal value As FendeTix.DranoTro.Components.RuleCondition.ConditionOperatorType)
      varCurrentOperator = value
    End Set
  End Property

  Private varModifiableDropDown As Boolean = True
  Public Property ModifiableDropDown() As Boolean
    Get
      Return varModifiableDropDown
    End Get
    Set(ByVal value As Boolean)
      varModifiableDropDown = value
    End Set
  End Property

  ''' <summary>
  ''' The current FieldDefinition for our Custom Control
  ''' </summary>
  Public Overridable Property CurrentFieldDefinition() As FendeTix.DranoTro.Components.Fields.FieldDefinition
    Get
      Return varCurrentFieldDefinition
    End Get
    Set(ByVal value As FendeTix.DranoTro.Components.Fields.FieldDefinition)
      ' Every assignment rebuilds the editor, discarding the old one together with its value, so
      ' set the definition before setting a value.
      varCurrentFieldDefinition = value
      RenderControl(value)
    End Set
  End Property
  Private varCurrentFieldDefinition As FendeTix.DranoTro.Components.Fields.FieldDefinition

  ''' <summary>
  ''' The current Field which represents our CurrentFieldDefinition
  ''' </summary>
  Private varCurrentField As New FendeTix.DranoTro.Components.Fields.Field
  ''' <summary>
  ''' This placeholder is never added to the panel; RenderControl disposes it the first time it
  ''' builds a real editor.
  ''' </summary>
  Private varCurrentControl As New System.Windows.Forms.Control
  Private varShowLabel As Boolean = True
  Public Property ShowLabel() As Boolean
    Get
      Return Me.varShowLabel
    End Get
    Set(ByVal value As Boolean)
      varShowLabel = value
    End Set
  End Property
  Private varShowRelatedCommands As Boolean = False
  Public Property ShowRelatedCommands() As Boolean
    Get
      Return varShowRelatedCommands
    End Get
    Set(ByVal value As Boolean)
      varShowRelatedCommands = value
    End Set
  End Property
  ''' <summary>
  ''' This chooses which date form ShowPopup opens: frmConfigDate when False,
  ''' frmConfigDateAutomationAction when True.
  ''' </summary>
  Private varShowAutomationDateLookupWindow As Boolean = False
  Public Property ShowAutomationDateLookupWindow() As Boolean
    Get
      Return varShowAutomationDateLookupWindow
    End Get
    Set(ByVal value As Boolean)
      varShowAutomationDateLookupWindow = value
    End Set
  End Property
  Public Overridable Property CurrentControlValue() As Object
    Get
      Return GetValue()
    End Get
    Set(ByVal value As Object)
      SetValue(value)
    End Set
  End Property
  ''' <summary>
  ''' The setter only stores the control. It neither adds it to pnlControl nor wires change events,
  ''' which is what RenderControl does.
  ''' </summary>
  Public Overridable Property CurrentControl() As Control
    Get
      Return varCurrentControl
    End Get
    Set(ByVal value As Control)
      varCurrentControl = value
    End Set
  End Property

  ''' <summary>
  ''' The two labels always have opposite visibility; the getter reports the side label, which
  ''' RenderControlInterface also reads.
  ''' </summary>
  Public Property ShowLabelOnSide() As Boolean
    Get
      Return Me.lblFieldName.Visible
    End Get
    Set(ByVal value As Boolean)
      Me.lblFieldName.Visible = value
      Me.lblFieldName2.Visible = Not value
    End Set
  End Property
#End Region

#Region " SetValue "
  ''' <summary>
  ''' Sets the secondary value of the field
  ''' </summary>
  ''' <param name="Value">The value to set</param>
  Public Function SetValue(ByVal Value As Object)
    ' Declared without a return type, so it returns Object, and Nothing since no value is
    ' returned.
    If TypeOf Me.CurrentControl Is TextBox Then
      Me.CurrentControl.Text = CStr(Value)
    ElseIf TypeOf Me.CurrentControl Is ComboBox Then
      If TypeOf Value Is String Then
        With CType(Me.CurrentControl, ComboBox)
          ' A string already in the list is selected; an unknown string is typed in only for an
          ' editable combo and is otherwise ignored. Non-string values leave the combo unchanged.
          If .Items.IndexOf(Value) > -1 Then
            .SelectedItem = Value
          ElseIf .DropDownStyle = ComboBoxStyle.DropDown Then
            .Text = CStr(Value)
          End If
        End With
      End If
    ElseIf TypeOf Me.CurrentControl Is DraderelBoxCollection Then
      With CType(Me.CurrentControl, DraderelBoxCollection)
        ' The item image comes from the lookup's object type; non-lookup types, which map to
        ' Other, keep the current image.
        Dim MyObjectType As TheObjectType = Me.GetObjectTypeFromDataType
        If Not MyObjectType = TheObjectType.Other Then
          .ItemImage = Me.ImageContainerDranoTro.GetImageFromObjectType(MyObjectType, TheWorkOrderPriority.Medium)
        End If
        ' At most one item is kept, so a lookup field holds a single value, and an empty string
        ' clears it.
        .Items.Clear()
        If Not Value = "" Then
          .Items.Add(New FendeTix.DraderelBoxSubItem(CStr(Value)))
        End If
        .Reset()
      End With
    End If
  End Function

  ''' <summary>
  ''' Gets the secondary value of the field
  ''' </summary>
  Public Function GetValue()
    ' Returns the combo's Text rather than SelectedItem, so typed text counts. A lookup returns
    ' its first item's text, or Nothing when it has no items.
    If TypeOf Me.CurrentControl Is TextBox Then
      Return Me.CurrentControl.Text
    ElseIf TypeOf Me.CurrentControl Is ComboBox Then
      Return Me.CurrentControl.Text
    ElseIf TypeOf Me.CurrentControl Is DraderelBoxCollection Then
      If CType(Me.CurrentControl, DraderelBoxCollection).Items.Count > 0 Then
        Return CType(CType(Me.CurrentControl, DraderelBoxCollection).Items(0), FendeTix.DraderelBoxSubItem).ItemText
      End If
    End If
  End Function
  ''' <summary>
  ''' Sets the value of the field with the given variable 
  ''' </summary>
  ''' <param name="Variable">Variable to set</param>
  Public Sub SetValueFromVariable(ByVal Variable As String)
    SetValue(Variable)
  End Sub

#End Region

#Region " Determine Object Type "
  ''' <summary>
  ''' Needs CurrentFieldDefinition to be set. DateTime and all non-lookup types map to Other.
  ''' </summary>
  Public Function GetObjectTypeFromDataType() As TheObjectType
    Select Case Me.CurrentFieldDefinition.Field_DataType
      Case FieldDataType.UserLookup
        Return TheObjectType.User
      Case FieldDataType.CompanyLookup
        Return TheObjectType.Company
      Case FieldDataType.AssetLookup
        Return TheObjectType.Asset
      Case FieldDataType.KnowledgeBaseLookup
        Return TheObjectType.KnowledgeBase
      Case FieldDataType.FolderLookup
        Return TheObjectType.Folder
    End Select
    Return TheObjectType.Other
  End Function


#End Region

#Region " Date Selector Menu "
  ''' <summary>
  ''' The picker is seeded with the current text, and the field changes only when ReturnDate differs
  ''' from Nothing, the default for its type.
  ''' </summary>
  Private Sub mnuSelectDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectDate.Click
    Cursor.Current = Cursors.WaitCursor
    Dim SelectDate As New DatePickerDialog
    If Me.CurrentControl.Text.Trim.Length <> 0 Then
      SelectDate.SetDate(Me.CurrentControl.Text)
    End If

    SelectDate.ShowDialog()
    If SelectDate.ReturnDate = Nothing Then

    Else
      CurrentControl.Text = SelectDate.ReturnDate
    End If
    SelectDate.Dispose()
    Cursor.Current = Cursors.Default
  End Sub

  Private Sub mnuSelectCurrentDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectCurrentDate.Click
    ' CStr formats the current date and time in the current culture's general format.
    Me.CurrentControl.Text = CStr(Now())
  End Sub

  Private Sub mnuClearDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClearDate.Click
    Me.CurrentControl.Text = ""
  End Sub
#End Region

#Region " Layout Handlers "

  ''' <summary>
  ''' Layout is recomputed on load, resize and move because the panel width and positions depend on
  ''' the control's current size.
  ''' </summary>
  Private Sub FieldControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    RenderControlInterface()
  End Sub

  Private Sub FieldControl_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
    RenderControlInterface()
  End Sub

  Private Sub FieldControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    RenderControlInterface()
  End Sub
#End Region

#Region "  Lookup Control Click "
  ''' <summary>
  ''' Lookup types pass the button as sender to nothing; only DateTime uses it, and other data types
  ''' do nothing here.
  ''' </summary>
  Private Sub btnBrowseObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseObject.Click
    Select Case Me.CurrentFieldDefinition.Field_DataType
      Case FieldDataType.UserLookup
        RaiseEvent OnLookupFieldInvoked(TheObjectType.User, Me)

      Case FieldDataType.AssetLookup
        RaiseEvent OnLookupFieldInvoked(TheObjectType.Asset, Me)

      Case FieldDataType.KnowledgeBaseLookup
        RaiseEvent OnLookupFieldInvoked(TheObjectType.KnowledgeBase, Me)

      Case FieldDataType.CompanyLookup
        RaiseEvent OnLookupFieldInvoked(TheObjectType.Company, Me)

      Case FieldDataType.FolderLookup
        RaiseEvent OnLookupFieldInvoked(TheObjectType.Folder, Me)

      Case FieldDataType.DateTime
        Me.ShowPopup(sender)
    End Select
  End Sub
#End Region

#Region " Validation Events "
  Private Sub FieldControl_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles MyBase.Layout

  End Sub

  ''' <summary>
  ''' Invalidation, validation and right-to-left changes also recompute the layout.
  ''' </summary>
  Private Sub FieldControl_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles MyBase.Invalidated
    Me.RenderControlInterface()
  End Sub

  Private Sub FieldControl_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Validated
    Me.RenderControlInterface()
  End Sub

  Private Sub FieldControl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
    Me.RenderControlInterface()
  End Sub

  Private Sub FieldControl_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RightToLeftChanged
    Me.RenderControlInterface()
  End Sub
#End Region

#Region " Show Popup "

  ''' <summary>
  ''' UseCurrentForm is True, so the ElseIf branch is the automation case and exactly one branch
  ''' always runs.
  ''' </summary>
  Public Sub ShowPopup(ByVal sender As Object)
    Dim UseCurrentForm As Boolean = True
    Dim FormPopupBehaviour As Boolean = Me.ShowAutomationDateLookupWindow

    If FormPopupBehaviour = False Then
      If DateSearchFormNormal Is Nothing Then DateSearchFormNormal = New frmConfigDate

      ' The popup's anchor is the sender's bottom-left corner, converted from this control's
      ' coordinates to screen coordinates.
      Dim Point1 As Point = Me.PointToScreen(New Point(sender.left, sender.Bottom))
      Try
        Dim WorkArea As Rectangle = Screen.GetWorkingArea(Me.btnBrowseObject.Location)
        Dim parentscreenpoint = btnBrowseObject.PointToScreen(btnBrowseObject.Location)
        ' If the form would pass the work area's bottom, it is raised by the overflow and shifted
        ' right by the button width. Example: Y 700 plus Height 300 against a work-area height of
        ' 900 raises it by 100.
        If (parentscreenpoint.Y + DateSearchFormNormal.Height) > WorkArea.Height Then
          Point1.Y = Point1.Y - (((parentscreenpoint.Y + DateSearchFormNormal.Height) - WorkArea.Height))
          Point1.X = Point1.X + Me.btnBrowseObject.Width
        End If
      Catch ex As Exception
      End Try

      DateSearchFormNormal.chkNumberOfDays.Text = FendeTix.DranoTro.Components.RuleCondition.FormatOperator(Me.CurrentOperator)
      ' The form gets this control and the popup, so it can report back and close them;
      ' DialogResultOK is the public entry for writing the chosen string.
      DateSearchFormNormal.CurrentParentItem = Me
      DateSearchFormNormal.CurrentParentPopupItem = DateSearchPopup
      Me.DateSearchPopup.ShowDraderelPopup(Me.ParentForm, DateSearchFormNormal, Point1)
    ElseIf FormPopupBehaviour = UseCurrentForm Then
      If DateSearchFormAutomation Is Nothing Then DateSearchFormAutomation = New frmConfigDateAutomationAction

      Dim Point1 As Point = Me.PointToScreen(New Point(sender.left, sender.Bottom))
      Try
        Dim WorkArea As Rectangle = Screen.GetWorkingArea(Me.btnBrowseObject.Location)
        Dim parentscreenpoint = btnBrowseObject.PointToScreen(btnBrowseObject.Location)
        If (parentscreenpoint.Y + DateSearchFormAutomation.Height) > WorkArea.Height Then
          Point1.Y = Point1.Y - (((parentscreenpoint.Y + DateSearchFormAutomation.Height) - WorkArea.Height))
          Point1.X = Point1.X + Me.btnBrowseObject.Width
        End If
      Catch ex As Exception
      End Try
      ' The automation form always shows a fixed caption instead of the current operator.
      DateSearchFormAutomation.chkNumberOfDays.Text = "Number of days from today"
      DateSearchFormAutomation.CurrentParentItem = Me
      DateSearchFormAutomation.CurrentParentPopupItem = DateSearchPopup
      Me.DateSearchPopup.ShowDraderelPopup(Me.ParentForm, DateSearchFormAutomation, Point1)
    End If

  End Sub
  ''' <summary>
  ''' The returned string goes through SetValue, so the DateTime TextBox's text is replaced without
  ''' raising OnFieldUpdateMade.
  ''' </summary>
  Public Sub DialogResultOK(ByVal ReturnValue As String)
    Me.SetValue(ReturnValue)
  End Sub


  Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
    MyBase.OnHandleCreated(e)
    ' If the control has no parent form yet when its handle is created, the popup is not bound
    ' here.
    If Not Me.ParentForm Is Nothing Then DateSearchPopup.AssignHandle(Me.ParentForm.Handle)
  End Sub

  ''' <summary>
  ''' Dropping both references on close or cancel makes the next ShowPopup build a new form.
  ''' </summary>
  Private Sub DateSearchPopup_DraderelPopupClosed(ByVal sender As Object, ByVal e As FendeTix.Components.DraderelPopupClosedEventArgs) Handles DateSearchPopup.DraderelPopupClosed
    DateSearchFormAutomation = Nothing
    DateSearchFormNormal = Nothing
  End Sub

  Private Sub DateSearchPopup_DraderelPopupCancel(ByVal sender As Object, ByVal e As FendeTix.Components.DraderelPopupCancelEventArgs) Handles DateSearchPopup.DraderelPopupCancel
    DateSearchFormAutomation = Nothing
    DateSearchFormNormal = Nothing
  End Sub

  ''' <summary>
  ''' Disposal closes any date form still open and detaches the two stored delegates from the
  ''' instance and Shared events.
  ''' </summary>
  Private Sub Me_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
    If Not Me.DateSearchFormNormal Is Nothing Then
      Me.DateSearchFormNormal.Close()
      Me.DateSearchFormNormal = Nothing
    End If
    If Not Me.DateSearchFormAutomation Is Nothing Then
      Me.DateSearchFormAutomation.Close()
      Me.DateSearchFormAutomation = Nothing
    End If
    RemoveHandler Me.OnLookupFieldInvoked, Me.OnLookUpFieldRemoveHandle
    RemoveHandler Me.OnFieldUpdateMade, Me.OnFieldUpdateMadeRemoveHandle
  End Sub
#End Region
End Class
