' Edits one user-defined work-order field as a labelled text box. The owning ctrlWorkOrder is kept
' in CurrentWorkOrderParent and is told about every text change, so it must be assigned before any
' text is set. For currency fields, the text is formatted while the box is unfocused and passed
' through UnformatCurrency while it has focus. GetCurrentControlData pairs the field name with the
' current text for the caller.
Imports FendeTix.DranoTro.Components.Fields

Public Class ctrlUserDefinedFieldsText

#Region " Private Variables "
    Private xCurrentDataType As FieldDataType
    Private xCurrentUserDefinedFieldName As String
    Private xCurrentWorkOrderParent As ctrlWorkOrder
#End Region

#Region " Public Properties "
    Public Property CurrentWorkOrderParent() As ctrlWorkOrder
        Get
            Return xCurrentWorkOrderParent
        End Get
        Set(ByVal Value As ctrlWorkOrder)
            xCurrentWorkOrderParent = Value
        End Set
    End Property

    Public Property CurrentUserDefinedFieldName() As String
        Get
            Return xCurrentUserDefinedFieldName
        End Get
        Set(ByVal Value As String)
            xCurrentUserDefinedFieldName = Value
        End Set
    End Property

    Public Property CurrentDataType() As FieldDataType
        Get
            Return xCurrentDataType
        End Get
        Set(ByVal Value As FieldDataType)
            xCurrentDataType = Value
        End Set
    End Property

    Public Property CurrentLabel() As String
        Get
            Return lblText.Text
        End Get
        Set(ByVal Value As String)
            lblText.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this raises TextChanged, which marks the parent as unsaved and so needs
    ''' CurrentWorkOrderParent set first.
    ''' </summary>
    Public Property CurrentText() As Object
        Get
            Return txtText.Text
        End Get
        Set(ByVal Value As Object)
            txtText.Text = Value
        End Set
    End Property
#End Region

#Region " Public Functions "
    ''' <summary>
    ''' Returns a two-item list with the field name at index 0 and the text at index 1.
    ''' </summary>
    Public Function GetCurrentControlData() As ArrayList
        Dim xList As New ArrayList
        xList.Add(Me.CurrentUserDefinedFieldName)
        xList.Add(Me.CurrentText)
        Return xList
    End Function

#End Region

#Region " Private Events "
    Private Sub txtText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.TextChanged
        ' Enter and Leave also rewrite the text, so moving focus through a currency field lands
        ' here too and clears the saved flag.
        Me.CurrentWorkOrderParent.CurrentChangesSaved = False
        Me.CurrentWorkOrderParent.CheckIfFilled()
    End Sub

    Private Sub txtText_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.Enter
        If Me.CurrentDataType = FieldDataType.Currency Then
            ' If unformatting throws, the text is left as it was.
            Try
                txtText.Text = UnformatCurrency(txtText.Text)
            Catch ex As Exception
                'do nothing
            End Try
        End If
    End Sub

    Private Sub txtText_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.Leave
        If Me.CurrentDataType = FieldDataType.Currency Then
            ' The reformatted text raises TextChanged again.
            txtText.Text = Format(txtText.Text, "Currency")
        End If
    End Sub
#End Region

End Class
