' Exposes the inherited ObjectFieldCollection as a public read-write property, handing out and
' replacing that same collection reference.
Imports System
Imports System.Data.SqlClient

Namespace DranoTro.Components
  ''' <summary>
  ''' An object used soley for backup methods.
  ''' </summary>
  <Serializable()> Public Class ObjectBackup
    Inherits ObjectBase

    Public Property FieldCollection() As FendeTix.DranoTro.Components.Fields.FieldCollection
      Get
        Return ObjectFieldCollection
      End Get
      Set(ByVal value As Fields.FieldCollection)
        ObjectFieldCollection = value
      End Set
    End Property

  End Class
End Namespace
