' Wraps a knowledge base article as a set of named fields held by ObjectParent. Each Article_
' property reads and writes the field whose reference name starts with Knowledge_Base_, so
' property names and stored field names differ. The FAQs live in one field as a
' KnowledgeBaseFaqCollection, which the getter creates when it is needed. Create stores the
' article through KnowledgeBaseManagement once a path is set. GenerateFieldList asks
' FieldManagement for the field names of the KnowledgeBase object type.
Imports System.Data.SqlClient
Imports FendeTix.DranoTro.Components

Namespace DranoTro.Components

    <Serializable()> Public Class KnowledgeBaseArticle
        Inherits ObjectParent

        Public Property Article_Title() As String
            Get
                Return Me.GetFieldByReference("Knowledge_Base_Title").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Knowledge_Base_Title").Field_Value = Value
            End Set
        End Property


        Public Property Article_Category() As String
            Get
                Return Me.GetFieldByReference("Knowledge_Base_Category").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Knowledge_Base_Category").Field_Value = Value
            End Set
        End Property


        Public Property Article_Keywords() As String
            Get
                Return Me.GetFieldByReference("Knowledge_Base_Keywords").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Knowledge_Base_Keywords").Field_Value = Value
            End Set
        End Property


        Public Property Article_Description() As String
            Get
                Return Me.GetFieldByReference("Knowledge_Base_Description").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Knowledge_Base_Description").Field_Value = Value
            End Set
        End Property


        Public Property Article_Resolution() As String
            Get
                Return Me.GetFieldByReference("Knowledge_Base_Resolution").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Knowledge_Base_Resolution").Field_Value = Value
            End Set
        End Property

        ''' <summary>
        ''' PublishedBy and PublishDate are typed Object, so whatever is stored in these fields is
        ''' returned and accepted without a cast.
        ''' </summary>
        Public Property Article_PublishedBy() As Object
            Get
                Return Me.GetFieldByReference("Knowledge_Base_PublishedBy").Field_Value
            End Get
            Set(ByVal Value As Object)
                Me.GetFieldByReference("Knowledge_Base_PublishedBy").Field_Value = Value
            End Set
        End Property

        Public Property Article_PublishDate() As Object
            Get
                ' Now is passed to FormatPropertyValue as the default argument, so a read that
                ' falls back to it depends on the current time.
                Return MyBase.FormatPropertyValue(Me.GetFieldByReference("Knowledge_Base_PublishDate").Field_Value, Now)
            End Get
            Set(ByVal Value As Object)
                Me.GetFieldByReference("Knowledge_Base_PublishDate").Field_Value = Value
            End Set
        End Property

        ''' <summary>
        ''' A missing value, or one of another type, is replaced by a new empty
        ''' KnowledgeBaseFaqCollection. That collection is written back into the field before it is
        ''' returned, so later reads and Add calls work on the same instance.
        ''' </summary>
        Public Property Article_FAQs() As KnowledgeBaseFaqCollection
            Get
                If Me.GetFieldByReference("knowledge_base_faqs").Field_Value IsNot Nothing Then
                    ' A value of any other type is thrown away here, not converted.
                    If TypeOf (Me.GetFieldByReference("knowledge_base_faqs").Field_Value) Is KnowledgeBaseFaqCollection = False Then
                        Me.GetFieldByReference("knowledge_base_faqs").Field_Value = New KnowledgeBaseFaqCollection
                    End If
                Else
                    Me.GetFieldByReference("knowledge_base_faqs").Field_Value = New KnowledgeBaseFaqCollection
                End If
                Return Me.GetFieldByReference("knowledge_base_faqs").Field_Value
            End Get
            Set(ByVal Value As KnowledgeBaseFaqCollection)
                ' Nothing may be assigned here; the next read replaces it with an empty
                ' collection.
                Me.GetFieldByReference("knowledge_base_faqs").Field_Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Sets Path before delegating, so the given path replaces any earlier one. An empty string
        ''' still gets the default in the overload below.
        ''' </summary>
        Public Overloads Function Create(ByVal Path As String) As Response
            Me.Path = Path
            Return Me.Create()
        End Function

        Public Overloads Function Create() As Response
            ' The default path is used only while Path is empty. It is stored on the object before
            ' KnowledgeBaseManagement.Article_Create receives it.
            If Me.Path = "" Then Me.Path = "\Knowledge Base"
            Return KnowledgeBaseManagement.Article_Create(Me)
        End Function

        Public Shared Function GenerateFieldList(ByVal QueryPolicyType As Fields.FieldQueryPolicy) As String()
            Return FieldManagement.Field_GetFieldNameList(QueryPolicyType, TheObjectType.KnowledgeBase)
        End Function
    End Class


End Namespace
