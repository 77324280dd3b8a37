' A work-order field that lets the user choose one entry from a combo box of fixed values. The
' owner fills the choices through CurrentListItems, restores a saved choice with
' SetCurrentControlData and reads it back with GetCurrentControlData. Both data methods use the
' same two-slot layout: the field name first, then the value. Changing the selection marks the
' parent work order as unsaved and has it recheck its filled state.
Option Strict On
Public Class ctrlUserDefinedFieldsList
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Properties"

    Private xCurrentUserDefinedFieldName As String
    Private xCurrentWorkOrderParent As FendeTix.ctrlWorkOrder
    Public Property CurrentWorkOrderParent() As FendeTix.ctrlWorkOrder
        Get
            Return Me.xCurrentWorkOrderParent
        End Get
        Set(ByVal Value As FendeTix.ctrlWorkOrder)
            Me.xCurrentWorkOrderParent = Value
        End Set
    End Property
    Public Property CurrentUserDefinedFieldName() As String
        Get
            Return Me.xCurrentUserDefinedFieldName
        End Get
        Set(ByVal Value As String)
            Me.xCurrentUserDefinedFieldName = Value
        End Set
    End Property
    Public Property CurrentListItems() As ComboBox.ObjectCollection
        Get
            Return Me.lstItems.Items
        End Get
        Set(ByVal Value As ComboBox.ObjectCollection)
            ' The combo's Items collection cannot be replaced as a whole, so the old entries are
            ' cleared and the given ones are copied in one by one.
            Me.lstItems.Items.Clear()
            Dim objListItem As Object
            For Each objListItem In Value
                Me.lstItems.Items.Add(objListItem)
            Next
        End Set
    End Property
    Public Property CurrentLabel() As String
        Get
            Return Me.lblText.Text
        End Get
        Set(ByVal Value As String)
            Me.lblText.Text = Value
        End Set
    End Property

#End Region

#Region "Public Functions"

    Public Function GetCurrentControlData() As ArrayList

        Dim currentControlDataArrayList As New ArrayList

        currentControlDataArrayList.Add(Me.CurrentUserDefinedFieldName)
        ' Index 1 is Nothing when no entry is selected.
        currentControlDataArrayList.Add(Me.lstItems.SelectedItem)

        Return currentControlDataArrayList

    End Function

    ''' <summary>
    ''' Expects the layout GetCurrentControlData builds and takes the value from index 1. Any
    ''' exception, such as from a list shorter than two items, is swallowed and the selection stays
    ''' as it was.
    ''' </summary>
    Public Sub SetCurrentControlData(ByVal ListItemsArrayList As ArrayList)
        Try
            If Not (ListItemsArrayList Is Nothing) Then
                If ListItemsArrayList.Count > 0 Then
                    If Not (ListItemsArrayList.Item(1) Is Nothing) Then
                        ' The stored value is turned into a string first, so it selects only a
                        ' list entry equal to that string.
                        Me.lstItems.SelectedItem = ListItemsArrayList.Item(1).ToString
                    End If
                End If
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

#End Region

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        Me.CurrentWorkOrderParent.CurrentChangesSaved = False
        Me.CurrentWorkOrderParent.CheckIfFilled()
    End Sub
End Class
