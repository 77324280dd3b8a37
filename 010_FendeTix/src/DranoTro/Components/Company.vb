Imports System.Data.SqlClient
Imports FendeTix.DranoTro.Components

Namespace DranoTro.Components

  ''' <summary>
  ''' Represents a company object.
  ''' </summary>
  <Serializable()> Public Class Company
    Inherits ObjectParent

    ''' <summary>
    ''' Builds a Company from a generic record by assigning its field collection and table to the
    ''' new object. Any other state keeps a new Company's defaults.
    ''' </summary>
    Public Shared Function FromRecordBase(ByVal ObjectBase As ObjectBase) As Company
      Dim myCompany As New Company
      myCompany.ObjectFieldCollection = ObjectBase.ObjectFieldCollection
      myCompany.ObjectTable = ObjectBase.ObjectTable
      Return myCompany
    End Function


    ''' <summary>
    ''' Gets or Sets the company name.
    ''' </summary>
    Public Property Company_Name() As String
      Get
        ' Field_Value is converted to String on read, and a Nothing value stays Nothing.
        Return Me.GetFieldByReference("Company_Name").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_Name").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets whether this company is a client.
    ''' </summary>
    Public Property Company_IsClient() As Boolean
      Get
        ' False is passed to FormatPropertyValue for this flag, as for IsVendor and
        ' IsManufacturer, matching the Boolean return type.
        Return MyBase.FormatPropertyValue(Me.GetFieldByReference("Company_IsClient").Field_Value, False)
      End Get
      Set(ByVal Value As Boolean)
        Me.GetFieldByReference("Company_IsClient").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets whether this company is a vendor.
    ''' </summary>
    Public Property Company_IsVendor() As Boolean
      Get
        Return MyBase.FormatPropertyValue(Me.GetFieldByReference("Company_IsVendor").Field_Value, False)
      End Get
      Set(ByVal Value As Boolean)
        Me.GetFieldByReference("Company_IsVendor").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets wehter a company is a manufacturer
    ''' </summary>
    Public Property Company_IsManufacturer() As Boolean
      Get
        Return MyBase.FormatPropertyValue(Me.GetFieldByReference("Company_IsManufacturer").Field_Value, False)
      End Get
      Set(ByVal Value As Boolean)
        Me.GetFieldByReference("Company_IsManufacturer").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the phone number.
    ''' </summary>
    Public Property Company_Phone1() As String
      Get
        Return Me.GetFieldByReference("Company_Phone1").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_Phone1").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or sets the fax phone number.
    ''' </summary>
    Public Property Company_Fax() As String
      Get
        Return Me.GetFieldByReference("Company_Fax").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_Fax").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the company street1.
    ''' </summary>
    Public Property Company_Street1() As String
      Get
        Return Me.GetFieldByReference("Company_Street1").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_Street1").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the company street2.
    ''' </summary>
    Public Property Company_Street2() As String
      Get
        Return Me.GetFieldByReference("Company_Street2").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_Street2").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the company City.
    ''' </summary>
    Public Property Company_City() As String
      Get
        Return Me.GetFieldByReference("Company_City").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_City").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the company State.
    ''' </summary>
    Public Property Company_State() As String
      Get
        Return Me.GetFieldByReference("Company_State").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_State").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the company Zip code.
    ''' </summary>
    Public Property Company_Zip() As String
      Get
        Return Me.GetFieldByReference("Company_Zip").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_Zip").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the company country.
    ''' </summary>
    Public Property Company_Country() As String
      Get
        Return Me.GetFieldByReference("Company_Country").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_Country").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the notes for the company.
    ''' </summary>
    Public Property Company_Notes() As String
      Get
        Return Me.GetFieldByReference("Company_Notes").Field_Value
      End Get
      Set(ByVal Value As String)
        Me.GetFieldByReference("Company_Notes").Field_Value = Value
      End Set
    End Property

    ''' <summary>
    ''' The given path always replaces the current one, so passing "" or Nothing means the default
    ''' folder.
    ''' </summary>
    Public Overloads Function Create(ByVal Path As String) As Response
      Me.Path = Path
      Return Me.Create()
    End Function

    Public Overloads Function Create() As Response
      ' A Nothing path compares equal to "" in Visual Basic, so it also gets \Companies.
      If Me.Path = "" Then Me.Path = "\Companies"
      Return CompanyManagement.Company_Create(Me)
    End Function

    ''' <summary>
    ''' Shared, so a field list can be built without a Company instance. The policy picks which
    ''' Company field names are returned.
    ''' </summary>
    Public Shared Function GenerateFieldList(ByVal QueryPolicyType As Fields.FieldQueryPolicy) As String()
      Return FieldManagement.Field_GetFieldNameList(QueryPolicyType, TheObjectType.Company)
    End Function
  End Class

End Namespace
