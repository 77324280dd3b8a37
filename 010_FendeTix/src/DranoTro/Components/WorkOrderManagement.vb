' Exposes work order operations as shared wrappers that put an integer identifier into an
' "Identifier" Field and pass it, tagged as a work order, to ObjectManagement for retrieve, move,
' copy, save, delete and create. Most operations come in two overloads, with and without a
' username and password, and any exception becomes a Response with an Unknown result. Submission
' sets the default incoming path and a notification flag before creating the record. The
' statistics code walks a work order collection and builds a nested ArrayList of groups and fields
' through FormatProperty, then FormatStatistics turns the raw numbers into display text and
' WorkOrder_Statistics wraps the list in a ReportQuery.
Imports FendeTix.DranoTro.Components.DataBase
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Fields

Namespace DranoTro.Components
Public Class WorkOrderManagement
    Inherits DataManagement

#Region "Retrieve Work Order”
    ''' <summary>
    ''' Looks up a work order by identifier without credentials; the try block turns any exception
    ''' from building the field or from the lookup into an Unknown response instead of letting it
    ''' reach the caller.
    ''' </summary>
    Public Shared Function WorkOrder_Retrieve(ByVal Identifier As Integer) As FendeTix.DranoTro.Components.Response
        Try
            ' Call Object Management Class
            Dim IdentifierField As New Field("Identifier", Identifier)
            Return ObjectManagement.Objects_RetrieveObject(IdentifierField, TheObjectType.WorkOrder)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as the overload above, but the username and password go to ObjectManagement with
    ''' the identifier field.
    ''' </summary>
    Public Shared Function WorkOrder_Retrieve(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer) As FendeTix.DranoTro.Components.Response
        Try
            Dim IdentifierField As New Field("Identifier", Identifier)
            Return ObjectManagement.Objects_RetrieveObject(Username, Password, IdentifierField, TheObjectType.WorkOrder)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region
#Region "Move/Copy"

    ''' <summary>
    ''' Moves the work order to DestinationPath. The path string goes to ObjectManagement unchanged,
    ''' so any check on it happens there.
    ''' </summary>
    Public Shared Function WorkOrder_Move(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer, ByVal DestinationPath As String) As FendeTix.DranoTro.Components.Response
        Try
            ' Call Object Management Class
            Dim IdentifierField As New Field("Identifier", Identifier)
            Return ObjectManagement.Objects_Move(Username, Password, IdentifierField, TheObjectType.WorkOrder, DestinationPath)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function

    Public Shared Function WorkOrder_Move(ByVal Identifier As Integer, ByVal DestinationPath As String) As FendeTix.DranoTro.Components.Response
        Try
            ' Call Object Management Class
            Dim IdentifierField As New Field("Identifier", Identifier)
            Return ObjectManagement.Objects_Move(IdentifierField, TheObjectType.WorkOrder, DestinationPath)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function

#End Region
#Region "Edit Work Order”
    ''' <summary>
    ''' The key field comes from the object's own Identifier, so the record that is overwritten is
    ''' the one whose identifier the passed object carries. A Nothing WorkOrder throws while the
    ''' field is built, and the catch returns Unknown.
    ''' </summary>
    Public Shared Function WorkOrder_Edit(ByVal Username As String, ByVal Password As String, ByVal WorkOrder As WorkOrder) As FendeTix.DranoTro.Components.Response     'Edit's a single work order.
        Try
            Dim IdentifierField As New Field("Identifier", WorkOrder.Identifier)
            Return ObjectManagement.Objects_Save(Username, Password, WorkOrder, IdentifierField, TheObjectType.WorkOrder)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    ''' <summary>
    ''' Credential-free overload of the save above, using the same rule for the identifier.
    ''' </summary>
    Public Shared Function WorkOrder_Edit(ByVal WorkOrder As WorkOrder) As FendeTix.DranoTro.Components.Response     'Edit's a single work order.
        Try
            Dim IdentifierField As New Field("Identifier", WorkOrder.Identifier)
            Return ObjectManagement.Objects_Save(WorkOrder, IdentifierField, TheObjectType.WorkOrder)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region
#Region "Delete Work Order”
    ''' <summary>
    ''' Deletes by identifier without credentials; any failure comes back as an Unknown response
    ''' rather than an exception.
    ''' </summary>
    Public Shared Function WorkOrder_Delete(ByVal Identifier As Integer) As FendeTix.DranoTro.Components.Response
        Try
            Dim IdentifierField As New Field("Identifier", Identifier)
            Return ObjectManagement.Objects_Delete(IdentifierField, TheObjectType.WorkOrder)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    Public Shared Function WorkOrder_Delete(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer) As FendeTix.DranoTro.Components.Response
        Try
            Dim IdentifierField As New Field("Identifier", Identifier)
            Return ObjectManagement.Objects_Delete(Username, Password, IdentifierField, TheObjectType.WorkOrder)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region
#Region "Copy"

    ''' <summary>
    ''' Copies the work order to DestinationPath, keyed the same way as move and delete.
    ''' </summary>
    Public Shared Function WorkOrder_Copy(ByVal Identifier As Integer, ByVal DestinationPath As String) As FendeTix.DranoTro.Components.Response
        Try
            Dim IdentifierField As New Field("Identifier", Identifier)
            Return ObjectManagement.Objects_Copy(IdentifierField, TheObjectType.WorkOrder, DestinationPath)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function

    Public Shared Function WorkOrder_Copy(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer, ByVal DestinationPath As String) As FendeTix.DranoTro.Components.Response
        Try
            Dim IdentifierField As New Field("Identifier", Identifier)
            Return ObjectManagement.Objects_Copy(Username, Password, IdentifierField, TheObjectType.WorkOrder, DestinationPath)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region
#Region "Submit Work Order”
    ''' <summary>
    ''' Creates a new work order from a submission. A Nothing argument returns Unknown without
    ''' calling ObjectManagement.
    ''' </summary>
    Public Shared Function WorkOrder_Submit(ByVal WorkOrder As WorkOrder) As FendeTix.DranoTro.Components.Response     ' Creates a new Work Order.
        Try
            If Not WorkOrder Is Nothing Then
                'This bit of code checks to see if a work order notification was sent out. If it was not sent out, then update work order with "WorkOrder_Submission_Notification_Sent = "False": If it was sent, just update the work order as it normally would be.
                WorkOrder.Path = Session.Settings_DefaultIncomingWorkOrder
                ' The flag is stored as the string "False" when submission notifications are
                ' enabled, which marks a notice as still owed, and as "True" otherwise, so nothing
                ' waits on a notice that will never be sent.
                If Session.Notifications.IsEnabled(TheNotificationType.WorkOrderSubmission) Then
                    'Work Order Notifications are turned on, need to send a message when the work order has been updated.
                    WorkOrder.RelatedItems("WorkOrder_Submission_Notification_Sent") = "False"
                Else
                    'Work Order Notifications are not turned on, no need to send those messages.
                    WorkOrder.RelatedItems("WorkOrder_Submission_Notification_Sent") = "True"
                End If
                ' Submission always goes through the credential-free create, so no username or
                ' password is passed on this path.
                Return WorkOrder_Create(WorkOrder)
            Else
                'No object was loaded (send back an error)
                Return New Response(TheRequestResponse.Unknown)
            End If
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    ''' <summary>
    ''' Stores the work order as a new work-order-type object with credentials. The Identifier field
    ''' is not built here, unlike in the edit and delete methods.
    ''' </summary>
    Public Shared Function WorkOrder_Create(ByVal Username As String, ByVal Password As String, ByVal WorkOrder As WorkOrder) As FendeTix.DranoTro.Components.Response     ' Creates a new Work Order.
        Try
            Return ObjectManagement.Objects_Create(Username, Password, WorkOrder, TheObjectType.WorkOrder)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    Public Shared Function WorkOrder_Create(ByVal WorkOrder As WorkOrder) As FendeTix.DranoTro.Components.Response     ' Creates a new Work Order.
        Try
            Return ObjectManagement.Objects_Create(WorkOrder, TheObjectType.WorkOrder)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region
#Region "Statistics Generation”
    ''' <summary>
    ''' Makes one pass over the collection, doing per-order counts through FormatProperty and
    ''' keeping sums and time totals in locals; averages and totals are added after the loop. Each
    ''' element must be an ObjectParent, or the typed For Each throws, and there is no catch in this
    ''' method to stop it.
    ''' </summary>
    Public Shared Function WorkOrder_StatisticsGenerate(ByVal WorkOrderCollection() As Object) As ArrayList
        Dim StatisticsProperties As New ArrayList
        Dim tmpCost As Double
        Dim tmpNumberOfWOsWithCost As Integer
        Dim tmpCompletionTime As New TimeSpan
        Dim tmpNumberOfWorkOrders As Integer
        Dim tmpResponseTime As New TimeSpan
        Dim tmpNumberOfWorkOrdersWithResponseTime As Integer
        Dim tmpHoursTaken As Double
        Dim tmpNumberOfWOsWithHours As Integer
        Dim tmpDollarsTotal As Double
        Dim tmpHoursTotal As Double
        ' Group order in the result follows first use: General comes first because Total Work
        ' Orders is the first field written. Priority, Status, Category and Approval follow, and
        ' the averages are appended to General at the end.
        For Each tObj As ObjectParent In WorkOrderCollection
            Dim cWorkOrder As WorkOrder = tObj.ToWorkOrder
            ' Elements whose ToWorkOrder gives Nothing are skipped entirely, so they add nothing
            ' to the total or to any other count.
            If Not cWorkOrder Is Nothing Then
                'Total
                Call FormatProperty(StatisticsProperties, "General", "Total Work Orders", 1)
                'Average Completion Time (date assigned-date completed)
                If cWorkOrder.WoStatus = Session.Settings_ClosureStatus AndAlso cWorkOrder.WoDateAssigned <> "" And cWorkOrder.WoDateCompleted <> "" AndAlso IsDate(cWorkOrder.WoDateAssigned) And IsDate(cWorkOrder.WoDateCompleted) Then
                    ' Only closed orders with two parseable dates count toward completion time, so
                    ' open orders don't pull the average down.
                    Dim tmpWODuration As TimeSpan = CType(cWorkOrder.WoDateCompleted, Date).Subtract(CType(cWorkOrder.WoDateAssigned, Date))
                    tmpCompletionTime = tmpCompletionTime.Add(tmpWODuration)
                    tmpNumberOfWorkOrders += 1
                End If
                'Overdue Work Orders (WoDueDate < Now)
                If cWorkOrder.WoStatus <> Session.Settings_ClosureStatus AndAlso cWorkOrder.WoDateDue <> "" AndAlso IsDate(cWorkOrder.WoDateDue) AndAlso (CType(cWorkOrder.WoDateDue, Date) < Now) Then Call FormatProperty(StatisticsProperties, "General", "Overdue Work Orders", 1)
                'Total Charge
                If cWorkOrder.WoCharge <> "" AndAlso IsNumeric(cWorkOrder.WoCharge) Then
                    ' The same charge is added to two totals. The dollars total feeds the average
                    ' charge, and the cost total feeds the Total Charge line, which appears only
                    ' when it is above zero.
                    tmpDollarsTotal += CDbl(cWorkOrder.WoCharge)
                    tmpNumberOfWOsWithCost += 1
                    tmpCost += CDbl(cWorkOrder.WoCharge)
                End If
                'Total Hours
                If cWorkOrder.WoHours <> "" AndAlso IsNumeric(cWorkOrder.WoHours) Then
                    ' Example: hours "2", "3.5" and a blank over three orders give a total of 5.5
                    ' over 2 orders with hours, so the average is 2.75, later shown as "2.75
                    ' hours".
                    tmpHoursTotal += CDbl(cWorkOrder.WoHours)
                    tmpNumberOfWOsWithHours += 1
                    tmpHoursTaken += CDbl(cWorkOrder.WoHours)
                End If
                'Average response time
                If cWorkOrder.DateCreated <> "" And cWorkOrder.WoDateAssigned <> "" AndAlso IsDate(cWorkOrder.DateCreated) And IsDate(cWorkOrder.WoDateAssigned) Then
                    ' Response time runs from creation to assignment and is counted for every
                    ' status, open or closed, as long as both dates parse.
                    Dim tmpResponseDuration As TimeSpan = CType(cWorkOrder.WoDateAssigned, Date).Subtract(CType(cWorkOrder.DateCreated, Date))
                    tmpResponseTime = tmpResponseTime.Add(tmpResponseDuration)
                    tmpNumberOfWorkOrdersWithResponseTime += 1
                End If
                'Priority
                For Each tmpPriority As String In New Object() {"High", "Medium", "Low"}
                    ' Each order adds 1 to its matching priority and 0 to the others, so High,
                    ' Medium and Low all appear in the group in that order, even when a count is
                    ' zero. A priority outside these three is counted nowhere in this group.
                    If cWorkOrder.WoPriority.ToString.ToLower = tmpPriority.ToLower Then
                        Call FormatProperty(StatisticsProperties, "Priority", tmpPriority, 1)
                    Else
                        Call FormatProperty(StatisticsProperties, "Priority", tmpPriority, 0)
                    End If
                Next
                'Status
                For Each tmpStatus As String In Session.WorkOrderStatuses
                    ' Status buckets come from the session's status list, and the match ignores
                    ' case; the stored key keeps the list's spelling.
                    If cWorkOrder.WoStatus.ToString.ToLower = tmpStatus.ToLower Then
                        Call FormatProperty(StatisticsProperties, "Status", tmpStatus, 1)
                    Else
                        Call FormatProperty(StatisticsProperties, "Status", tmpStatus, 0)
                    End If
                Next
                'Category
                For Each tmpCategory As String In Session.WorkOrderCategories
                    ' Category counting uses the same add-1-or-0 pattern, so every configured
                    ' category is listed, even with a zero count.
                    If cWorkOrder.WoCategory.ToString.ToLower = tmpCategory.ToLower Then
                        Call FormatProperty(StatisticsProperties, "Category", tmpCategory, 1)
                    Else
                        Call FormatProperty(StatisticsProperties, "Category", tmpCategory, 0)
                    End If
                Next
                'Approved
                If cWorkOrder.WoApproved Then
                    ' Writing both approval fields on every order keeps Approved and Not Approved
                    ' in a fixed order, and the two counts always add up to the number of orders
                    ' counted.
                    Call FormatProperty(StatisticsProperties, "Approval", "Approved", 1)
                    Call FormatProperty(StatisticsProperties, "Approval", "Not Approved", 0)
                Else
                    Call FormatProperty(StatisticsProperties, "Approval", "Approved", 0)
                    Call FormatProperty(StatisticsProperties, "Approval", "Not Approved", 1)
                End If
            End If
        Next
        'set properties when out of retreival loop
        Try
            ' When no order qualified, the division is zero over zero and gives NaN. FromSeconds
            ' then throws, and the empty catch simply leaves the average completion line out.
            ' Example: closed orders taking 2 and 4 days average 3 days, shown as "3 days, 0
            ' hours, 0 minutes".
            tmpCompletionTime = TimeSpan.FromSeconds((tmpCompletionTime.TotalSeconds / tmpNumberOfWorkOrders))
            Call FormatProperty(StatisticsProperties, "General", "Average Completion Time (Date Assigned to Date Completed)", FormatTime(tmpCompletionTime).ToString, False)
        Catch ex As Exception

        End Try
        Try
            ' The average response time follows the same rule: with no qualifying orders it is
            ' left out of the General group rather than shown as zero.
            tmpResponseTime = TimeSpan.FromSeconds((tmpResponseTime.TotalSeconds / tmpNumberOfWorkOrdersWithResponseTime))
            Call FormatProperty(StatisticsProperties, "General", "Average Response Time (Date Created to Date Assigned)", FormatTime(tmpResponseTime).ToString, False)
        Catch ex As Exception

        End Try
        'averages
        If tmpNumberOfWOsWithHours > 0 Then Call FormatProperty(StatisticsProperties, "General", "Average Hours per Work Order", tmpHoursTotal / tmpNumberOfWOsWithHours, False)
        ' AddValue is False for averages and totals so they are written as plain values; if a
        ' field of that name already existed, its value would be replaced rather than added to.
        If tmpNumberOfWOsWithCost > 0 Then Call FormatProperty(StatisticsProperties, "General", "Average Charge per Work Order", tmpDollarsTotal / tmpNumberOfWOsWithCost, False)
        'totals
        If tmpCost > 0 Then Call FormatProperty(StatisticsProperties, "General", "Total Charge", tmpCost, False)
        ' Total Hours is formatted to two decimals here, so FormatStatistics lists it with the
        ' fields it leaves as they are.
        If tmpHoursTaken > 0 Then Call FormatProperty(StatisticsProperties, "General", "Total Hours", Format(tmpHoursTaken, "0.00"), False)
        Return FormatStatistics(StatisticsProperties)
    End Function
    ''' <summary>
    ''' Returns Nothing for a Nothing collection or for any exception raised while building the
    ''' statistics, including a bad element type. Otherwise it returns a Statistics report whose
    ''' data is the grouped list.
    ''' </summary>
    Public Shared Function WorkOrder_Statistics(ByVal WorkOrderCollection() As Object) As ReportQuery
        Try
            If Not WorkOrderCollection Is Nothing Then
                Dim tmpStatistics As ArrayList = WorkOrder_StatisticsGenerate(WorkOrderCollection)
                Return New ReportQuery With {.ReportQuery_Type = TheCurrentReportType.Statistics, .ReportQuery_Data = tmpStatistics}
            Else : Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Each group is a two-item list of group name and field list. Each field is a two-item list of
    ''' field name and value. The group is found by a name match that ignores case, or added at the
    ''' end. With AddValue the value is added to the existing one, which is how counters go up by 1
    ''' or 0; without it, the value is replaced.
    ''' </summary>
    Private Shared Function FormatProperty(ByRef StatisticsProperties As ArrayList, ByVal Group As String, ByVal FieldName As String, ByVal Value As Object, Optional ByVal AddValue As Boolean = True)
        Try
            Dim CurrentStatisticsGroup As ArrayList
            For Each tmpGroup As ArrayList In StatisticsProperties
                ' The GoTo skips the code that creates a group once an existing one is found, so
                ' each group name gets a single entry.
                If tmpGroup(0).ToString.ToLower = Group.ToLower Then
                    CurrentStatisticsGroup = tmpGroup(1)
                    GoTo HaveGroup
                End If
            Next
            'Add New Group
            CurrentStatisticsGroup = New ArrayList
            ' The new field list is shared by reference with the group entry, so fields added to
            ' CurrentStatisticsGroup below appear in StatisticsProperties.
            Dim tmpNewGroup As New ArrayList : tmpNewGroup.Add(Group) : tmpNewGroup.Add(CurrentStatisticsGroup)
            StatisticsProperties.Add(tmpNewGroup)
HaveGroup:
            For Each tmpField As ArrayList In CurrentStatisticsGroup
                ' A field's first use stores Value as its starting value. Example: first call with
                ' 1 stores 1, and later calls with 1 and 0 make it 2.
                If tmpField(0) = FieldName Then
                    If AddValue Then
                        tmpField(1) = tmpField(1) + Value
                    Else
                        tmpField(1) = Value
                    End If
                    Return True
                End If
            Next
            'Add New Field
            Dim tmpNewField As New ArrayList : tmpNewField.Add(FieldName) : tmpNewField.Add(Value) : CurrentStatisticsGroup.Add(tmpNewField)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Days appear only when positive, while hours and minutes always appear and seconds are
    ''' dropped. Example: 1 day 3 hours 20 minutes 40 seconds gives "1 days, 3 hours, 20 minutes".
    ''' </summary>
    Private Shared Function FormatTime(ByVal TimeSpan As TimeSpan) As String
        Dim strAverageTime As String
        If TimeSpan.Days > 0 Then strAverageTime = strAverageTime & TimeSpan.Days & " days, "
        strAverageTime = strAverageTime & TimeSpan.Hours & " hours, "
        strAverageTime = strAverageTime & TimeSpan.Minutes & " minutes"
        Return strAverageTime
    End Function
    ''' <summary>
    ''' Changes field values in place and returns the same list, so the caller's ArrayList now holds
    ''' display text instead of numbers.
    ''' </summary>
    Private Shared Function FormatStatistics(ByVal StatisticsProperties As ArrayList) As ArrayList
        Dim TotValue As Integer
        For Each tmpGroup As ArrayList In StatisticsProperties
            Dim tmpGroupCollection As ArrayList = tmpGroup(1)
            For Each tmpField As ArrayList In tmpGroupCollection
                ' Field names are matched exactly here, so renaming a label in
                ' WorkOrder_StatisticsGenerate also needs the matching case changed.
                Select Case tmpField(0).ToString
                    Case "Total Work Orders"
                        ' Total Work Orders is the first field of the first group, so TotValue is
                        ' set before any percentage below is computed.
                        TotValue = tmpField(1)
                    Case "Average Completion Time (Date Assigned to Date Completed)"
                    ' These cases are empty on purpose: their values were already turned into text
                    ' by FormatTime or Format.
                    Case "Average Response Time (Date Created to Date Assigned)", "Total Hours"
                    Case "Total Charge"
                        tmpField(1) = Format(tmpField(1), "Currency")
                    Case "Average Hours per Work Order"
                        If IsNumeric(tmpField(1)) Then tmpField(1) = Format(tmpField(1), "0.00") & " hours"
                    Case "Average Charge per Work Order"
                        tmpField(1) = Format(tmpField(1), "Currency")
                    Case Else
                        Try
                            ' Every other field, including Overdue Work Orders and each priority,
                            ' status, category and approval count, gets a share of the total.
                            ' Example: 3 of 12 gives "3 (25%)". CInt rounds halves to even, so 1
                            ' of 8, which is 12.5, shows "1 (12%)".
                            If IsNumeric(tmpField(1)) Then tmpField(1) = tmpField(1) & " (" & CInt((tmpField(1) / TotValue) * 100) & "%)"
                        Catch ex As Exception
                        End Try
                End Select
            Next
        Next
        ' The returned list is the same object that was passed in, now holding formatted values.
        Return StatisticsProperties
    End Function
#End Region
End Class
End Namespace
