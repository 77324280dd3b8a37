' Defines a FAQ entry as an ObjectBase with question and answer fields, and a typed collection of
' these entries that KnowledgeBaseArticle uses. When reading, the collection indexer passes the
' element type to the base class. Add builds a new entry from two strings.
Imports System.Data.SqlClient
Imports FendeTix.DranoTro.Components

Namespace DranoTro.Components
    <Serializable()> Public Class KnowledgeBaseFaqCollection
        Inherits ObjectBaseCollection

        Default Public Overloads Property Item(ByVal Index As Integer) As KnowledgeBaseFaq
            Get
                ' The type argument tells the base Item which type to return the stored element
                ' as; the setter stores the value without one.
                Return MyBase.Item(Index, GetType(KnowledgeBaseFaq))
            End Get
            Set(ByVal Value As KnowledgeBaseFaq)
                MyBase.Item(Index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns whatever the base Add returns for the new entry.
        ''' </summary>
        Public Overloads Function Add(ByVal Question As String, ByVal Answer As String) As Integer
            Return MyBase.Add(New KnowledgeBaseFaq(Question, Answer))
        End Function
    End Class


    <Serializable()> Public Class KnowledgeBaseFaq
        Inherits ObjectBase

        Public Property FAQ_Question() As String
            Get
                Return Me.GetFieldByReference("FAQ_Question").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("FAQ_Question").Field_Value = Value
            End Set
        End Property

        Public Property FAQ_Answer() As String
            Get
                Return Me.GetFieldByReference("FAQ_Answer").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("FAQ_Answer").Field_Value = Value
            End Set
        End Property


        Public Sub New()

        End Sub

        ''' <summary>
        ''' Assigns through the properties, so both values are written by their field reference
        ''' names.
        ''' </summary>
        Public Sub New(ByVal Question As String, ByVal Answer As String)
            Me.FAQ_Question = Question
            Me.FAQ_Answer = Answer
        End Sub
    End Class
End Namespace
