' Holds XML-serializable schema data for a folder: its form, path, table field grids, primary
' fields, data queries and relations, with each table schema pairing a name to its field grid.
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports FendeTix.DranoTro.Components.Fields


Namespace DranoTro.Components.Data
	''' <summary>
	''' XmlInclude lets XmlSerializer write the untyped ArrayList items as these types; an item of
	''' any other type makes serialization fail.
	''' </summary>
	<Serializable(), _
	XmlInclude(GetType(DataQuery)), _
	XmlInclude(GetType(DataQuery.DataRelation)), _
	XmlInclude(GetType(FieldDefinitionGrid)), _
	XmlInclude(GetType(FieldDefinition)), _
	XmlInclude(GetType(FolderTableSchema))> _
	Public Class FolderSchema

		Public Folder_Form As String
		Public Folder_TablesFieldDefinitionGrids As New ArrayList
		Public Folder_PrimaryFieldDefinitions As New ArrayList
		Public Folder_Path As String
		Public Folder_DataQueries As New ArrayList	'Structures for data query operations
		Public Folder_DataRelations As New ArrayList	'Structures defining data relationships. One for each table.

	End Class

	<Serializable()> _
	Public Class FolderTableSchema
		Public Table_Name As String
		Public Table_Field_DefinitionGrid As Fields.FieldDefinitionGrid

	End Class
End Namespace
