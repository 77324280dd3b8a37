' Pairs a field reference name with a string value, keeping both in ObjectBase fields named
' "Field_Reference_Name" and "Field_Value". The two-argument constructor converts the value with
' CStr before storing it.
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic


Namespace DranoTro.Components

<Serializable()> Public Class UserDefinedField
    Inherits ObjectBase

    Public Sub New(ByVal FieldReferenceName As String, ByVal FieldValue As Object)
        Me.FieldReferenceName = FieldReferenceName
        Me.FieldValue = CStr(FieldValue)
    End Sub

    Public Sub New()

    End Sub

    Public Property FieldReferenceName As String
        Get
            Return GetFieldByReference("Field_Reference_Name").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Field_Reference_Name").Field_Value = value
        End Set
    End Property

    Public Property FieldValue As String
        Get
            Return GetFieldByReference("Field_Value").Field_Value
        End Get
        Set(ByVal value As String)
            GetFieldByReference("Field_Value").Field_Value = value
        End Set
    End Property

End Class

End Namespace
