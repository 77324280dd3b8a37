' Describes a file attachment whose name, extension, GUID, tag, object type and attachment type
' are kept as named fields that are read and written through GetFieldByReference. The raw bytes
' sit in a plain private field instead. The two naming functions combine the stored name parts.
' AttachmentCollection wraps the base collection so that items come back typed as Attachment and
' can be added from the three name parts.
Namespace DranoTro.Components

    <Serializable()> Public Class Attachment
        Inherits ObjectBase

#Region "Properties"

        Public Property Attachment_FileName As String
            Get
                Return Me.GetFieldByReference("Attachment_File_Name").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Attachment_File_Name").Field_Value = value
            End Set
        End Property

        Public Property Attachment_FileExtension As String
            Get
                Return Me.GetFieldByReference("Attachment_File_Extension").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Attachment_File_Extension").Field_Value = value
            End Set
        End Property

        Public Property Attachment_GUID As String
            Get
                Return Me.GetFieldByReference("Attachment_GUID").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Attachment_GUID").Field_Value = value
            End Set
        End Property

        Public Property Attachment_Tag As String
            Get
                Return Me.GetFieldByReference("Attachment_Tag").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Attachment_Tag").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the enum as its integer text, so a member with value 3 becomes "3".
        ''' The getter relies on VB's implicit conversion to turn the stored value back into
        ''' TheObjectType.
        ''' </summary>
        Public Property Attachment_ObjectType() As TheObjectType
            Get
                Return Me.GetFieldByReference("Attachment_ObjectType").Field_Value
            End Get
            Set(ByVal Value As TheObjectType)
                Me.GetFieldByReference("Attachment_ObjectType").Field_Value = CInt(Value).ToString
            End Set
        End Property

        ''' <summary>
        ''' Stored the same way as Attachment_ObjectType: integer text goes in, and implicit
        ''' conversion turns it back into TheAttachmentType on the way out.
        ''' </summary>
        Public Property Attachment_Type As TheAttachmentType
            Get
                Return Me.GetFieldByReference("Attachment_Type").Field_Value
            End Get
            Set(ByVal Value As TheAttachmentType)
                Me.GetFieldByReference("Attachment_Type").Field_Value = CInt(Value).ToString
            End Set
        End Property

#End Region

#Region "New Sub Procedures"

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' There is no explicit MyBase.New call, so VB runs the base class's parameterless
        ''' constructor before these three fields are set. The tag and both type fields are not set
        ''' here.
        ''' </summary>
        Public Sub New(ByVal FileName As String, ByVal FileExtension As String, ByVal GUID As String)
            Me.Attachment_FileName = FileName
            Me.Attachment_FileExtension = FileExtension
            Me.Attachment_GUID = GUID
        End Sub

#End Region

#Region "Functions"

        ''' <summary>
        ''' Putting the GUID in the name lets attachments that share a file name still differ when
        ''' their GUIDs do. For example, "report", GUID "ab12" and ".pdf" give "report_ab12.pdf". No
        ''' dot is added, so the extension must carry its own.
        ''' </summary>
        Public Function GetFileSystemName() As String
            Return Attachment_FileName & "_" & Attachment_GUID & Attachment_FileExtension
        End Function

        ''' <summary>
        ''' Uses the same parts without the GUID, so the example above gives "report.pdf".
        ''' </summary>
        Public Function GetStandardFileName() As String
            Return Attachment_FileName & Attachment_FileExtension
        End Function

#End Region

        ''' <summary>
        ''' Held outside the field store, so unlike the other properties it is not reached through
        ''' GetFieldByReference.
        ''' </summary>
        Private varAttachment_ByteData As Byte()

        Public Property Attachment_ByteData As Byte()
            Get
                Return varAttachment_ByteData
            End Get
            Set(ByVal value As Byte())
                varAttachment_ByteData = value
            End Set
        End Property

    End Class

    <Serializable()> Public Class AttachmentCollection
        Inherits ObjectBaseCollection

#Region "Properties"

        Default Public Property Attachment(ByVal Index As Integer) As Attachment
            Get
                Return MyBase.Item(Index, GetType(Attachment))
            End Get
            Set(ByVal value As Attachment)
                MyBase.Item(Index) = value
            End Set
        End Property

#End Region

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Builds the Attachment from the three name parts and returns whatever Integer the base
        ''' Add gives back.
        ''' </summary>
        Public Overloads Function Add(ByVal FileName As String, ByVal FileExtension As String, ByVal GUID As String) As Integer
            Return MyBase.Add(New Attachment(FileName, FileExtension, GUID))
        End Function

    End Class

End Namespace
