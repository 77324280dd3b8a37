' Exposes one asset record as typed properties over a generic field store inherited from
' ObjectParent, where every value is found by a reference name through GetFieldByReference and
' read or written as Field_Value. Most properties pass strings through unchanged. The allocation
' type, acquisition date and keep-up-to-date flag are converted on read. The five hardware and
' software collections are created on first read, or when the stored value has another type. An
' asset is either built empty and saved through Create, or wrapped around an existing record's
' fields by FromRecordBase, which must run before any property is read.
Namespace DranoTro.Components
    <Serializable()>
    Public Class Asset
        Inherits ObjectParent

        'Field Access
#Region "Field Access"

        ''' <summary>
        ''' Every plain property follows this pattern: the getter and setter look the field up by a
        ''' fixed reference name on each access, so a typo in the name string breaks only that
        ''' property, and the name must match the field defined for assets.
        ''' </summary>
        Public Property Asset_Name As String
            Get
                ' Field_Value is returned as the property type without an explicit cast, which
                ' depends on VB's implicit conversion; a stored non-string value would be
                ' converted on each read.
                Return GetFieldByReference("Asset_Name").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Name").Field_Value = value
            End Set
        End Property

        Public Property Asset_Product As String
            Get
                Return GetFieldByReference("Asset_Product").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Product").Field_Value = value
            End Set
        End Property

        Public Property Asset_Vendor As String
            Get
                Return GetFieldByReference("Asset_Vendor").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Vendor").Field_Value = value
            End Set
        End Property

        Public Property Asset_Manufacturer As String
            Get
                Return GetFieldByReference("Asset_Manufacturer").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Manufacturer").Field_Value = value
            End Set
        End Property

        Public Property Asset_SerialNo As String
            Get
                Return GetFieldByReference("Asset_SerialNo").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_SerialNo").Field_Value = value
            End Set
        End Property

        Public Property Asset_BarCode As String
            Get
                Return GetFieldByReference("Asset_BarCode").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_BarCode").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' Cost is kept as free text like the other attributes; any numeric parsing or formatting
        ''' is left to the callers.
        ''' </summary>
        Public Property Asset_Cost As String
            Get
                Return GetFieldByReference("Asset_Cost").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Cost").Field_Value = value
            End Set
        End Property

        Public Property Asset_AllocatedTo As String
            Get
                Return GetFieldByReference("Asset_AllocatedTo").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_AllocatedTo").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' The stored value may be a word such as "company" or a number written by the setter; the
        ''' getter accepts both forms and falls back to User when neither can be read.
        ''' </summary>
        Public Property Asset_AllocatedType As TheObjectType
            Get
                Try
                    ' If Field_Value is Nothing, calling ToString on it throws, and the Catch
                    ' below turns that into User.
                    Dim Result As String = (GetFieldByReference("Asset_AllocatedType").Field_Value.ToString)
                    ' Words match case-insensitively, so "Department" and "DEPARTMENT" both give
                    ' TheObjectType.Department; any other text, including digits, falls through to
                    ' the numeric conversion.
                    Select Case Result.ToLower
                        Case "department" : Return TheObjectType.Department
                        Case "company" : Return TheObjectType.Company
                        Case "user" : Return TheObjectType.User
                    End Select

                    ' Values written by this property's setter are digits, so they are always read
                    ' back through this branch rather than the word match above.
                    Return CType(ObjectBase.FormatPropertyValue(GetFieldByReference("Asset_AllocatedType").Field_Value,
                                                                13), TheObjectType)

                Catch ex As Exception

                    ' Any failure in lookup or conversion yields User rather than an exception, so
                    ' a bad stored value is indistinguishable from a genuine User allocation.
                    Return TheObjectType.User

                End Try
            End Get
            Set(ByVal value As TheObjectType)
                ' Stored as the enum's integer as text, e.g. Company becomes its numeric value,
                ' not the word "company"; the getter handles both forms.
                GetFieldByReference("Asset_AllocatedType").Field_Value = CInt(value).ToString
            End Set
        End Property

        Public Property Asset_DateAcquired As String
            Get
                ' The current time from Now() is passed as the second argument on every read, so
                ' the returned string comes from FormatPropertyValue, not straight from the stored
                ' text.
                Return ObjectBase.FormatPropertyValue(GetFieldByReference("Asset_DateAcquired").Field_Value, Now())
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_DateAcquired").Field_Value = value
            End Set
        End Property

        Public Property Asset_Comments As String
            Get
                Return GetFieldByReference("Asset_Comments").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Comments").Field_Value = value
            End Set
        End Property

        Public Property Asset_PartNo As String
            Get
                Return GetFieldByReference("Asset_PartNo").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_PartNo").Field_Value = value
            End Set
        End Property

        Public Property Asset_Support As String
            Get
                Return GetFieldByReference("Asset_Support").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Support").Field_Value = value
            End Set
        End Property

        Public Property Asset_Warranty As String
            Get
                Return GetFieldByReference("Asset_Warranty").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Warranty").Field_Value = value
            End Set
        End Property

        Public Property Asset_PrimaryOwner As String
            Get
                Return GetFieldByReference("Asset_PrimaryOwner").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_PrimaryOwner").Field_Value = value
            End Set
        End Property


        Public Property Asset_PrimaryOwnerContactInformation As String
            Get
                Return GetFieldByReference("Asset_PrimaryOwnerContactInformation").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_PrimaryOwnerContactInformation").Field_Value = value
            End Set
        End Property

        Public Property Asset_ComputerName As String
            Get
                Return GetFieldByReference("Asset_ComputerName").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_ComputerName").Field_Value = value
            End Set
        End Property

        Public Property Asset_Domain As String
            Get
                Return GetFieldByReference("Asset_Domain").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Domain").Field_Value = value
            End Set
        End Property

        Public Property Asset_Monitor As String
            Get
                Return GetFieldByReference("Asset_Monitor").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Monitor").Field_Value = value
            End Set
        End Property

        Public Property Asset_Model As String
            Get
                Return GetFieldByReference("Asset_Model").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Model").Field_Value = value
            End Set
        End Property

        Public Property Asset_Type As String
            Get
                Return GetFieldByReference("Asset_Type").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Type").Field_Value = value
            End Set
        End Property

        Public Property Asset_Bios As String
            Get
                Return GetFieldByReference("Asset_Bios").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Bios").Field_Value = value
            End Set
        End Property

        Public Property Asset_ComputerManufacturer As String
            Get
                Return GetFieldByReference("Asset_ComputerManufacturer").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_ComputerManufacturer").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' Memory sizes and the related values below are kept as text with no unit conversion here;
        ''' whatever string is assigned is returned unchanged.
        ''' </summary>
        Public Property Asset_PhysicalMemoryTotal As String
            Get
                Return GetFieldByReference("Asset_PhysicalMemoryTotal").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_PhysicalMemoryTotal").Field_Value = value
            End Set
        End Property

        Public Property Asset_PhysicalMemoryFree As String
            Get
                Return GetFieldByReference("Asset_PhysicalMemoryFree").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_PhysicalMemoryFree").Field_Value = value
            End Set
        End Property

        Public Property Asset_VirtualMemoryTotal As String
            Get
                Return GetFieldByReference("Asset_VirtualMemoryTotal").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_VirtualMemoryTotal").Field_Value = value
            End Set
        End Property

        Public Property Asset_VirtualMemoryFree As String
            Get
                Return GetFieldByReference("Asset_VirtualMemoryFree").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_VirtualMemoryFree").Field_Value = value
            End Set
        End Property

        Public Property Asset_PageFileSize As String
            Get
                Return GetFieldByReference("Asset_PageFileSize").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_PageFileSize").Field_Value = value
            End Set
        End Property

        Public Property Asset_VideoCardName As String
            Get
                Return GetFieldByReference("Asset_VideoCardName").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_VideoCardName").Field_Value = value
            End Set
        End Property

        Public Property Asset_VideoCardMemory As String
            Get
                Return GetFieldByReference("Asset_VideoCardMemory").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_VideoCardMemory").Field_Value = value
            End Set
        End Property

        Public Property Asset_VideoCardProcessor As String
            Get
                Return GetFieldByReference("Asset_VideoCardProcessor").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_VideoCardProcessor").Field_Value = value
            End Set
        End Property

        Public Property Asset_Mouse As String
            Get
                Return GetFieldByReference("Asset_Mouse").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Mouse").Field_Value = value
            End Set
        End Property

        Public Property Asset_Keyboard As String
            Get
                Return GetFieldByReference("Asset_Keyboard").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Keyboard").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' Field reference names for the collection properties are lowercase and prefixed
        ''' "assets_", unlike the scalar fields; both getter and setter must use the same name.
        ''' </summary>
        Public Property Asset_LogicalDrives As AssetLogicalDriveCollection
            Get
                ' The getter makes sure the field always holds a collection of the expected type
                ' before returning it, so callers can add items without a null check.
                If GetFieldByReference("assets_logical_drives").Field_Value IsNot Nothing Then
                    ' A stored value of any other type is replaced by an empty collection, so its
                    ' previous contents are discarded the first time this property is read.
                    If Not TypeOf GetFieldByReference("assets_logical_drives").Field_Value Is AssetLogicalDriveCollection Then
                        'possible upgrade path
                        GetFieldByReference("assets_logical_drives").Field_Value = New AssetLogicalDriveCollection
                    End If
                Else
                    ' A field with no value gets a new empty collection that is stored back, so
                    ' later reads return that same instance.
                    GetFieldByReference("assets_logical_drives").Field_Value = New AssetLogicalDriveCollection
                End If

                ' The returned object is the one held in the field, so items added through it
                ' become part of the asset's field data without calling the setter.
                Return GetFieldByReference("assets_logical_drives").Field_Value
            End Get
            Set(ByVal value As AssetLogicalDriveCollection)
                GetFieldByReference("assets_logical_drives").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' Same lazy-creation rule as the logical drives: a missing or wrongly typed value is
        ''' replaced by an empty processor collection.
        ''' </summary>
        Public Property Asset_Processors As AssetProcessorCollection
            Get
                If GetFieldByReference("assets_processors").Field_Value IsNot Nothing Then
                    If Not TypeOf GetFieldByReference("assets_processors").Field_Value Is AssetProcessorCollection Then
                        'possible upgrade path
                        GetFieldByReference("assets_processors").Field_Value = New AssetProcessorCollection
                    End If
                Else
                    GetFieldByReference("assets_processors").Field_Value = New AssetProcessorCollection
                End If

                Return GetFieldByReference("assets_processors").Field_Value
            End Get
            Set(ByVal value As AssetProcessorCollection)
                GetFieldByReference("assets_processors").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' Same lazy-creation rule, for printers.
        ''' </summary>
        Public Property Asset_Printers As AssetPrinterCollection
            Get
                If GetFieldByReference("assets_printers").Field_Value IsNot Nothing Then
                    If Not TypeOf GetFieldByReference("assets_printers").Field_Value Is AssetPrinterCollection Then
                        'possible upgrade path
                        GetFieldByReference("assets_printers").Field_Value = New AssetPrinterCollection
                    End If
                Else
                    GetFieldByReference("assets_printers").Field_Value = New AssetPrinterCollection
                End If

                Return GetFieldByReference("assets_printers").Field_Value
            End Get
            Set(ByVal value As AssetPrinterCollection)
                GetFieldByReference("assets_printers").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' Same lazy-creation rule, for network adapters.
        ''' </summary>
        Public Property Asset_Adapters As AssetNetworkAdapterCollection
            Get
                If GetFieldByReference("assets_adapters").Field_Value IsNot Nothing Then
                    If Not TypeOf GetFieldByReference("assets_adapters").Field_Value Is AssetNetworkAdapterCollection Then
                        'possible upgrade path
                        GetFieldByReference("assets_adapters").Field_Value = New AssetNetworkAdapterCollection
                    End If
                Else
                    GetFieldByReference("assets_adapters").Field_Value = New AssetNetworkAdapterCollection
                End If

                Return GetFieldByReference("assets_adapters").Field_Value
            End Get
            Set(ByVal value As AssetNetworkAdapterCollection)
                GetFieldByReference("assets_adapters").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' Same lazy-creation rule, stored under the field "assets_software" although the property
        ''' is named for installed software.
        ''' </summary>
        Public Property Asset_InstalledSoftware As AssetSoftwareCollection
            Get
                If GetFieldByReference("assets_software").Field_Value IsNot Nothing Then
                    If Not TypeOf GetFieldByReference("assets_software").Field_Value Is AssetSoftwareCollection Then
                        'possible upgrade path
                        GetFieldByReference("assets_software").Field_Value = New AssetSoftwareCollection
                    End If
                Else
                    GetFieldByReference("assets_software").Field_Value = New AssetSoftwareCollection
                End If

                Return GetFieldByReference("assets_software").Field_Value
            End Get
            Set(ByVal value As AssetSoftwareCollection)
                GetFieldByReference("assets_software").Field_Value = value
            End Set
        End Property

        Public Property Asset_OperatingSystemName As String
            Get
                Return GetFieldByReference("Asset_OperatingSystemName").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_OperatingSystemName").Field_Value = value
            End Set
        End Property

        Public Property Asset_OperatingSystemVersion As String
            Get
                Return GetFieldByReference("Asset_OperatingSystemVersion").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_OperatingSystemVersion").Field_Value = value
            End Set
        End Property

        Public Property Asset_OperatingSystemManufacturer As String
            Get
                Return GetFieldByReference("Asset_OperatingSystemManufacturer").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_OperatingSystemManufacturer").Field_Value = value
            End Set
        End Property

        Public Property Asset_OperatingSystemWindowsDirectory As String
            Get
                Return GetFieldByReference("Asset_OperatingSystemWindowsDirectory").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_OperatingSystemWindowsDirectory").Field_Value = value
            End Set
        End Property

        Public Property Asset_OperatingSystemLocale As String
            Get
                Return GetFieldByReference("Asset_OperatingSystemLocale").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_OperatingSystemLocale").Field_Value = value
            End Set
        End Property

        Public Property Asset_SoundDevice As String
            Get
                Return GetFieldByReference("Asset_SoundDevice").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_SoundDevice").Field_Value = value
            End Set
        End Property

        Public Property Asset_Host As String
            Get
                Return GetFieldByReference("Asset_Host").Field_Value
            End Get
            Set(ByVal value As String)
                GetFieldByReference("Asset_Host").Field_Value = value
            End Set
        End Property

        ''' <summary>
        ''' The flag is stored as the text "True" or "False" and converted back with CBool on read.
        ''' </summary>
        Public Property Asset_KeepUpToDate As Boolean
            Get
                ' False is passed to FormatPropertyValue along with the stored value, and the
                ' result is converted with CBool.
                Return CBool(ObjectBase.FormatPropertyValue(GetFieldByReference("Asset_KeepUpToDate").Field_Value, False))
            End Get
            Set(ByVal value As Boolean)
                ' Boolean.ToString writes "True" or "False", which CBool in the getter reads back
                ' to the same value.
                GetFieldByReference("Asset_KeepUpToDate").Field_Value = value.ToString
            End Set
        End Property


#End Region

        ''' <summary>
        ''' Sets the storage path first, then runs the parameterless Create, so an empty path given
        ''' here still becomes "\Assets".
        ''' </summary>
        Public Shadows Function Create(Path As String) As Response

            Me.Path = Path

            Return Create()

        End Function

        ''' <summary>
        ''' Shadows hides the base class's Create, so the call is resolved by the reference's
        ''' declared type: through a base-typed reference the base version runs instead of this one.
        ''' </summary>
        Public Shadows Function Create() As Response

            ' VB string equality treats Nothing as equal to "", so an unset Path is also replaced
            ' by the default folder.
            If Path = "" Then
                Path = "\Assets"
            End If

            ' The result is assigned to the function name, so the Response from
            ' AssetManagement.Asset_Create is what Create returns.
            Create = AssetManagement.Asset_Create(Me)

        End Function

        ''' <summary>
        ''' The parameterless constructor leaves the field store as ObjectParent sets it up;
        ''' FromRecordBase relies on being able to build an empty asset and then attach fields.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Wraps an already loaded record as an Asset by attaching its field collection and table,
        ''' so the typed properties read the record's existing fields instead of loading anything.
        ''' </summary>
        Public Shared Function FromRecordBase(ByVal ObjectBase As ObjectBase) As Asset
            Dim A As New Asset
            ' The parameter named ObjectBase refers here to the passed record, not the ObjectBase
            ' type used elsewhere in this class.
            A.ObjectFieldCollection = ObjectBase.ObjectFieldCollection
            A.ObjectTable = ObjectBase.ObjectTable
            Return A
        End Function

        ''' <summary>
        ''' Builds a display label such as "Department: Sales" from the allocated-to text and
        ''' allocation type, and returns "" when nothing is allocated.
        ''' </summary>
        Public Function GenerateAllocatedToString() As String
            Try
                ' Comparing with Nothing is also true for "", and AndAlso skips Trim when the
                ' value is Nothing, so null, empty and whitespace-only text all give "".
                If Not Asset_AllocatedTo = Nothing AndAlso Not Asset_AllocatedTo.Trim.Length = 0 Then
                    ' The type comes from Asset_AllocatedType, so an unreadable stored type is
                    ' labelled "User:".
                    Select Case Asset_AllocatedType
                        Case TheObjectType.Company
                            Return "Company: " & Asset_AllocatedTo
                        Case TheObjectType.Department
                            Return "Department: " & Asset_AllocatedTo
                        Case TheObjectType.Location
                            Return "Location: " & Asset_AllocatedTo
                        Case TheObjectType.User
                            Return "User: " & Asset_AllocatedTo
                    End Select
                Else
                    Return ""
                End If
            Catch ex As Exception
                ' If anything throws while building the label, the raw allocated-to text is
                ' returned without a prefix.
                Return Asset_AllocatedTo
            End Try
        End Function

        ''' <summary>
        ''' Delegates to FieldManagement with the asset object type, so the returned names depend
        ''' only on the query policy passed in.
        ''' </summary>
        Public Shared Function GenerateFieldList(ByVal QueryPolicyType As FendeTix.DranoTro.Components.Fields.FieldQueryPolicy) As String()
            Return FieldManagement.Field_GetFieldNameList(QueryPolicyType, TheObjectType.Asset)
        End Function

    End Class


End Namespace
