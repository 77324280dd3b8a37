Namespace DranoTro.Components
''' <summary>
''' State lives only in the base's named fields, under keys prefixed "Software_".
''' </summary>
<Serializable()> _
Public Class AssetSoftware
    Inherits ObjectBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets or sets the name of the software.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Name() As String
        Get
            ' Getter and setter share one key, so changing it in only one place splits the value
            ' across two fields.
            Return CType(GetFieldByReference("Software_Name").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Software_Name").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the description of the software.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Description() As String
        Get
            Return CType(GetFieldByReference("Software_Description").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Software_Description").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the version of the software.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Version() As String
        Get
            Return CType(GetFieldByReference("Software_Version").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Software_Version").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the path to the software.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property FilePath() As String
        Get
            ' The path is plain text, with no existence or format check here.
            Return CType(GetFieldByReference("Software_FilePath").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Software_FilePath").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the date the software was installed.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property InstallDate() As String
        Get
            ' The install date is kept as text with no parsing or format check. Any format given
            ' is stored as is, and ordering is by text rather than by date.
            Return CType(GetFieldByReference("Software_InstallDate").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Software_InstallDate").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the publisher of the software.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Vendor() As String
        Get
            Return CType(GetFieldByReference("Software_Vendor").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Software_Vendor").Field_Value = value
        End Set
    End Property
End Class
End Namespace
