' Shows, for the page picked in lstOptions, one editing row per field definition of the matching
' object type and query policy, built in pnlControls by RenderFields. The list handler chooses the
' object type, policy and two property names for each page, then shows or hides the edit column
' heading. Each rebuild disposes the previous rows first.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Fields
Public Class WebClientFieldEditor

    Dim varCurrentParentControl As SettingsWebClientControl
    Property CurrentParentControl() As SettingsWebClientControl
        Get
            Return varCurrentParentControl
        End Get
        Set(ByVal value As SettingsWebClientControl)
            varCurrentParentControl = value
        End Set
    End Property

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Sub OnCheckChanged()
        Dim TempControl As SettingsWebClientControl = Me.CurrentParentControl
    End Sub


    ''' <summary>
    ''' Property1 and Property2 are handed unchanged to every row as the page properties it checks;
    ''' Search and History pass an empty Property2.
    ''' </summary>
    Sub RenderFields(ByVal ObjectType As TheObjectType, ByVal QueryPolicy As FieldQueryPolicy, ByVal Property1 As String, ByVal Property2 As String)
        Me.Cursor = Cursors.WaitCursor
        Me.pnlControls.SuspendLayout()
        ' Disposing a child control also removes it from the panel, so index 0 always holds the
        ' next remaining row until the panel is empty.
        Do While Me.pnlControls.Controls.Count > 0
            Me.pnlControls.Controls(0).Dispose()
        Loop
        Me.pnlControls.Controls.Clear()

        With Me
            'Render Main Fields
            For Each p As FieldDefinition In FieldManagement.CachedObjects(ObjectType)
                If p.Field_DefinitionQueryPolicy.IsPolicy(QueryPolicy) Then
                    Dim T As New FieldEditingItem

                    ' The handler is attached only after IsLoading goes back to False, so check
                    ' changes raised while the row is being set up never reach OnCheckChanged.
                    T.IsLoading = True
                    T.CurrentFieldDefinition = p

                    T.Dock = DockStyle.Top
                    T.CurrentPageCustomizationPropertyCheck1 = Property1
                    T.CurrentPageCustomizationPropertyCheck2 = Property2
                    Me.pnlControls.Controls.Add(T)
                    ' Docked-top controls are laid out from the back of the z-order, so bringing
                    ' each new row to the front stacks it below the earlier ones and the rows keep
                    ' the order of CachedObjects.
                    T.BringToFront()
                    T.IsLoading = False

                    AddHandler T.OnFieldCheckChanged, AddressOf OnCheckChanged
                End If
            Next


            Me.pnlControls.ResumeLayout()
            ' Mono sizes the scroll area before it docks the new rows, all still at the top: a
            ' second layout sizes it from the docked rows, so the scroll bar reaches the last one.
            Me.pnlControls.PerformLayout()
            Me.pnlControls.AutoScroll = True

            ' Pumps pending messages so the rebuilt panel paints before the wait cursor is
            ' cleared.
            Application.DoEvents()

        End With

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub lstOptions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOptions.SelectedIndexChanged
        If Me.lstOptions.SelectedIndex > -1 Then
            ' An item matching none of these labels leaves the panel as it was.
            Select Case Me.lstOptions.SelectedItem
                Case """Submit Work Order"" page"
                    Me.RenderFields(TheObjectType.WorkOrder, FieldQueryPolicy.VisibleInWebClient, "VisibleOnWebClientSubmitForm", "EditableOnWebClientSubmitForm")
                    EnableEditColumn()

                Case """Edit Work Order"" page"
                    Me.RenderFields(TheObjectType.WorkOrder, FieldQueryPolicy.VisibleInWebClient, "VisibleOnWebClientEditForm", "EditableOnWebClientEditForm")
                    EnableEditColumn()

                Case """Create New Account"" page"
                    Me.RenderFields(TheObjectType.User, FieldQueryPolicy.VisibleInWebClient, "VisibleOnWebClientSubmitForm", "EditableOnWebClientSubmitForm")
                    EnableEditColumn()

                Case "Search results page"
                    Me.RenderFields(TheObjectType.WorkOrder, FieldQueryPolicy.VisibleInSearch, "VisibleInSearchResults", "")
                    DisableEditColumn()

                Case "History page"
                    Me.RenderFields(TheObjectType.WorkOrder, FieldQueryPolicy.VisibleInSearch, "VisibleInHistory", "")
                    DisableEditColumn()

            End Select
        Else
            Me.pnlControls.Controls.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Only the three pages that pass an Editable property name show the edit column heading.
    ''' </summary>
    Sub EnableEditColumn()
        Me.lblEdit.Visible = True
    End Sub
    Sub DisableEditColumn()
        Me.lblEdit.Visible = False

    End Sub

End Class
