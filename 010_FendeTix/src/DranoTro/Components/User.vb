' Represents a user record in the "users" table, where each property maps to a named field of the
' inherited field collection. Text values are returned as stored, while some are converted or
' defaulted on read. The security policy is kept as serialized text and the notes as a collection
' object in the field itself, and both getters return a default instance instead of Nothing.
' Creation goes through UserManagement, with the path defaulting to "\Users" when none is set.
Namespace DranoTro.Components
<Serializable()> <Xml.Serialization.XmlInclude(GetType(UserNote))> Public Class User : Inherits ObjectParent

#Region "Constructors"

    Public Sub New()
        MyBase.New()
        ObjectTable = "users"
    End Sub

    ''' <summary>
    ''' Builds a User around an existing record by assigning its field collection and table, without
    ''' loading anything.
    ''' </summary>
    Public Shared Function FromRecordBase(ByVal ObjectBase As ObjectBase) As User
        Dim NewUser As New User
        NewUser.ObjectFieldCollection = ObjectBase.ObjectFieldCollection
        NewUser.ObjectTable = ObjectBase.ObjectTable
        Return NewUser
    End Function

#End Region

#Region "Properties"

    Public Property User_Name() As String
        Get
            Return CStr(Me.GetFieldByReference("User_Name").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_Name").Field_Value = value
        End Set
    End Property

    Public Property User_Password() As String
        Get
            Return CStr(Me.GetFieldByReference("User_Password").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_Password").Field_Value = value
        End Set
    End Property

    Public Property User_Phone() As String
        Get
            Return CStr(GetFieldByReference("User_Phone").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_Phone").Field_Value = value
        End Set
    End Property

    Public Property User_SecurityRestrictions() As UserSecurityPolicy
        Get
            Dim ReportSecurityPolicy As New UserSecurityPolicy
            Try
                Dim preDeserialized As String = CStr(Me.GetFieldByReference("User_SecurityRestrictions").Field_Value)
                ' An empty stored value yields a default policy without attempting
                ' deserialization.
                If preDeserialized = Nothing Then
                    ReportSecurityPolicy = New UserSecurityPolicy
                    Exit Try
                End If

                ReportSecurityPolicy = CType(dtFunctions.GetDeserializedClass(preDeserialized, GetType(UserSecurityPolicy)), UserSecurityPolicy)
            Catch ex As Exception
                ReportSecurityPolicy = New UserSecurityPolicy
            Finally
                'Perform nothing
            End Try
            ' Deserialization can fail or return Nothing; both cases end in a new default policy.
            If ReportSecurityPolicy Is Nothing Then
                ReportSecurityPolicy = New UserSecurityPolicy
            End If
            Return ReportSecurityPolicy
        End Get
        Set(ByVal value As UserSecurityPolicy)
            ' A Nothing value makes value.GetType throw, and the swallowed exception leaves the
            ' stored policy unchanged.
            Try
                Me.GetFieldByReference("User_SecurityRestrictions").Field_Value = dtFunctions.GetSerializedClass(value, value.GetType)
            Catch ex As Exception
                'Do nothing
            End Try
        End Set
    End Property

    Public Property User_Type() As Integer
        Get
            Dim fieldObject = Me.GetFieldByReference("User_Type").Field_Value
            ' An empty value reads as 0; otherwise the stored text is converted with CInt.
            If Not fieldObject = Nothing Then
                Return CInt(fieldObject)
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            Me.GetFieldByReference("User_Type").Field_Value = value.ToString
        End Set
    End Property

    Public Property User_LastName() As String
        Get
            Return CStr(Me.GetFieldByReference("User_LastName").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_LastName").Field_Value = value
        End Set
    End Property

    Public Property User_FirstName() As String
        Get
            Return CStr(Me.GetFieldByReference("User_FirstName").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_FirstName").Field_Value = value
        End Set
    End Property

    Public Property User_Email() As String
        Get
            Dim fieldObject = Me.GetFieldByReference("User_Email").Field_Value
            Dim fieldString = FormatPropertyValueToString(fieldObject, "")
            ' Trailing whitespace is trimmed on every read, while the setter stores the value as
            ' given.
            Return fieldString.ToString.TrimEnd()
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_Email").Field_Value = value
        End Set
    End Property

    Public Property User_Department() As String
        Get
            Return CStr(Me.GetFieldByReference("User_Department").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_Department").Field_Value = value
        End Set
    End Property

    Public Property User_Location() As String
        Get
            Return CStr(Me.GetFieldByReference("User_Location").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_Location").Field_Value = value
        End Set
    End Property

    Public Property User_Comments() As String
        Get
            Return CStr(Me.GetFieldByReference("User_Comments").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_Comments").Field_Value = value
        End Set
    End Property

    Public Property User_Company() As String
        Get
            Return CStr(Me.GetFieldByReference("User_Company").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_Company").Field_Value = value
        End Set
    End Property

    Public Property User_HourlyRate() As String
        Get
            Return CStr(Me.GetFieldByReference("User_HourlyRate").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("User_HourlyRate").Field_Value = value
        End Set
    End Property

    Public Property User_Notes() As UserNotesCollection
        Get
            ' Any value that is Nothing or not a UserNotesCollection is replaced by a new empty
            ' collection written into the field, so edits to the returned collection stay in the
            ' record.
            If Me.GetFieldByReference("users_notes").Field_Value IsNot Nothing Then
                If Not TypeOf (Me.GetFieldByReference("users_notes").Field_Value) Is UserNotesCollection Then
                    Me.GetFieldByReference("users_notes").Field_Value = New UserNotesCollection
                End If
            Else
                Me.GetFieldByReference("users_notes").Field_Value = New UserNotesCollection
            End If
            Return CType(Me.GetFieldByReference("users_notes").Field_Value, UserNotesCollection)
        End Get
        Set(ByVal value As UserNotesCollection)
            Me.GetFieldByReference("users_notes").Field_Value = value
        End Set
    End Property

    Public Property User_AuthenticateActiveDirectory() As Boolean
        Get
            Dim fieldObject = Me.GetFieldByReference("User_AuthenticateActiveDirectory").Field_Value
            ' Only the exact texts "True" and "False" are recognised; anything else, including an
            ' empty value, is overwritten with "False".
            Select Case fieldObject
                Case "True"
                    Return True
                Case "False"
                    Return False
                Case Else
                    'The value has not been set, default to false
                    Me.GetFieldByReference("User_AuthenticateActiveDirectory").Field_Value = False.ToString()
                    Return False
            End Select

        End Get
        Set(ByVal value As Boolean)
            Me.GetFieldByReference("User_AuthenticateActiveDirectory").Field_Value = value.ToString
        End Set
    End Property

#End Region

#Region "Methods"

    'Overloadings
    Public Overloads Function Create(ByVal Path As String) As Response
        Me.Path = Path
        Return Me.Create()
    End Function

    Public Overloads Function Create() As Response
        ' An empty path falls back to "\Users" before UserManagement creates the record.
        If Me.Path = "" Then Me.Path = "\Users"
        Return UserManagement.User_Create(Me)
    End Function

    ''' <summary>
    ''' Field names for users under the given query policy, taken from FieldManagement.
    ''' </summary>
    Public Shared Function GenerateFieldList(ByVal QueryPolicyType As Fields.FieldQueryPolicy) As String()
        Return FieldManagement.Field_GetFieldNameList(QueryPolicyType, TheObjectType.User)
    End Function


#End Region

End Class
End Namespace
