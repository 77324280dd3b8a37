' A string list built on ArrayList. Its Add, Remove and Clear first ask ListManagement to apply
' the change for the collection's ObjectType, and they change the in-memory list only when that
' call returns True. BaseAdd and the string-array constructor fill the list directly without
' consulting ListManagement.
Namespace DranoTro.Components
<Serializable()> Public Class ListCollection
    Inherits System.Collections.ArrayList

    Private varCollectionMode As TheObjectType

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ListItems() As String)
        MyBase.New()
        If Not ListItems Is Nothing Then
            For Each Item As String In ListItems
                MyBase.Add(Item)
            Next
        End If
    End Sub

    Public Overloads Property ObjectType() As TheObjectType
        Get
            Return varCollectionMode
        End Get
        Set(ByVal value As TheObjectType)
            varCollectionMode = value
        End Set
    End Property

    ''' <summary>
    ''' This constructor sets only ObjectType; the other two constructors leave it at the enum's
    ''' default value.
    ''' </summary>
    Public Sub New(ByVal ObjectType As TheObjectType)
        Me.ObjectType = ObjectType
    End Sub

    ''' <summary>
    ''' Overloads adds a String overload beside ArrayList.Add rather than overriding it, so calls
    ''' made through an ArrayList reference or with an Object argument skip the ListManagement
    ''' check.
    ''' </summary>
    Public Overloads Function Add(ByVal ListItem As String) As Boolean
        If (ListManagement.List_Add(Me.ObjectType, ListItem)) = True Then
            MyBase.Add(ListItem)
            Return True
        Else
            Return False
        End If
    End Function

    Public Overloads Function Remove(ByVal ListItem As String) As Boolean
        If (ListManagement.List_Remove(Me.ObjectType, ListItem)) = True Then
            MyBase.Remove(ListItem)
            Return True
        Else
            Return False
        End If
    End Function

    Public Overloads Function Clear() As Boolean

        If (ListManagement.List_RemovalAll(Me.ObjectType)) = True Then
            MyBase.Clear()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the index that ArrayList.Add gives back, boxed as Object.
    ''' </summary>
    Public Function BaseAdd(ByVal ListItem As String) As Object
        Return MyBase.Add(ListItem)
    End Function

End Class
End Namespace
