' ListView column header that also carries a reference name and can pair that name with its
' display text as a Field.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Fields
Public Class DraderelColumnHeader
    Inherits System.Windows.Forms.ColumnHeader
    Public Property ColumnReferenceName As String
    Public ReadOnly Property ColumnField As Field
        Get
            ' A new Field is built on each read from the reference name and the current header
            ' text, so edits to the returned object don't reach the header.
            Return New Field(ColumnReferenceName, Me.Text)
        End Get
    End Property
    Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Uses a fixed width of 150 when none is given.
    ''' </summary>
    Sub New(ByVal ColumnName As String, ByVal ColumnReferenceName As String)
        Me.Text = ColumnName
        Me.ColumnReferenceName = ColumnReferenceName
        Me.Width = 150
    End Sub
    Sub New(ByVal ColumnName As String, ByVal ColumnReferenceName As String, ByVal Width As Integer)
        Me.Text = ColumnName
        Me.ColumnReferenceName = ColumnReferenceName
        Me.Width = Width
    End Sub
End Class
