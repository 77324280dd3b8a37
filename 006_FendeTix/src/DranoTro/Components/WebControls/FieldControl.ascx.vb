' Builds one form field at run time from a FieldDefinition and moves its value in and out of the
' child control it builds. Assigning CurrentFieldDefinition calls RenderFieldControl, which picks
' a drop-down, text box, rich text box or read-only label from the data type and the
' CurrentEditable flag, and adds it to the pnlControl cell. SetValue and GetValue read and write
' that control. Asset and technician collections are kept in Session under the field's reference
' name. On each load, GenerateObjectLookup copies a pending lookup result held in dtMain into the
' field and sets up the browse button's popup, so CurrentEditable must be set before the
' definition is assigned.
Imports System.Web.UI.WebControls
Imports FendeTix.DranoTro.Components.Fields

Namespace DranoTro.Components.WebControls
    Public Class FieldControl
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents lblFieldName As System.Web.UI.WebControls.Label
    Protected WithEvents tdControl As System.Web.UI.HtmlControls.HtmlTableCell
    ''' <summary>
    ''' The table cell that receives the control built by RenderFieldControl.
    ''' </summary>
    Protected WithEvents pnlControl As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents btnBrowseObject As System.Web.UI.WebControls.ImageButton
    Protected WithEvents pnlLookup As System.Web.UI.HtmlControls.HtmlTableCell

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region


#Region "Properties"

    Private varCurrentFieldDefinition As FieldDefinition

    ''' <summary>
    ''' Assigning a definition also builds the child control. A later assignment stores the new
    ''' definition but keeps the first control, because RenderFieldControl does nothing once
    ''' CurrentControl is set.
    ''' </summary>
    Public Overridable Property CurrentFieldDefinition() As FieldDefinition
        Get
            Return varCurrentFieldDefinition
        End Get
        Set(ByVal Value As FieldDefinition)

            varCurrentFieldDefinition = Value

            Me.RenderFieldControl(Value)

        End Set
    End Property

    Private varCurrentField As New Field

    Private varCurrentControl As System.Web.UI.Control
    ''' <summary>
    ''' Holds the control built by RenderFieldControl. SetValue, GetValue and RetrieveFolderListing
    ''' all test its type before casting, so replacing it with another kind of control changes which
    ''' branch they take.
    ''' </summary>
    Public Overridable Property CurrentControl() As System.Web.UI.Control
        Get
            Return Me.varCurrentControl
        End Get
        Set(ByVal Value As System.Web.UI.Control)
            Me.varCurrentControl = Value
        End Set
    End Property

    ''' <summary>
    ''' Goes through GetValue and SetValue, so values assigned here, as GenerateObjectLookup does,
    ''' get the same per-field handling by reference name.
    ''' </summary>
    Public Overridable Property CurrentControlValue() As Object
        Get
            Return Me.GetValue()
        End Get
        Set(ByVal Value As Object)
            Me.SetValue(Value)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True, so a field is built as an input control unless this is set to False first;
    ''' False gives a Label instead.
    ''' </summary>
    Private varCurrentEditable As Boolean = True
    Public Property CurrentEditable() As Boolean
        Get

            Return varCurrentEditable

        End Get
        Set(ByVal Value As Boolean)

            varCurrentEditable = Value

        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Chooses first by the field's reference name, then by the type of the child control.
    ''' CurrentFieldDefinition must already be set, or the Select raises an exception, which is not
    ''' caught here.
    ''' </summary>
    Public Function SetValue(ByVal Value As Object)

        Select Case Me.CurrentFieldDefinition.Field_ReferenceName

            ' The collection object itself stays in Session and the text box shows only a
            ' formatted text; GetValue returns the Session object, so the read-only text box never
            ' needs to be parsed back. The key is shared by every FieldControl in the same
            ' session.
            Case "work_orders_assets"

                'cast the object as a collection of work order assets
                Session("work_orders_assets") = Value

                CType(Me.CurrentControl, TextBox).Text = ObjectParent.FormatWorkOrderAssetContent(Value)

            Case "work_orders_technicians"

                'cast the object as a collection of work order technicians
                Session("work_orders_technicians") = Value

                CType(Me.CurrentControl, TextBox).Text = ObjectParent.FormatWorkOrderTechnicianContent(Value, True)

            ' The value must convert to an Integer. It is turned into the name of the matching
            ' TheWorkOrderPriority member, and that name is looked up among the item values; a
            ' non-numeric string makes CInt throw.
            Case "Work_Order_Priority"

                Dim TheControl As DropDownList

                TheControl = Me.CurrentControl

                Value = CType(CInt(Value), FendeTix.TheWorkOrderPriority).ToString

                ' If no item carries that name, the current selection is left as it was.
                If TheControl.Items.FindByValue(Value) Is Nothing = False Then
                    TheControl.Items.FindByValue(Value.ToString).Selected = True
                End If

            Case Else

                ' Editable controls receive DecodeString of the value, and GetValue applies
                ' EncodeString on the way out. A Label instead receives EncodeToHTML, so read-only
                ' text is shown HTML-encoded.
                If TypeOf Me.CurrentControl Is TextBox Then

                    CType(Me.CurrentControl, TextBox).Text = dtFunctions.DecodeString(Value)

                ElseIf TypeOf Me.CurrentControl Is FreeTextBoxControls.FreeTextBox Then

                    CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).Text = dtFunctions.DecodeString(Value)

                ElseIf TypeOf Me.CurrentControl Is Label Then

                    CType(Me.CurrentControl, Label).Text = dtFunctions.EncodeToHTML(Value)

                ElseIf TypeOf Me.CurrentControl Is DropDownList AndAlso TypeOf Value Is String Then

                    Dim TheControl As DropDownList

                    TheControl = Me.CurrentControl

                    If TheControl.Items.FindByValue(Value) Is Nothing = False Then
                        TheControl.Items.FindByValue(Value).Selected = True
                    End If

                End If

        End Select

    End Function

    ''' <summary>
    ''' Any exception, for example no definition assigned or no selected item, ends in Nothing
    ''' rather than an error.
    ''' </summary>
    Public Function GetValue() As Object

        Try

            Select Case Me.CurrentFieldDefinition.Field_ReferenceName

                ' Returns what SetValue stored in Session, not the text box content.
                Case "work_orders_assets"

                    Return Session("work_orders_assets")

                Case "work_orders_technicians"

                    Return Session("work_orders_technicians")

                Case "Work_Order_Priority"

                    ' The priority name, not its number, is returned, and only when SetValueOK
                    ' accepts it; a copy goes to it, so its conversion to the number stays there.
                    ' Otherwise the function ends and returns Nothing.
                    Dim Value As Object = CType(Me.CurrentControl, DropDownList).SelectedItem.Text

                    If ObjectParent.SetValueOK(Me.CurrentFieldDefinition, (Value)) = True Then
                        Return Value
                    End If

                Case Else

                    If TypeOf Me.CurrentControl Is TextBox Then
                        Return dtFunctions.EncodeString(CType(Me.CurrentControl, TextBox).Text)
                    ElseIf TypeOf Me.CurrentControl Is FreeTextBoxControls.FreeTextBox Then
                        Return dtFunctions.EncodeString(CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).Text)
                    ElseIf TypeOf Me.CurrentControl Is Label Then
                    ElseIf TypeOf Me.CurrentControl Is DropDownList Then
                        ' Returns the item's Text, not its Value; for items added by string, as
                        ' this control adds them, the two are equal.
                        Return CType(Me.CurrentControl, DropDownList).SelectedItem.Text
                    End If

            End Select

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Asks the current service for the folder tree using the current user's credentials and splits
    ''' it on "|". Empty pieces are skipped, so "A||B|" yields the items A and B. Unlike
    ''' AddRangeToDropDownList, no blank first item is added.
    ''' </summary>
    Public Sub RetrieveFolderListing()

        Dim varListing As String = FendeTix.dtMain.CurrentService.Folders_RetrieveTreeViewMobile(FendeTix.dtMain.CurrentUser.User_Name, FendeTix.dtMain.CurrentUser.User_Password, False)

        Dim varArrayListing() As String = varListing.Split("|")

        ' The service is called before this check, so it runs even when the child control is not a
        ' drop-down.
        If TypeOf Me.CurrentControl Is DropDownList Then

            If varArrayListing Is Nothing = False Then
                CType(Me.CurrentControl, DropDownList).Items.Clear()
                For Each varFolder As String In varArrayListing
                    If varFolder = "" Then
                    Else
                        CType(Me.CurrentControl, DropDownList).Items.Add(varFolder)
                    End If
                Next
            End If

        End If

    End Sub

#End Region

#Region "Events"

    Public Event OnFieldUpdateMade()
    Public Event OnShowLookUpWindow( _
            ByVal ObjectType As FendeTix.TheObjectType, _
            ByVal TargetField As Object)


#End Region

    ''' <summary>
    ''' Does nothing when a control already exists or the definition is Nothing. Fields with a
    ''' browse button keep pnlLookup as set in the markup; the other cases hide it.
    ''' </summary>
    Public Sub RenderFieldControl(ByVal FieldDefinition As FieldDefinition)

        If Me.CurrentControl Is Nothing Then

            If FieldDefinition Is Nothing = False Then

                lblFieldName.Text = FieldDefinition.Field_Name

                If Me.CurrentEditable = True Then

                    Select Case FieldDefinition.Field_DataType

                        ' Gets a blank first item followed by the definition's values, sorted for
                        ' some reference names.
                        Case FendeTix.TheDataType.TheDropDownField

                            Me.CurrentControl = New DropDownList()
                            CType(Me.CurrentControl, DropDownList).Width = New Unit("100%")
                            CType(Me.CurrentControl, DropDownList).CssClass = "clsList"

                            If FieldDefinition.Field_Values Is Nothing = False Then
                                Me.AddRangeToDropDownList(CType(Me.CurrentControl, DropDownList), FieldDefinition)
                            End If

                            btnBrowseObject.Visible = False
                            pnlLookup.Visible = False

                        ' Gets a blank first item followed by "False" and "True", and only when
                        ' the definition has a value list.
                        Case FendeTix.TheDataType.TheBoolField

                            Me.CurrentControl = New DropDownList()
                            CType(Me.CurrentControl, DropDownList).Width = New Unit("100%")
                            CType(Me.CurrentControl, DropDownList).CssClass = "clsList"

                            btnBrowseObject.Visible = False
                            pnlLookup.Visible = False

                            If FieldDefinition.Field_Values Is Nothing = False Then
                                Me.AddRangeToDropDownList(CType(Me.CurrentControl, DropDownList), New String() {"False", "True"})
                            End If

                        ' The text box is disabled, so its value arrives through the browse popup
                        ' and GenerateObjectLookup rather than by typing.
                        Case FendeTix.TheDataType.TheMultiObjectField

                            Me.CurrentControl = New TextBox()
                            CType(Me.CurrentControl, TextBox).Width = New Unit("100%")
                            CType(Me.CurrentControl, TextBox).Enabled = False
                            CType(Me.CurrentControl, TextBox).CssClass = "clsTextBox"

                            btnBrowseObject.Visible = True

                        Case FendeTix.TheDataType.TheSingleObjectField, FendeTix.TheDataType.TheAssetField

                            Me.CurrentControl = New TextBox()
                            CType(Me.CurrentControl, TextBox).Width = New Unit("100%")
                            CType(Me.CurrentControl, TextBox).Enabled = False
                            CType(Me.CurrentControl, TextBox).CssClass = "clsTextBox"
                            btnBrowseObject.Visible = True

                        ' A rich text box with toolbars and HTML mode off. It starts with an empty
                        ' font-wrapped text until SetValue replaces it.
                        Case FendeTix.TheDataType.TheRichMemoField

                            Me.CurrentControl = New FreeTextBoxControls.FreeTextBox
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).Width = New Unit("100%")
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).Height = New Unit("100px")
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).RenderMode = FreeTextBoxControls.RenderMode.Deafult
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).UseToolbarBackGroundImage = True
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).ToolbarBackColor = System.Drawing.Color.Transparent
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).BackColor = System.Drawing.Color.Transparent
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).EnableToolbars = False
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).Toolbars.Clear()
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).EnableHtmlMode = False
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).Text = "<font face=""tahoma"" size=1></font>"
                            CType(Me.CurrentControl, FreeTextBoxControls.FreeTextBox).AutoGenerateToolbarsFromString = False
                            btnBrowseObject.Visible = False
                            pnlLookup.Visible = False

                        ' Disabled, so the date comes from the DateTimeSelector popup that
                        ' GenerateObjectLookup attaches to the browse button.
                        Case FendeTix.TheDataType.TheDateTimeField

                            Me.CurrentControl = New TextBox()
                            CType(Me.CurrentControl, TextBox).Width = New Unit("100%")
                            CType(Me.CurrentControl, TextBox).Enabled = False

                            CType(Me.CurrentControl, TextBox).CssClass = "clsTextBox"
                            btnBrowseObject.Visible = True

                        ' RetrieveFolderListing fills only a DropDownList held in CurrentControl,
                        ' so it has to be called after the assignment above.
                        Case FendeTix.TheDataType.TheDirectoryField

                            Me.CurrentControl = New DropDownList()
                            CType(Me.CurrentControl, DropDownList).Width = New Unit("100%")
                            CType(Me.CurrentControl, DropDownList).CssClass = "clsList"
                            btnBrowseObject.Visible = False
                            pnlLookup.Visible = False

                            Me.RetrieveFolderListing()


                        Case Else

                            ' Because of And and Or, the server properties are read for every
                            ' field reaching this branch, not only company fields. The data type
                            ' change below is made on the FieldDefinition object passed in, so
                            ' GenerateObjectLookup later attaches the company search to it.
                            If (FieldDefinition.Field_ReferenceName = "Work_Order_Company" Or FieldDefinition.Field_ReferenceName = "User_Company") And dtMain.CurrentServerProperties(False).Settings_WebClientShowCompanyAsLookup = True Then

                                Me.CurrentControl = New TextBox()
                                FieldDefinition.Field_DataType = FendeTix.TheDataType.TheObjectDefinitionField
                                CType(Me.CurrentControl, TextBox).Width = New Unit("100%")
                                CType(Me.CurrentControl, TextBox).Enabled = False

                                CType(Me.CurrentControl, TextBox).CssClass = "clsTextBox"
                                btnBrowseObject.Visible = True


                            Else

                                ' Plain editable text box with no lookup.
                                Me.CurrentControl = New TextBox()
                                CType(Me.CurrentControl, TextBox).CssClass = "clsTextBox"
                                CType(Me.CurrentControl, TextBox).Width = New Unit("100%")
                                btnBrowseObject.Visible = False
                                pnlLookup.Visible = False

                            End If

                    End Select

                Else

                    ' Read-only fields get a Label, which SetValue fills with HTML-encoded text.
                    Me.CurrentControl = New Label()
                    CType(Me.CurrentControl, Label).CssClass = "cssTextStandard"
                    CType(Me.CurrentControl, Label).Width = New Unit("100%")

                    btnBrowseObject.Visible = False
                    pnlLookup.Visible = False

                End If

                ' Controls added at run time are not kept between requests, so the definition has
                ' to be assigned again on every request for the control to exist and pick up
                ' posted values.
                Me.pnlControl.Controls.Add(Me.CurrentControl)

            End If

        End If

    End Sub

    ''' <summary>
    ''' The blank first item gives the list an empty default choice; when Items is Nothing, only
    ''' that blank item is added.
    ''' </summary>
    Public Sub AddRangeToDropDownList(ByVal Control As DropDownList, ByVal Items() As String)

        Control.Items.Add("")

        If Items Is Nothing = False Then
            For Each Item As String In Items
                Control.Items.Add(Item)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Department and location values are sorted on the definition's own list before copying, so
    ''' the sorted order stays on the definition. Every element must be a String for the loop's
    ''' conversion.
    ''' </summary>
    Public Sub AddRangeToDropDownList(ByVal Control As DropDownList, ByVal FieldDefinition As FieldDefinition)

        Control.Items.Add("")

        If FieldDefinition Is Nothing = False Then

            Select Case FieldDefinition.Field_ReferenceName

                Case "Work_Order_Department"

                    FieldDefinition.Field_Values.Sort()

                Case "Work_Order_Department"

                    FieldDefinition.Field_Values.Sort()

                Case "Work_Order_Location"

                    FieldDefinition.Field_Values.Sort()

            End Select

            For Each Item As String In FieldDefinition.Field_Values
                Control.Items.Add(Item)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Applies a pending lookup result only when dtMain's lookup field name equals this field's
    ''' reference name. It then clears both values, so the result is applied once and no other
    ''' FieldControl applies it again.
    ''' </summary>
    Public Sub GenerateObjectLookup()

        If FendeTix.dtMain.CurrentLookupFieldName <> Nothing AndAlso FendeTix.dtMain.CurrentLookupFieldName = Me.CurrentFieldDefinition.Field_ReferenceName Then

            Select Case FendeTix.dtMain.CurrentLookupFieldName

                ' Each lookup row holds the asset name in column 0 and its identifier in column 1.
                Case "work_orders_assets" 'assets

                    Dim TheCollection As New WorkOrderAssetCollection

                    For Each Items() As Object In FendeTix.dtMain.CurrentLookupObjects
                        Dim oItem As New WorkOrderAsset
                        oItem.Asset_Identifier = Items(1)
                        oItem.Asset_Name = Items(0)
                        TheCollection.Add(oItem)
                    Next

                    Me.CurrentControlValue = TheCollection

                Case "work_orders_technicians" 'technicians

                    Dim TheCollection As New WorkOrderTechnicianCollection

                    ' Only column 0 of each row is used, as the technician constructor argument.
                    For Each Items() As Object In FendeTix.dtMain.CurrentLookupObjects
                        TheCollection.Add(New WorkOrderTechnician(Items(0).ToString))
                    Next

                    Me.CurrentControlValue = TheCollection

                Case Else
                    ' Each row overwrites the previous one, so the last row wins: rows {"A"} and
                    ' {"B"} leave "B".
                    For Each Items() As Object In FendeTix.dtMain.CurrentLookupObjects
                        Me.CurrentControlValue = Items(0)
                    Next

            End Select

            FendeTix.dtMain.CurrentLookupFieldName = Nothing
            FendeTix.dtMain.CurrentLookupObjects = Nothing

        End If

        ' The browse button opens the lookup that matches the data type, by the search ItemLookup
        ' runs. Single object fields pick companies and multi object fields pick technicians.
        Select Case Me.CurrentFieldDefinition.Field_DataType

            Case FendeTix.TheDataType.TheSingleObjectField

                ' FieldName carries the same reference name that the check at the top of this
                ' method compares with CurrentLookupFieldName.
                btnBrowseObject.Attributes.Add("onclick", "javascript:openPopup('ItemLookup.aspx?Lookup=" & TheCurrentReportType.SearchCompany & "&FieldName=" & Me.CurrentFieldDefinition.Field_ReferenceName & "',720,360);return false;")

            Case FendeTix.TheDataType.TheMultiObjectField

                btnBrowseObject.Attributes.Add("onclick", "javascript:openPopup('ItemLookup.aspx?Lookup=" & TheCurrentReportType.SearchUser & "&FieldName=" & Me.CurrentFieldDefinition.Field_ReferenceName & "',720,360); return false;")

            Case FendeTix.TheDataType.TheAssetField

                btnBrowseObject.Attributes.Add("onclick", "javascript:openPopup('ItemLookup.aspx?Lookup=" & TheCurrentReportType.SearchAsset & "&FieldName=" & Me.CurrentFieldDefinition.Field_ReferenceName & "',720,360);return false;")

            Case FendeTix.TheDataType.TheObjectDefinitionField

                btnBrowseObject.Attributes.Add("onclick", "javascript:openPopup('ItemLookup.aspx?Lookup=" & TheCurrentReportType.SearchCompany & "&FieldName=" & Me.CurrentFieldDefinition.Field_ReferenceName & "',720,360);return false;")

            Case FendeTix.TheDataType.TheDateTimeField

                ' The value comes through GetValue, which returns the encoded text box text. When
                ' it returns Nothing, Nothing = "" is True in Visual Basic, so the popup opens
                ' without a Value parameter.
                If Not Me.CurrentControlValue = "" Then
                    ' The current value is URL-encoded so that spaces and separators in a date do
                    ' not break the query string.
                    btnBrowseObject.Attributes.Add("onclick", "javascript:openPopup('DateTimeSelector.aspx?FieldName=" & Me.CurrentFieldDefinition.Field_ReferenceName & "&Value=" & System.Web.HttpUtility.UrlEncode(Me.CurrentControlValue) & "',300,350);return false;")
                Else
                    btnBrowseObject.Attributes.Add("onclick", "javascript:openPopup('DateTimeSelector.aspx?FieldName=" & Me.CurrentFieldDefinition.Field_ReferenceName & "',300,350);return false;")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Errors are swallowed. For example, a control whose definition was never assigned raises an
    ''' exception in GenerateObjectLookup, and the page still loads.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Me.GenerateObjectLookup()

        Catch ex As Exception

        End Try

    End Sub

End Class

End Namespace
