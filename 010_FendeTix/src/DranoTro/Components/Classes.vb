' Defines serializable data holders for vendor details, equipment, work-order entries, work-order
' settings and automation rules. Most state sits in public fields with empty or fixed defaults.
' Equipment flattens itself into a positional object array. WorkOrderItem supplies report column
' names and returns a display value for each name. An Automation pairs lists of conditions with
' lists of actions, and its attributes let XML serialization write those list items.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports FendeTix.DranoTro

Namespace DranoTro.Components

#Region "Fields"
<Serializable()> Public Class ProductVendorInformation
    Public VendorName, PartNo, Support, Warranty, Price As String
    ''' <summary>
    ''' Every field starts as an empty string, so no field is Nothing after construction.
    ''' </summary>
    Public Sub New()
        VendorName = ""
        PartNo = ""
        Support = ""
        Warranty = ""
        Price = ""
    End Sub

End Class

<Serializable()> Public Class Equipment
    Public Equipment_Name As String = ""
    Public Equipment_Description As String = ""
    Public Equipment_Owner As String = ""
    Public Equipment_Vender As String = ""
    ''' <summary>
    ''' The integer 0 is converted to the string "0", so the price starts as "0" rather than empty.
    ''' </summary>
    Public Equipment_Price As String = 0
    Public Equipment_Serial As String = ""

    Public Function GenerateCollectionArray() As Object()
        ' The upper bound 5 gives six slots. Callers depend on the positions, and price comes
        ' before vendor here, unlike the field order.
        Dim d(5) As Object
        d(0) = Equipment_Name.ToString
        d(1) = dtFunctions.DecodeString(Equipment_Description.ToString)
        d(2) = Equipment_Owner.ToString
        d(3) = Equipment_Price.ToString
        d(4) = Equipment_Vender.ToString
        d(5) = Equipment_Serial.ToString
        Return d
    End Function

End Class

<Serializable()> Public Class WorkOrderItem
    Public Item_Time1 As String = "", Item_Time2 As String = ""
    Public Item_Hours As String = "", Item_Technician As String = ""
    Public Item_Date As String = "", Item_Task As String = ""
    Public Item_Details As String = ""
    Public Item_Requester As String = ""

    Public Function GenerateCriteriaString() As String
        ' Five fields are joined with single spaces; times and requester are left out. Empty
        ' fields still add separators, so an all-empty item yields four spaces.
        Return Item_Hours & " " & Item_Technician & " " & Item_Date & " " & Item_Task & " " & Item_Details
    End Function

    Public Shared Function GenerateFieldList_Report() As String()
        ' These names must match the Case labels in ParseContentListItem, and their order is the
        ' report column order.
        Dim d() As String = New String() {"Task", "Details", "Requester", "Technician(s)", "Date", "Hours"}
        Return d
    End Function

    Public Function ParseContentListItem(ByVal FieldName As String) As Object
        Try
            Select Case FieldName
                Case "Task"
                    Return Me.Item_Task
                Case "Technician(s)"
                    Return Me.Item_Technician
                Case "Date"
                    ' CDate throws on an empty or unparsable date, and the Catch below turns that
                    ' into "".
                    Return FormatDateTime(CDate(Me.Item_Date), DateFormat.ShortDate)
                Case "Hours"
                    Return Me.Item_Hours
                Case "Requester"
                    Return Me.Item_Requester
                Case "Details"
                    Return dtFunctions.EncodeToHTML(Me.Item_Details)
                ' Any name not in the report field list returns an empty string.
                Case Else
                    Return ""
            End Select
        Catch ex As Exception
            Return ""
        End Try
    End Function


End Class

<Serializable()> Public Class WoProperties
    Public Wo_DateCreated As String
    Public Wo_ModificationHistory As New ArrayList
    Public Wo_Summary As String
    Public Wo_Description As String
    Public Wo_Size As String
    Public Wo_Location As String
    Public Wo_EnableShadowCopy As Boolean = True
    Public Wo_DateDeleted As Date
    Public Wo_Deleted As Boolean = False
    Public Wo_OriginalPath As String
    Public Wo_DateModified As String
    Public Wo_SentOutdatedNotification As Boolean = False
    Public Wo_SentOutSubmissioNotification As Boolean = True
    Public Wo_SentOutAutomatedFollowUp As Boolean = True
    Public Wo_SendTechNotification As Boolean = True
    Public Wo_SendRequesterNotification As Boolean = True
    Public Wo_SendTechnicianUpdateNotification As Boolean = True
End Class

''' <summary>
''' The XmlInclude attributes name the types stored in the untyped ArrayLists, so XmlSerializer can
''' write and read those items.
''' </summary>
<Serializable(), XmlInclude(GetType(AutomationAction)), XmlInclude(GetType(AutomationCondition))> _
Public Class Automation
    Public AutomationName As String
    Public AutomationConditions As New ArrayList
    Public AutomationActions As New ArrayList
    Public AutomationStopProcess As Boolean = False
End Class

<Serializable()> Public Class AutomationCondition
    Public ConditionField As String
    Public ConditionOperator As TheAutomationOperator = TheAutomationOperator.IsEqualTo
    Public ConditionValue As String
End Class

<Serializable()> Public Class AutomationAction
    Public ActionType As TheAutomationAction
    ''' <summary>
    ''' Typed as Object, so what it holds depends on ActionType.
    ''' </summary>
    Public ActionValueInformation As Object
End Class
#End Region



End Namespace
