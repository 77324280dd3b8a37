Namespace DranoTro.Components
<Serializable()> _
Public Class AssetProcessor
    Inherits ObjectBase

    Public Sub New()
        MyBase.New()
    End Sub
    
    ''' <summary>
    ''' Gets or sets the name of the processor.  
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    ''' <remarks>For example:  Intel XeonTM</remarks>
    Public Property Name() As String
        Get
            Return CType(GetFieldByReference("Processor_Name").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Processor_Name").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the speed in Mhz of the processor
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Speed() As String
        Get
            ' Speed is text, with no MHz conversion or number check here. "2400" and "2.4 GHz" are
            ' both stored as given.
            Return CType(GetFieldByReference("Processor_Speed").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Processor_Speed").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the architecture of the processor. 
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Architecture() As String
        Get
            Return CType(GetFieldByReference("Processor_Architecture").Field_Value, String)
        End Get
        Set(ByVal value As String)
            ' The incoming String is stored as given, so setting Nothing stores Nothing,
            ' like the other setters.
            GetFieldByReference("Processor_Architecture").Field_Value = value
        End Set
    End Property
End Class
End Namespace
