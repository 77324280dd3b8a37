Namespace DranoTro.Components
''' <summary>
''' State lives only in the base's named fields, under "LogicalDrive_" keys. The class adds no
''' fields, so serialization carries only the base's fields.
''' </summary>
<Serializable()> _
Public Class AssetLogicalDrive
    Inherits ObjectBase

    Public Sub New()
        MyBase.New()

    End Sub


    ''' <summary>
    ''' Gets or sets the name of this logical drive
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Name() As String
        Get
            Return CType(GetFieldByReference("LogicalDrive_Name").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("LogicalDrive_Name").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the overall size of this logical drive
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property Size() As String
        Get
            ' Size and free space are kept as text, with no unit or parsing. No arithmetic between
            ' them happens here, and when compared as text "100" sorts before "20".
            Return CType(GetFieldByReference("LogicalDrive_Size").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("LogicalDrive_Size").Field_Value = value
        End Set
    End Property


    ''' <summary>
    ''' Gets or sets the amount of free space on this logical drive
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property FreeSpace() As String
        Get
            Return CType(GetFieldByReference("LogicalDrive_FreeSpace").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("LogicalDrive_FreeSpace").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the file system type currently installed on this logical drive
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property FileSystem() As String
        Get
            Return CType(GetFieldByReference("LogicalDrive_FileSystem").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("LogicalDrive_FileSystem").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the physical drive type of this logical drive.
    ''' </summary>
    ''' <value>A <c>string</c> value.</value>
    Public Property DriveType() As String
        Get
            ' Drive type is free text, and nothing here limits it to a fixed set of values.
            Return CType(GetFieldByReference("LogicalDrive_DriveType").Field_Value, String)
        End Get
        Set(ByVal value As String)
            GetFieldByReference("LogicalDrive_DriveType").Field_Value = value
        End Set
    End Property
End Class
End Namespace
