' Keeps name/value records and a collection that looks them up by name. Each RelatedItem property
' reads and writes a field held by ObjectBase under a fixed reference name, so the record's data
' lives in the base class's field set rather than in private fields. RelatedItemCollection builds
' name lookups on ObjectBaseCollection; they return or update the first match and append a new
' item when nothing matches.
Namespace DranoTro.Components
<Serializable()> Public Class RelatedItem
    Inherits ObjectBase

    Public Property Item_Name As String
        Get
            Return GetFieldByReference("Related_Item_Name").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Related_Item_Name").Field_Value = value
        End Set
    End Property

    Public Property Item_Value As String

        Get
            Return GetFieldByReference("Related_Item_Value").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Related_Item_Value").Field_Value = value
        End Set
    End Property

    Public Property Item_Value2 As String
        Get
            Return GetFieldByReference("Related_Item_Value2").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Related_Item_Value2").Field_Value = value
        End Set
    End Property

    Public Property Item_Meta As String
        Get
            Return GetFieldByReference("Related_Meta").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Related_Meta").Field_Value = value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' These constructors write through the properties, so they depend on GetFieldByReference
    ''' finding the named fields on a freshly built object.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        Me.Item_Name = Name
    End Sub

    Public Sub New(ByVal Name As String, ByVal Value As String)
        Me.Item_Name = Name
        Me.Item_Value = Value
    End Sub

    Public Sub New(ByVal Name As String, ByVal Value As String, ByVal Value2 As String)
        Me.Item_Name = Name
        Me.Item_Value = Value
        Me.Item_Value2 = Value2
    End Sub
End Class
<Serializable()> Public Class RelatedItemCollection
    Inherits ObjectBaseCollection

    Public Sub New()

    End Sub

    Default Public Shadows Property Item(ByVal Index As Integer) As RelatedItem
        Get
            ' Reads through MyBase.Item with the RelatedItem type and casts the result; the setter
            ' stores through the base indexer.
            Return CType(MyBase.Item(Index, GetType(RelatedItem)), RelatedItem)
        End Get
        Set(ByVal Value As RelatedItem)
            MyBase.Item(Index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Both names are trimmed before comparison, so " A" and "A " match. The getter returns the
    ''' first match's Item_Value, or an empty string when none matches; the setter updates the first
    ''' match or appends a new item with this name and value.
    ''' </summary>
    Default Public Shadows Property Item(ByVal Name As String) As String
        Get
            For Each RelatedItem As RelatedItem In Me
                If RelatedItem.Item_Name.Trim = Name.Trim Then
                    Return RelatedItem.Item_Value
                End If
            Next
            Return ""
        End Get
        Set(ByVal value As String)
            For Each values As RelatedItem In Me
                If values.Item_Name.Trim = Name.Trim Then
                    values.Item_Value = value
                    Exit Property
                End If
            Next
            Add(Name, value)
        End Set
    End Property

    ''' <summary>
    ''' The setter copies only Item_Value and Item_Value2 into an existing match, leaving its
    ''' Item_Meta and name as they were; with no match it adds the passed object itself.
    ''' </summary>
    Public Property ItemByNameAsRelatedItem(ByVal Name As String) As RelatedItem
        Get
            For Each Item As RelatedItem In Me
                If Item.Item_Name.Trim = Name.Trim Then
                    Return Item
                End If
            Next
            Return Nothing
        End Get
        Set(ByVal value As RelatedItem)
            For Each Item As RelatedItem In Me
                If Item.Item_Name.Trim = Name.Trim Then
                    Item.Item_Value = value.Item_Value
                    Item.Item_Value2 = value.Item_Value2
                    Exit Property
                End If
            Next
            Add(value)
        End Set
    End Property

    Public Shadows Function Add(ByVal RelatedItem As RelatedItem) As Integer
        Return MyBase.Add(RelatedItem)
    End Function

    Public Shadows Function Add(ByVal Name As String, ByVal Value As String) As Integer
        Return MyBase.Add(New RelatedItem(Name, Value))
    End Function

    Public Shadows Function Add(ByVal Name As String) As Integer
        Return MyBase.Add(New RelatedItem(Name))
    End Function

    ''' <summary>
    ''' Returns True for the first item whose Item_Value equals Value under VB's = comparison; with
    ''' no match, the function ends without a Return and yields False.
    ''' </summary>
    Public Shadows Function ContainsValue(ByVal Value As Object) As Boolean
        For Each RelatedItem As RelatedItem In Me
            If RelatedItem.Item_Value = Value Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Unlike the indexers, this compares names exactly, without trimming. Matches are collected
    ''' first and removed in a second pass rather than during the For Each over Me, and any
    ''' exception makes the function return False.
    ''' </summary>
    Public Function ClearByName(ByVal Name As String) As Boolean
        Try
            Dim ItemsToRemove As New ArrayList
            For Each Item As RelatedItem In Me
                If Item.Item_Name = Name Then
                    ItemsToRemove.Add(Item)
                End If
            Next
            For Each r As RelatedItem In ItemsToRemove
                Remove(r)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
End Namespace
