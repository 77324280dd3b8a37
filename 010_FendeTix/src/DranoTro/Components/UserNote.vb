' A note with a name, a date and details, each held as text in a named field of the base object.
Namespace DranoTro.Components
<Serializable()> Public Class UserNote : Inherits ObjectBase

#Region "Properties"

    Public Property Note_Name() As String
        Get
            Return CStr(Me.GetFieldByReference("Note_Name").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("Note_Name").Field_Value = value
        End Set
    End Property

    Public Property Note_Date() As String
        Get
            Return CStr(Me.GetFieldByReference("Note_Date").Field_Value)

        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("Note_Date").Field_Value = value
        End Set
    End Property

    Public Property Note_Details() As String
        Get
            Return CStr(Me.GetFieldByReference("Note_Details").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("Note_Details").Field_Value = value
        End Set
    End Property


#End Region

#Region "Methods"

    Sub New()
        'Do nothing
    End Sub

    ''' <summary>
    ''' The date is stored as the text CStr produces, so later reads return that string, not a Date.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal [Date] As Date, ByVal Details As String)
        Note_Name = Name
        Note_Date = CStr([Date])
        Note_Details = Details
    End Sub

#End Region



End Class
End Namespace
