' Defines bulletins, follow-ups and correspondence records whose scalar values are kept as named
' fields read and written through GetFieldByReference. A Bulletin holds its recipients as a
' BulletinUserCollection in the "bulletins_users" field. GenerateUserString flattens those
' recipients into text, and GenerateContentListItem places that text in a fixed-position row.
' Creating a bulletin goes through Create, which fills in a default path before handing the object
' to Bulletin_Create. FollowUp links to a parent object by identifier and type, and
' CorrespondenceCollection gives typed access to Correspondence items.
#Region "Imports"
Imports FendeTix.DranoTro.Components.Globals
Imports FendeTix.DranoTro.Components.BulletinManagement
Imports System
Imports System.Data.SqlClient
Imports System.Linq
Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports System.Collections
#End Region

Namespace DranoTro.Components

    <Serializable()> Public Class Bulletin
        Inherits ObjectParent

#Region "Properties"

        ''' <summary>
        ''' The getter repairs the field before returning it. If the field is Nothing or holds
        ''' anything other than a BulletinUserCollection, it is replaced by a new empty collection.
        ''' Callers can therefore enumerate or Add without a null check, but a stored value of
        ''' another type is discarded.
        ''' </summary>
        Public Property Bulletin_Usernames() As BulletinUserCollection
            Get
                If Me.GetFieldByReference("bulletins_users").Field_Value IsNot Nothing Then
                    If Not TypeOf (Me.GetFieldByReference("bulletins_users").Field_Value) Is BulletinUserCollection Then
                        Me.GetFieldByReference("bulletins_users").Field_Value = New BulletinUserCollection
                    End If
                Else
                    Me.GetFieldByReference("bulletins_users").Field_Value = New BulletinUserCollection
                End If
                Return Me.GetFieldByReference("bulletins_users").Field_Value
            End Get
            Set(ByVal Value As BulletinUserCollection)
                Me.GetFieldByReference("bulletins_users").Field_Value = Value
            End Set
        End Property
        Public Property Bulletin_Summary() As String
            Get
                Return Me.GetFieldByReference("Bulletin_Summary").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Bulletin_Summary").Field_Value = value
            End Set
        End Property
        Public Property Bulletin_Description() As String
            Get
                Return Me.GetFieldByReference("Bulletin_Description").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Bulletin_Description").Field_Value = value
            End Set
        End Property
        Public Property Bulletin_ExpirationDate() As String
            Get
                Return Me.GetFieldByReference("Bulletin_ExpirationDate").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Bulletin_ExpirationDate").Field_Value = value
            End Set
        End Property
        ''' <summary>
        ''' Unlike the enum-backed properties elsewhere in these files, the setter stores the
        ''' Boolean itself rather than its text.
        ''' </summary>
        Public Property Bulletin_Notify() As Boolean
            Get
                Return FormatPropertyValue(GetFieldByReference("Bulletin_Notify").Field_Value, False)
            End Get
            Set(ByVal value As Boolean)
                Me.GetFieldByReference("Bulletin_Notify").Field_Value = value
            End Set
        End Property
        Public Property Bulletin_DatePosted() As String
            Get
                Return Me.GetFieldByReference("Bulletin_DatePosted").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Bulletin_DatePosted").Field_Value = value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Builds the recipient list from Bulletin_Usernames. Without commas, each name is prefixed
        ''' by a space, so users "ann" and "bob" give " ann bob" with a leading space. With commas,
        ''' the first name starts the string and later names follow ", ", giving "ann, bob". With no
        ''' users the loop never runs and Nothing is returned.
        ''' </summary>
        Public Function GenerateUserString(ByVal WithCommas As Boolean) As String
            Dim FirstPass As Boolean = True
            Dim Users_String As String
            For Each User As BulletinUser In Bulletin_Usernames
                If WithCommas = False Then
                    Users_String = Users_String & " " & User.Username
                ElseIf WithCommas = FirstPass Then
                    ' The position comes from IndexOf on each pass, not from a loop counter. Index
                    ' 0 starts a fresh string, which replaces the Nothing the variable begins
                    ' with.
                    Dim Counter As Integer = Bulletin_Usernames.IndexOf(User)
                    If Counter = 0 Then
                        Users_String = User.Username
                    Else
                        Users_String = Users_String & ", " & User.Username
                    End If
                End If
            Next
            Return Users_String
        End Function
        ''' <summary>
        ''' Returns six values in a fixed order: identifier, comma-separated users, summary,
        ''' description, expiration date and date posted. Dim Object_Array(5) gives indices 0 to 5.
        ''' </summary>
        Public Function GenerateContentListItem() As Object()
            Dim Object_Array(5) As Object
            Object_Array(0) = Me.Identifier
            Object_Array(1) = GenerateUserString(True)
            Object_Array(2) = Me.Bulletin_Summary
            Object_Array(3) = Me.Bulletin_Description
            Object_Array(4) = Me.Bulletin_ExpirationDate
            Object_Array(5) = Me.Bulletin_DatePosted
            Return Object_Array
        End Function
        <XmlIgnore()> Private Bulletin_SMTP As String
        <XmlIgnore()> Private Bulletin_AdminEmail As String
        <XmlIgnore()> Private Bulletin_Subject As String
        <XmlIgnore()> Private Bulletin_Body As String
        <XmlIgnore()> Private Bulletin_UserCollection As ArrayList
        <XmlIgnore()> Private Bulletin_ErrorUsers As New ArrayList

        ''' <summary>
        ''' Sets Path and then runs the parameterless Create, so the default path there applies only
        ''' when the given path is empty.
        ''' </summary>
        Public Function Create(ByVal Path As String) As Response
            Me.Path = Path
            Return Create()
        End Function
        Public Function Create() As Response
            ' An empty Path falls back to "\Bulletins" before the object is passed to
            ' Bulletin_Create, whose Response is returned unchanged.
            If Me.Path = "" Then Me.Path = "\Bulletins"
            Return Bulletin_Create(Me)
        End Function

    End Class

#Region "Bulletin Users"

    ''' <summary>
    ''' Wraps one recipient name, kept in the "Bulletin_Username" field.
    ''' </summary>
    <Serializable()> Public Class BulletinUser
        Inherits ObjectBase

#Region "Properties"

        Public Property Username() As String
            Get
                Return Me.GetFieldByReference("Bulletin_Username").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Bulletin_Username").Field_Value = value
            End Set
        End Property

#End Region

    End Class

    <Serializable()> Public Class BulletinUserCollection
        Inherits ObjectBaseCollection

        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        ''' Wraps the plain name in a new BulletinUser so callers can add recipients by name alone.
        ''' The result is whatever the base Add returns.
        ''' </summary>
        Public Overloads Function Add(ByVal Name As String) As Integer
            Dim NewUser As New BulletinUser
            NewUser.Username = Name
            Return MyBase.Add(NewUser)
        End Function
        Default Public Overloads Property User(ByVal Index As Integer) As BulletinUser
            Get
                Return MyBase.Item(Index, GetType(BulletinUser))
            End Get
            Set(ByVal Value As BulletinUser)
                MyBase.Item(Index) = Value
            End Set
        End Property
        ''' <summary>
        ''' Each stored ObjectBase is converted to BulletinUser with ConvertTo, and only its
        ''' Username is kept. ArrayList.ToArray(GetType(String)) then builds a String-typed array,
        ''' so users ann and bob give {"ann", "bob"}.
        ''' </summary>
        Public Function ToArray() As String()
            Dim ArrayList As New ArrayList
            For Each tObjectBase As ObjectBase In Me

                Dim ConvertObject As BulletinUser
                ConvertObject = tObjectBase.ConvertTo(GetType(BulletinUser))
                ArrayList.Add(ConvertObject.Username)

            Next
            Return ArrayList.ToArray(GetType(String))
        End Function
        ''' <summary>
        ''' Does the same walk as ToArray but hands back the ArrayList of names, which is the shape
        ''' FromArrayList takes.
        ''' </summary>
        Public Function ToArrayList() As ArrayList
            Dim ArrayList As New ArrayList
            For Each tObjectBase As ObjectBase In Me

                Dim ConvertObject As BulletinUser
                ConvertObject = tObjectBase.ConvertTo(GetType(BulletinUser))
                ArrayList.Add(ConvertObject.Username)

            Next
            Return ArrayList
        End Function
        ''' <summary>
        ''' Clear runs first, so the list replaces the current users rather than adding to them.
        ''' Each element is converted to String as the loop reads it and becomes a new BulletinUser
        ''' that carries only its name.
        ''' </summary>
        Public Sub FromArrayList(ByVal ArrayList As ArrayList)
            Clear()
            For Each User As String In ArrayList
                Add(User)
            Next
        End Sub

    End Class

#End Region

#Region "Follow Up Object Interaction"

    <Serializable()> Public Class FollowUp
        Inherits ObjectParent

#Region "Properties"

        Public Property FollowUp_Summary() As String
            Get
                Return Me.GetFieldByReference("FollowUp_Summary").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("FollowUp_Summary").Field_Value = value
            End Set
        End Property
        Public Property FollowUp_Message() As String
            Get
                Return Me.GetFieldByReference("FollowUp_Message").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("FollowUp_Message").Field_Value = value
            End Set
        End Property
        Public Property FollowUp_DateDispatched() As String
            Get
                Return Me.GetFieldByReference("FollowUp_DateDispatched").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("FollowUp_DateDispatched").Field_Value = value
            End Set
        End Property
        ''' <summary>
        ''' The setter stores the identifier as text, so 42 becomes "42". The getter relies on VB's
        ''' implicit conversion back to Integer.
        ''' </summary>
        Public Property FollowUp_ObjectParent_Identifier() As Integer
            Get
                Return Me.GetFieldByReference("FollowUp_ObjectParent_Identifier").Field_Value
            End Get
            Set(ByVal Value As Integer)
                Me.GetFieldByReference("FollowUp_ObjectParent_Identifier").Field_Value = Value.ToString
            End Set
        End Property
        ''' <summary>
        ''' Stored as the enum's integer text, like the identifier above, and converted back
        ''' implicitly.
        ''' </summary>
        Public Property FollowUp_ObjectParent_Type() As TheObjectType
            Get
                Return Me.GetFieldByReference("FollowUp_ObjectParent_Type").Field_Value
            End Get
            Set(ByVal Value As TheObjectType)
                Me.GetFieldByReference("FollowUp_ObjectParent_Type").Field_Value = CInt(Value).ToString
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Returns five values by position, starting with the literal label "Follow-up", then the
        ''' identifier, summary, parent identifier and dispatch date. Unlike Bulletin's row,
        ''' position 0 holds a label, not the identifier.
        ''' </summary>
        Public Function GenerateContentListItem() As Object()
            Dim Object_Array(4) As Object
            Object_Array(0) = "Follow-up"
            Object_Array(1) = Identifier
            Object_Array(2) = FollowUp_Summary
            Object_Array(3) = FollowUp_ObjectParent_Identifier
            Object_Array(4) = FollowUp_DateDispatched
            Return Object_Array
        End Function

    End Class

#End Region

    ''' <summary>
    ''' Holds one message as named fields. All of them are plain strings, dates included, except the
    ''' sent flag.
    ''' </summary>
    <Serializable()> Public Class Correspondence
        Inherits ObjectBase

#Region "Properties"

        Public Property Correspondence_Subject() As String
            Get
                Return Me.GetFieldByReference("Correspondence_Subject").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Correspondence_Subject").Field_Value = value
            End Set
        End Property
        Public Property Correspondence_UniqueId() As String
            Get
                Return Me.GetFieldByReference("Correspondence_UniqueId").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Correspondence_UniqueId").Field_Value = value
            End Set
        End Property
        Public Property Correspondence_Body() As String
            Get
                Return Me.GetFieldByReference("Correspondence_Body").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Correspondence_Body").Field_Value = value
            End Set
        End Property
        Public Property Correspondence_Date() As String
            Get
                Return Me.GetFieldByReference("Correspondence_Date").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Correspondence_Date").Field_Value = value
            End Set
        End Property
        Public Property Correspondence_From() As String
            Get
                Return Me.GetFieldByReference("Correspondence_From").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Correspondence_From").Field_Value = value
            End Set
        End Property
        Public Property Correspondence_To() As String
            Get
                Return Me.GetFieldByReference("Correspondence_To").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Correspondence_To").Field_Value = value
            End Set
        End Property
        Public Property Correspondence_Sent() As Boolean
            Get
                Return FormatPropertyValue(Me.GetFieldByReference("Correspondence_Sent").Field_Value, False)
            End Get
            Set(ByVal value As Boolean)
                Me.GetFieldByReference("Correspondence_Sent").Field_Value = value
            End Set
        End Property

#End Region

    End Class

    <Serializable()> Public Class CorrespondenceCollection
        Inherits ObjectBaseCollection

#Region "Properties"

        ''' <summary>
        ''' Reads go through the base Item overload that takes GetType(Correspondence), so callers
        ''' get typed items. Writes store the value unchanged.
        ''' </summary>
        Default Public Property Correspondence(ByVal Index As Integer) As Correspondence
            Get
                Return MyBase.Item(Index, GetType(Correspondence))
            End Get
            Set(ByVal value As Correspondence)
                MyBase.Item(Index) = value
            End Set
        End Property

#End Region

#Region "Sub Procedures"

        Public Sub New()
            MyBase.New()
        End Sub

#End Region

        Public Function Add(ByVal Correspondence As Correspondence) As Integer
            Return MyBase.Add(Correspondence)
        End Function

    End Class

End Namespace
