' Dialog for choosing which field definitions of one object type appear in searches. On load it
' lists each cached definition whose query policy includes Persistent and checks it from a stored
' setting. The setting's key joins the object type and reference name. OK writes each item's
' checked state back under the same key and closes with DialogResult.OK. CurrentObjectType has to
' be set before the form loads, because Load reads the cache entry for that type.
Imports mwComponents = FendeTix.DranoTro.Components

Public Class frmConfigSearchFields

#Region " Accessors "
    ''' <summary>
    ''' Stays 0 if the caller never sets CurrentObjectType.
    ''' </summary>
    Dim varCurrentObjectType As TheObjectType = 0
    Public Property CurrentObjectType() As TheObjectType
        Get
            Return Me.varCurrentObjectType
        End Get
        Set(ByVal Value As TheObjectType)
            Me.varCurrentObjectType = Value
        End Set
    End Property
    Dim varCurrentFieldDefinitionCollection As mwComponents.Fields.FieldDefinitionCollection
    Public Sub RenderAllSearchFieldDefinitions()
        ' The cache entry for the type is cast to ArrayList, and each element must be a
        ' FieldDefinition for the loop cast to succeed.
        For Each mFD As mwComponents.Fields.FieldDefinition In CType(mwComponents.FieldManagement.CachedObjects(Me.CurrentObjectType), ArrayList)
            If mFD.Field_DefinitionQueryPolicy.IsPolicy(mwComponents.Fields.FieldQueryPolicy.Persistent) Then
                Dim mLVI As New ListViewItem
                mLVI.Text = mFD.Field_Name
                ' The Tag holds the definition so that GenerateSelectedFields can rebuild the
                ' identical key.
                mLVI.Tag = mFD
                ' For example, object type 3 with reference name Title gives the key
                ' Search_Fields_3_Title.
                Dim strReference As String = ("Search_Fields_" & mFD.Field_ObjectType & "_" & mFD.Field_ReferenceName)
                mLVI.Checked = CBool(dtFunctions.Settings(strReference))
                lstFields.Items.Add(mLVI)
            End If
        Next
    End Sub
    Public Sub GenerateSelectedFields()
        ' Only listed items are written, so settings for non-persistent fields are left untouched.
        For Each mLVI As ListViewItem In lstFields.Items
            Dim mFD As mwComponents.Fields.FieldDefinition = CType(mLVI.Tag, mwComponents.Fields.FieldDefinition)
            Dim strReference As String = ("Search_Fields_" & mFD.Field_ObjectType & "_" & mFD.Field_ReferenceName)
            dtFunctions.Settings(strReference) = mLVI.Checked
        Next
    End Sub
#End Region

#Region " Page Management "
    Private Sub frmConfigSearchFields_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Me.RenderAllSearchFieldDefinitions()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Settings are saved before DialogResult is set, and setting DialogResult closes the modal
        ' dialog.
        Me.GenerateSelectedFields()
        Me.DialogResult = DialogResult.OK
    End Sub
#End Region

End Class
