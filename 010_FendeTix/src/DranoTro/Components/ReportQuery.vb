' Serializable bundle of report parameters: search criteria, report and object type, grouping,
' name, credentials and call-log options, defaulting to a work-order list over work orders.
Imports System.Xml.Serialization

Namespace DranoTro.Components
<Serializable(), XmlInclude(GetType(Search))> Public Class ReportQuery

    Public ReportQuery_Search As New Search
    Public ReportQuery_Type As TheCurrentReportType = TheCurrentReportType.WorkOrderList
    ''' <summary>
    ''' Declared as Object, so the XmlInclude above lets XmlSerializer handle a Search stored here.
    ''' </summary>
    Public ReportQuery_Data As Object
    Public ReportQuery_Username As String
    Public ReportQuery_Password As String
    Public ReportQuery_GroupingField As String
    Public ReportQuery_Name As String
    Public ReportQuery_ObjectType As TheObjectType = TheObjectType.WorkOrder
    Public ReportQuery_IncludeAdditionalNoteInfo As Boolean
    Public ReportQuery_CallLogReport As Boolean = False
    Public ReportQuery_CallLogUsername As String
    Public ReportQuery_CallLogType As String

End Class
End Namespace
