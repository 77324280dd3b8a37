Namespace DranoTro.Components
<Serializable()> _
Public Class AssetPrinter
    Inherits ObjectBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets or sets the name of the printer.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Name() As String
        Get
            Return CType(GetFieldByReference("Printer_Name").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Printer_Name").Field_Value = value
        End Set
    End Property


    ''' <summary>
    ''' Gets or sets the port the printer is connected to.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Port() As String
        Get
            Return CType(GetFieldByReference("Printer_Port").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Printer_Port").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets whether or not the printer is the default printer.
    ''' </summary>
    ''' <value>A <c>Boolean</c> value.</value>
    Public Property [Default]() As Boolean
        Get
            ' The field holds text: the setter stores "True" or "False", and the cast turns those
            ' back into a Boolean. Text that is neither a Boolean word nor a number fails the
            ' cast, and Nothing reads as False.
            Return CType(GetFieldByReference("Printer_IsDefault").Field_Value, Boolean)
        End Get
        Set(ByVal value As Boolean)
            GetFieldByReference("Printer_IsDefault").Field_Value = value.ToString
        End Set
    End Property
End Class
End Namespace
