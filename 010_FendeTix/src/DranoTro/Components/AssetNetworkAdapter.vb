Namespace DranoTro.Components
''' <summary>
''' Binary serialization needs the base type marked serializable as well. This class adds no fields
''' of its own, so all of its state travels in the base's named fields.
''' </summary>
<Serializable()> _
Public Class AssetNetworkAdapter
    Inherits ObjectBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets or sets the name of the adapter.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Name() As String
        Get
            ' Each property reads and writes one field by its key text. Getter and setter must use
            ' the same key, or the value is written to one field and read from another.
            Return CType(GetFieldByReference("Adapter_Name").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Adapter_Name").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the IP address of the adapter.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property IpAddress() As String
        Get
            ' A field holding Nothing reads back as Nothing, because the cast to String passes it
            ' through.
            Return CType(GetFieldByReference("Adapter_IpAddress").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Adapter_IpAddress").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the physical MAC (Media Access Control) address of the adapter.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property MacAddress() As String
        Get
            Return CType(GetFieldByReference("Adapter_MacAddress").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Adapter_MacAddress").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the type of adapter, ie:  Ethernet
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Type() As String
        Get
            Return CType(GetFieldByReference("Adapter_Type").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Adapter_Type").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the manufacturer of the adapter.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Manufacturer() As String
        Get
            Return CType(GetFieldByReference("Adapter_Manufacturer").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Adapter_Manufacturer").Field_Value = value
        End Set
    End Property
End Class
End Namespace
