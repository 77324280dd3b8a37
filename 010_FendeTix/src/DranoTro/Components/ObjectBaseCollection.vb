' Holds loaded ObjectBase instances in an ArrayList and builds nested object graphs from related
' data. The DataSet loader turns each row of one table into an ObjectBase. It then stores each
' relation's child rows, loaded the same way, in a field named after the relation. The merging
' loader attaches already loaded child objects to their parents by table name, and ConvertTo swaps
' every element for an instance of another ObjectBase type.
Imports FendeTix.DranoTro.Components.Data.DataQuery
Imports FendeTix.DranoTro.Components.Fields

Namespace DranoTro.Components
<Serializable()>
Public Class ObjectBaseCollection
    Inherits ArrayList

#Region " Methods "

    ''' <summary>
    ''' Every relation in the DataSet is applied to every row of DefaultTable. DataRow.GetChildRows
    ''' throws ArgumentException for a relation not parented to that table, so all relations must
    ''' hang off DefaultTable. Each child set goes into the field whose reference name is the
    ''' relation name.
    ''' </summary>
    Public Shared Function Load(DataSet As DataSet, DefaultTable As String) As ObjectBaseCollection
        Dim objObjectBaseCollection As New ObjectBaseCollection

        For Each objDataRow As DataRow In DataSet.Tables(DefaultTable).Rows
            Dim mObjectBase As ObjectBase = ObjectBase.Load(objDataRow)
            If (DataSet.Relations.Count > 0) Then
                'The DataSet has Relations defined within them. Include them in this ObjectCollection
                For Each objDataRelation As System.Data.DataRelation In DataSet.Relations
                    Dim childRows() As DataRow = objDataRow.GetChildRows(objDataRelation.RelationName)
                    mObjectBase.GetFieldByReference(objDataRelation.RelationName).Field_Value = Load(childRows, objDataRelation.RelationName)
                Next
            End If
            objObjectBaseCollection.Add(mObjectBase)
        Next

        Return objObjectBaseCollection

    End Function

    ''' <summary>
    ''' Child objects are matched to a relation only when their ObjectTable equals the relation
    ''' name, with no key comparison, so each parent receives every matching child. The collection
    ''' is changed in place and the same reference is returned.
    ''' </summary>
    Public Shared Function Load(ByRef ObjectBaseCollection As ObjectBaseCollection, SubObjectBaseCollections() As ObjectBaseCollection, DataRelations() As DataRelation) As ObjectBaseCollection
        If (ObjectBaseCollection IsNot Nothing) Then
            For Each mObjectBase As ObjectBase In ObjectBaseCollection
                If (DataRelations IsNot Nothing) Then
                    For Each mDataRelation In DataRelations
                        For Each SubObjectBaseCollection In SubObjectBaseCollections
                            For Each subObjectBase As ObjectBase In SubObjectBaseCollection
                                If (subObjectBase.ObjectTable = mDataRelation.RelationName) Then
                                    Dim objCurrentValue As Object = mObjectBase.ObjectFieldCollection.Item(mDataRelation.RelationName).Field_Value
                                    ' A Nothing value or a String value, such as the empty string
                                    ' Load stores for a null column, is replaced by a new
                                    ' container from GenerateRelationDataType before the child is
                                    ' added. Any other value is assumed to accept an Add call.
                                    If (objCurrentValue IsNot Nothing) Then
                                        'Current Value
                                        If (TypeOf objCurrentValue Is String = False) Then
                                            'Assume ObjectBaseCollection has been defined.
                                            mObjectBase.ObjectFieldCollection.Item(mDataRelation.RelationName).Field_Value.Add(subObjectBase)
                                        Else
                                            'Convert to ObjectBaseCollection so that we can add this Relation to the current Relations
                                            mObjectBase.ObjectFieldCollection.Item(mDataRelation.RelationName).Field_Value = Data.DataManagement.GenerateRelationDataType(mDataRelation.RelationName)
                                            mObjectBase.ObjectFieldCollection.Item(mDataRelation.RelationName).Field_Value.Add(subObjectBase)
                                        End If
                                    Else
                                        'No Current Value
                                        mObjectBase.ObjectFieldCollection.Item(mDataRelation.RelationName).Field_Value = Data.DataManagement.GenerateRelationDataType(mDataRelation.RelationName)
                                        mObjectBase.ObjectFieldCollection.Item(mDataRelation.RelationName).Field_Value.Add(subObjectBase)
                                    End If
                                End If
                            Next
                        Next
                    Next
                End If
            Next
        End If
        Return ObjectBaseCollection
    End Function

    Public Shared Function Load(DataRows() As DataRow) As Object
        Return Load(DataRows, "")
    End Function

    ''' <summary>
    ''' The container comes from GenerateRelationDataType and is used late bound. Its Add receives
    ''' each row loaded as a BaseObject, and the single-argument overload passes an empty
    ''' RelationName.
    ''' </summary>
    Public Shared Function Load(DataRows() As DataRow, RelationName As String) As Object
        Dim objObjectBaseCollection As Object = Data.DataManagement.GenerateRelationDataType(RelationName)
        For Each objDataRow As DataRow In DataRows
            objObjectBaseCollection.Add(ObjectBase.Load(objDataRow))
        Next
        Return objObjectBaseCollection
    End Function

#End Region


#Region " Methods "

    ''' <summary>
    ''' Replaces each element in place with ObjectBase.ConvertTo's result, which is given the same
    ''' field collection and table name.
    ''' </summary>
    Public Sub ConvertTo(ByVal Type As Type)
        For iObjectBase As Integer = 0 To Me.Count - 1
            Dim mObjectBase As ObjectBase = Me(iObjectBase)
            Me(iObjectBase) = mObjectBase.ConvertTo(Type)
        Next
    End Sub

#End Region

#Region " Properties "


    Default Public Property Item(ByVal Index As Integer) As ObjectBase
        Get
            Return CType(MyBase.Item(Index), ObjectBase)
        End Get
        Set(ByVal value As ObjectBase)
            MyBase.Item(Index) = value
        End Set
    End Property

    ''' <summary>
    ''' Fetches the element as Object and calls ConvertTo late bound, so the stored element itself
    ''' is not replaced.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer, ByVal ConvertTo As Type) As Object
        Get
            Return MyBase.Item(Index).ConvertTo(ConvertTo)
        End Get
    End Property


#End Region

End Class


End Namespace
