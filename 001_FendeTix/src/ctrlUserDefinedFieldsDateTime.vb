' A work-order field that holds a date and time as text, with a label and a browse button that
' opens a date picker dialog. GetCurrentControlData hands back the field name and the text box
' value together. Any change to the text, whether typed or picked, marks the parent work order as
' unsaved and asks it to recheck its filled state. For that reason CurrentWorkOrderParent must be
' assigned before the text is first set, including through CurrentDateTime.
Option Strict On
Public Class ctrlUserDefinedFieldsDateTime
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
    Public Property CurrentLabel() As String
        Get
            Return Me.lblText.Text
        End Get
        Set(ByVal Value As String)
            Me.lblText.Text = Value
        End Set
    End Property
    Public Property CurrentDateTime() As String
        Get
            Return Me.txtDateTime.Text
        End Get
        Set(ByVal Value As String)
            Me.txtDateTime.Text = Value
        End Set
    End Property

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' Returns a two-item list: index 0 is the field name and index 1 is the raw text, which may be
    ''' empty or not a valid date.
    ''' </summary>
    Public Function GetCurrentControlData() As ArrayList

        Dim currentControlDataArrayList As New ArrayList

        currentControlDataArrayList.Add(Me.CurrentUserDefinedFieldName)
        currentControlDataArrayList.Add(Me.CurrentDateTime)

        Return currentControlDataArrayList

    End Function

#End Region

#Region "Functions"

    Private Sub btnBrowseDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseDate.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmDatePicker As New DatePickerDialog
        ' The picker is preset only when the box holds non-blank text that dtFunctions.IsDate
        ' accepts; otherwise it opens with its own default.
        If Me.txtDateTime.Text.Trim.Length <> 0 Then
            If dtFunctions.IsDate(Me.txtDateTime.Text) = True Then
                frmDatePicker.SetDate(Me.txtDateTime.Text)
            End If
        End If
        frmDatePicker.ShowDialog()
        ' A ReturnDate equal to New Date, the default Date value, is treated as cancel and leaves
        ' the text unchanged.
        If frmDatePicker.ReturnDate = New Date Then
            'CANCEL pushed, do nothing
        Else
            ' CStr formats the date with the current culture's date and time pattern, which then
            ' raises TextChanged below.
            Me.txtDateTime.Text = CStr(frmDatePicker.ReturnDate)
        End If
        frmDatePicker.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

    Private Sub txtDateTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTime.TextChanged
        Me.CurrentWorkOrderParent.CurrentChangesSaved = False
        Me.CurrentWorkOrderParent.CheckIfFilled()
    End Sub
End Class
