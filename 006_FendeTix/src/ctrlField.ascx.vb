' Shows one labelled input field of a form, and its behaviour is set by the host through
' CurrentFieldName and CurrentDataType. The field name chooses a multiline layout or a default
' value. The data type decides whether the lookup button stays, or whether the lookup cell is
' removed and the text box stays editable. On load, lookup types get a client-side popup script,
' and if the popup has left results in dtMain under this field's name, they are copied into the
' value and, for Asset and Technician(s), into the work order. Session is shared state: the real
' password lives under "xCurrentPasswordData", item lists are keyed by field name, and the work
' order is under "CurrentWorkOrder". CurrentFieldName must be set before CurrentValue, because the
' password handling and the default values both key on it.
Imports System.Web.UI.WebControls
Imports FendeTix.DranoTro.Components
Public Class ctrlField
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

#Region " Page Members "
    ''' <summary>
    ''' The layout changes only run inside the CurrentDataType setter, so a control that keeps this
    ''' default without an explicit assignment keeps its lookup cell.
    ''' </summary>
    Private xCurrentDataType As Fields.FieldDataType = Fields.FieldDataType.Text
    Private xCurrentIsUserDefined As Boolean = False
#End Region

    Public Property CurrentDataType() As Fields.FieldDataType
        Get
            Return xCurrentDataType
        End Get
        Set(ByVal Value As Fields.FieldDataType)
            xCurrentDataType = Value
            ' Link, Boolean, Text and Password have no lookup, so the button is hidden and its
            ' cell is removed from the first row. Every other type keeps the button and disables
            ' the text box, so its value comes from the popup.
            Select Case Value
                Case Fields.FieldDataType.Link
                    btnLookup.Visible = False
                    tblField.Rows(0).Cells.Remove(tdLookup)
                Case Fields.FieldDataType.Boolean
                    btnLookup.Visible = False
                    btnLookup.Visible = False
                    tblField.Rows(0).Cells.Remove(tdLookup)
                Case Fields.FieldDataType.Text
                    btnLookup.Visible = False
                    tblField.Rows(0).Cells.Remove(tdLookup)
                Case Fields.FieldDataType.Password
                    btnLookup.Visible = False
                    tblField.Rows(0).Cells.Remove(tdLookup)
                Case Else
                    txtValue.Enabled = False
            End Select
        End Set
    End Property
    Public Property CurrentValue() As String
        Get
            ' For the Password field the box shows only asterisks. If the posted text still equals
            ' the mask of the stored value, the stored value is returned. For example, with "abc"
            ' stored, posting "***" returns "abc", while posting "xyz" returns the formatted
            ' "xyz".
            If CurrentFieldName = "Password" Then
                If txtValue.Text = GenerateFakePass(Session("xCurrentPasswordData")) Then
                    Return Me.Session("xCurrentPasswordData")
                Else
                    Return dtMain.DetermineHtmlFormatting(txtValue.Text)
                End If
            Else
                Return dtMain.DetermineHtmlFormatting(txtValue.Text)
            End If
        End Get
        Set(ByVal Value As String)
            If CurrentFieldName = "Password" Then
                ' The real password is kept only in session, and the box receives one asterisk per
                ' character.
                Me.Session("xCurrentPasswordData") = Value
                txtValue.Text = GenerateFakePass(Value)
            Else
                txtValue.Text = Value
            End If
        End Set
    End Property
    Public Property CurrentFieldName() As String
        Get
            Return lblName.Text
        End Get
        Set(ByVal Value As String)
            lblName.Text = Value
            ' Description, Resolution and Comments become 100px multiline boxes. Date Created and
            ' Requester are prefilled with the current time and the current user name, so setting
            ' the name after the value overwrites the value for those two fields.
            Select Case Value
                Case "Description"
                    CurrentMultilineTextBox = TextBoxMode.MultiLine
                    txtValue.Attributes("STYLE") = "HEIGHT:100px"
                Case "Resolution"
                    CurrentMultilineTextBox = TextBoxMode.MultiLine
                    txtValue.Attributes("STYLE") = "HEIGHT:100px"
                Case "Comments"
                    CurrentMultilineTextBox = TextBoxMode.MultiLine
                    txtValue.Attributes("STYLE") = "HEIGHT:100px"
                Case "Date Created"
                    txtValue.Text = Now
                Case "Requester"
                    txtValue.Text = dtMain.CurrentUser.User_Name
            End Select
        End Set
    End Property
    Public Property CurrentMultilineTextBox() As TextBoxMode
        Get
            Return txtValue.TextMode
        End Get
        Set(ByVal Value As TextBoxMode)
            txtValue.TextMode = Value
        End Set
    End Property
    Public Property CurrentItems() As ArrayList
        Get
            ' The list is created the first time it is read. Because it is keyed only by field
            ' name, any controls in the same session with the same name share one list.
            If Me.Session(CurrentFieldName) Is Nothing Then Me.Session(CurrentFieldName) = New ArrayList
            Return Me.Session(CurrentFieldName)
        End Get
        Set(ByVal Value As ArrayList)
            Me.Session(CurrentFieldName) = Value
        End Set
    End Property
    Public Property CurrentWorkOrder() As WorkOrder
        Get
            ' Shared by every field control in the session. The Asset and Technician(s) handling
            ' in Page_Load dereferences it without a null check, so a work order must already be
            ' in session.
            Return Me.Session("CurrentWorkOrder")
        End Get
        Set(ByVal Value As WorkOrder)
            Me.Session("CurrentWorkOrder") = Value
        End Set
    End Property
    Public Property CurrentIsUserDefined() As Boolean
        Get
            Return xCurrentIsUserDefined
        End Get
        Set(ByVal Value As Boolean)
            xCurrentIsUserDefined = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds one asterisk per character, so "secret" gives "******". A Nothing or empty input
    ''' compares equal to Nothing, skips the loop and returns Nothing. With no return type declared,
    ''' the function returns Object.
    ''' </summary>
    Public Function GenerateFakePass(ByVal Text As String)
        Try
            Dim xRes As String = Nothing
            If Text <> Nothing Then
                Dim xLength As Integer = Text.Length
                For i As Integer = 0 To xLength - 1
                    xRes += "*"
                Next
                Return xRes
            End If
        Catch ex As Exception

        End Try
    End Function
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each script opens ItemLookup.aspx with the lookup kind and the field name in a 600x350
        ' popup, then returns false so the image button does not post back. Select Case runs only
        ' the first matching Case, so UserLookup fields open the Technicians lookup.
        Select Case CurrentDataType
            Case Fields.FieldDataType.Item
                btnLookup.Attributes.Add("onclick", "javascript:openPopup('ItemLookup.aspx?Lookup=" & Lookups.Item & "&FieldName=" & CurrentFieldName & "',600,350);return false;")
            Case Fields.FieldDataType.AssetLookup
                btnLookup.Attributes.Add("onclick", "javascript:openPopup('ItemLookup.aspx?Lookup=" & Lookups.Asset & "&FieldName=" & CurrentFieldName & "',600,350); return false;")
            Case Fields.FieldDataType.UserLookup
                btnLookup.Attributes.Add("onclick", "javascript:openPopup('ItemLookup.aspx?Lookup=" & Lookups.Technicians & "&FieldName=" & CurrentFieldName & "',600,350);return false;")
            Case Fields.FieldDataType.UserLookup
                btnLookup.Attributes.Add("onclick", "javascript:openPopup('ItemLookup.aspx?Lookup=" & Lookups.UserAccount & "&FieldName=" & CurrentFieldName & "',600,350);return false;")
            Case Fields.FieldDataType.DateTime
                ' When a value is present, it is URL-encoded and passed along so the selector can
                ' start from it.
                If CurrentValue <> "" Then
                    btnLookup.Attributes.Add("onclick", "javascript:openPopup('DateTimeSelector.aspx?FieldName=" & CurrentFieldName & "&Value=" & System.Web.HttpUtility.UrlEncode(CurrentValue) & "',300,350);return false;")
                Else
                    btnLookup.Attributes.Add("onclick", "javascript:openPopup('DateTimeSelector.aspx?FieldName=" & CurrentFieldName & "',300,350);return false;")
                End If
        End Select
        ' The lookup popup leaves its selection in dtMain.CurrentLookupFieldName and
        ' dtMain.CurrentLookupObjects, and only the control whose name matches consumes it.
        If dtMain.CurrentLookupFieldName <> Nothing Then
            If dtMain.CurrentLookupFieldName = CurrentFieldName Then
                If dtMain.CurrentLookupFieldName = "Asset" Then
                    'If using asset, reformat the data from session[]
                    'populate workorder
                    CurrentWorkOrder.WoAssetInformation.Clear()
                    ' Each row supplies the asset name in column 0 and the identifier in column 1.
                    ' After the rows are added, the field shows the work order's own formatted
                    ' asset text.
                    Dim i As Object
                    For Each i In dtMain.CurrentLookupObjects
                        Dim j() As Object = CType(i, Object())
                        Dim xWoa As New WorkOrderAsset
                        xWoa.Asset_Identifier = j(1)
                        xWoa.Asset_Name = j(0)
                        CurrentWorkOrder.WoAssetInformation.Add(xWoa)
                    Next
                    CurrentValue = CurrentWorkOrder.FormatWorkOrderAssetContent
                ElseIf dtMain.CurrentLookupFieldName = "Technician(s)" Then
                    ' The technician list is replaced with the first column of each selected row.
                    CurrentWorkOrder.WoTechnician.Clear()
                    Dim i As Object
                    For Each i In dtMain.CurrentLookupObjects
                        Dim j() As Object = CType(i, Object())
                        CurrentWorkOrder.WoTechnician.Add(j(0))
                    Next
                    CurrentValue = CurrentWorkOrder.FormatWorkOrderTechnicianContent(True)
                Else
                    ' Each row overwrites the value, so the first column of the last row wins;
                    ' rows ["A"] and ["B"] leave "B".
                    Dim i As Object
                    For Each i In dtMain.CurrentLookupObjects
                        Dim j() As Object = CType(i, Object())
                        CurrentValue = j(0)
                    Next
                End If
                ' Clearing both values means a selection is applied once and is not reapplied on
                ' later loads.
                dtMain.CurrentLookupFieldName = Nothing
                dtMain.CurrentLookupObjects = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Left empty because the lookup runs through the onclick script added in Page_Load, which
    ''' returns false.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnLookup.Click

    End Sub
End Class
