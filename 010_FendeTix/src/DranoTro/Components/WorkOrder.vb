' Holds a work order record and its child record types, which all read and write their values
' through named fields inherited from ObjectBase. WorkOrder wraps most scalar values as string
' properties over GetFieldByReference. It keeps technicians, notes and assets as typed collections
' stored inside fields named after those types' tables, and keeps its call log serialized into a
' related item. The Compare methods take another WorkOrder as the earlier state and return a
' one-line change description or Nothing, and AddUpdateEntry stamps such text with a title and
' time and prepends it to the history. Each child class pairs with a collection whose Add
' overloads and typed indexer build and return it.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.Data

Namespace DranoTro.Components
''' <summary>
''' The XmlInclude lets XmlSerializer accept WorkOrderAsset instances wherever they appear inside a
''' serialized work order, for example in a field value typed only as Object.
''' </summary>
<Serializable(), System.Xml.Serialization.XmlInclude(GetType(WorkOrderAsset))>Public Class WorkOrder : Inherits ObjectParent

    Public WoParentFolder As Folder

#Region "Supportive Structures"

    ''' <summary>
    ''' Created empty for every instance and untyped, so anything may be added; nothing in this
    ''' class reads or fills it.
    ''' </summary>
    Public WoAutomations As New ArrayList

#End Region

    ''' <summary>
    ''' Each new work order records "work_orders" as its table in the inherited ObjectTable.
    ''' </summary>
    Public Sub New()
        ObjectTable = "work_orders"
    End Sub

#Region "Public Properties"


    ''' <summary>
    ''' Most scalar properties below read and write the field with the given reference name. They
    ''' store values as given and return them unchanged, so a date or number comes back as whatever
    ''' string was stored.
    ''' </summary>
    Public Property WoSupportRepresentative() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Support_Representative").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Support_Representative").Field_Value = Value
        End Set
    End Property

    Public Property WoRequester() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Requester").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Requester").Field_Value = Value
        End Set
    End Property

    Public Property WoDepartment() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Department").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Department").Field_Value = Value
        End Set
    End Property

    Public Property WoLocation() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Location").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Location").Field_Value = Value
        End Set
    End Property

    Public Property WoSummary() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Summary").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Summary").Field_Value = Value
        End Set
    End Property

    Public Property WoProblemDescription() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Description").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Description").Field_Value = Value
        End Set
    End Property

    Public Property WoProblemResolution() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Resolution").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Resolution").Field_Value = Value
        End Set
    End Property

    Public Property WoDateAssigned() As String
        Get
            Return Me.GetFieldByReference("Work_Order_DateAssigned").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_DateAssigned").Field_Value = Value
        End Set
    End Property

    Public Property WoDateCompleted() As String
        Get
            Return Me.GetFieldByReference("Work_Order_DateCompleted").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_DateCompleted").Field_Value = Value
        End Set
    End Property

    ''' <summary>
    ''' The created and modified dates come from the inherited DateCreated and DateModified members,
    ''' not from a named field, so these two properties are aliases for them.
    ''' </summary>
    Public Property WoDateCreated() As String
        Get
            Return Me.DateCreated
        End Get
        Set(ByVal Value As String)
            Me.DateCreated = Value
        End Set
    End Property

    Public Property WoDateModified() As String
        Get
            Return Me.DateModified
        End Get
        Set(ByVal Value As String)
            Me.DateModified = Value
        End Set
    End Property

    Public Property WoDateDue() As String
        Get
            Return Me.GetFieldByReference("Work_Order_DateDue").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_DateDue").Field_Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization because its data already travels as text in the related item
    ''' named "work_order_call_log".
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()>
    Public Property WoCallLog() As WorkOrderCallLogCollection
        Get
            ' A missing related item or an empty or Nothing Item_Meta yields a new empty
            ' collection that is not stored anywhere. Edits to it persist only after the
            ' collection is assigned back through the setter.
            Dim TheItem As RelatedItem = RelatedItems.ItemByNameAsRelatedItem("work_order_call_log")
            If TheItem Is Nothing Then Return New WorkOrderCallLogCollection
            If TheItem.Item_Meta Is Nothing Or TheItem.Item_Meta = "" Then Return New WorkOrderCallLogCollection
            Return GetDeserializedClass(TheItem.Item_Meta, GetType(WorkOrderCallLogCollection))
        End Get
        Set(value As WorkOrderCallLogCollection)
            ' The first write creates the related item and adds it to RelatedItems, and later
            ' writes replace its Item_Meta text. A Nothing value raises on value.GetType before
            ' anything is stored.
            Dim TheItem As RelatedItem = RelatedItems.ItemByNameAsRelatedItem("work_order_call_log")
            If TheItem Is Nothing Then
                TheItem = New RelatedItem
                TheItem.Item_Name = "work_order_call_log"
                RelatedItems.Add(TheItem)
            End If

            TheItem.Item_Meta = GetSerializedClass(value, value.GetType)
        End Set
    End Property

    Public Property WoHours() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Hours").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Hours").Field_Value = Value
        End Set
    End Property

    Public Property WoCharge() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Charge").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Charge").Field_Value = Value
        End Set
    End Property

    Public Property WoStatus() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Status").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Status").Field_Value = Value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing or empty stored value reads as Medium. Any other value goes to
    ''' ObjectBase.FormatPropertyValue with 1 as its second argument.
    ''' </summary>
    Public Property WoPriority() As TheWorkOrderPriority
        Get
            Dim objResult = Me.GetFieldByReference("Work_Order_Priority").Field_Value
            If Not objResult Is Nothing Then
                If objResult.ToString <> "" Then Return ObjectBase.FormatPropertyValue(GetFieldByReference("Work_Order_Priority").Field_Value, 1)
                Return TheWorkOrderPriority.Medium
            Else
                Return TheWorkOrderPriority.Medium
            End If
        End Get
        Set(ByVal Value As TheWorkOrderPriority)
            ' The enum is stored as its integer text, so a member whose numeric value is 3 is
            ' stored as "3".
            Me.GetFieldByReference("Work_Order_Priority").Field_Value = CInt(Value).ToString
        End Set
    End Property

    Public Property WoApproved() As Boolean
        Get
            ' FormatPropertyValue gets False as its second argument, while the setter stores the
            ' Boolean value itself rather than its text.
            Return ObjectBase.FormatPropertyValue(GetFieldByReference("Work_Order_Approved").Field_Value, False)
        End Get
        Set(ByVal Value As Boolean)
            Me.GetFieldByReference("Work_Order_Approved").Field_Value = Value
        End Set
    End Property

    Public Property HighlightColor() As String
        Get
            ' This value lives in the field referenced as "Work_Order_Bold" and is passed through
            ' FormatPropertyValue with "" as its second argument.
            Return ObjectBase.FormatPropertyValue(GetFieldByReference("Work_Order_Bold").Field_Value, "")
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Bold").Field_Value = Value
        End Set
    End Property

    Public Property WoCategory() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Category").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Category").Field_Value = Value
        End Set
    End Property

    Public Property WoCompany() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Company").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_Company").Field_Value = Value
        End Set
    End Property

    Public Property WoCreatedBy() As String
        Get
            Return Me.GetFieldByReference("Work_Order_CreatedBy").Field_Value
        End Get
        Set(ByVal Value As String)
            Me.GetFieldByReference("Work_Order_CreatedBy").Field_Value = Value
        End Set
    End Property

    Public Property WoHistory() As String
        Get

        End Get
        Set(ByVal Value As String)

        End Set
    End Property

    ''' <summary>
    ''' The field name is the table name for the WorkOrderTechnician object type, so the collection
    ''' itself sits inside a field of this record.
    ''' </summary>
    Public Property WoTechnician() As WorkOrderTechnicianCollection
        Get
            Dim strName As String = Data.DataManagement.Objects_GetTableName(TheObjectType.WorkOrderTechnician)

            ' If the field is Nothing or holds any other type, a new empty collection is written
            ' into it. Any value of another type is overwritten and lost.
            If Me.GetFieldByReference(strName).Field_Value Is Nothing Then
                Me.GetFieldByReference(strName).Field_Value = New WorkOrderTechnicianCollection
            Else
                If Not TypeOf Me.GetFieldByReference(strName).Field_Value Is WorkOrderTechnicianCollection Then _
                    Me.GetFieldByReference(strName).Field_Value = New WorkOrderTechnicianCollection
            End If

            ' Because the returned collection is the one stored in the field, adding to it changes
            ' this work order without a call to the setter.
            Return Me.GetFieldByReference(strName).Field_Value
        End Get
        Set(ByVal Value As WorkOrderTechnicianCollection)
            Dim strName As String = Data.DataManagement.Objects_GetTableName(TheObjectType.WorkOrderTechnician)
            Me.GetFieldByReference(strName).Field_Value = Value
        End Set
    End Property

    ''' <summary>
    ''' The notes use the same lazy pattern as the technicians, keyed by the table name for the
    ''' WorkOrderNote object type.
    ''' </summary>
    Public Property WoItems() As WorkOrderNoteCollection
        Get

            Dim strName As String = Data.DataManagement.Objects_GetTableName(TheObjectType.WorkOrderNote)

            If Me.GetFieldByReference(strName).Field_Value Is Nothing Then
                Me.GetFieldByReference(strName).Field_Value = New WorkOrderNoteCollection
            Else
                If Not TypeOf Me.GetFieldByReference(strName).Field_Value Is WorkOrderNoteCollection Then _
                    Me.GetFieldByReference(strName).Field_Value = New WorkOrderNoteCollection
            End If

            Return Me.GetFieldByReference(strName).Field_Value

        End Get
        Set(ByVal Value As WorkOrderNoteCollection)
            Dim strName As String = Data.DataManagement.Objects_GetTableName(TheObjectType.WorkOrderNote)
            Me.GetFieldByReference(strName).Field_Value = Value
        End Set
    End Property

    Public Property WoFileAttachments() As ArrayList
        Get

        End Get
        Set(ByVal Value As ArrayList)

        End Set
    End Property

    ''' <summary>
    ''' The assets use the same lazy pattern, keyed by the table name for the WorkOrderAsset object
    ''' type.
    ''' </summary>
    Public Property WoAssetInformation() As WorkOrderAssetCollection
        Get

            Dim strName As String = Data.DataManagement.Objects_GetTableName(TheObjectType.WorkOrderAsset)

            If Me.GetFieldByReference(strName).Field_Value Is Nothing Then
                Me.GetFieldByReference(strName).Field_Value = New WorkOrderAssetCollection
            Else
                If Not TypeOf Me.GetFieldByReference(strName).Field_Value Is WorkOrderAssetCollection Then _
                    Me.GetFieldByReference(strName).Field_Value = New WorkOrderAssetCollection
            End If

            Return Me.GetFieldByReference(strName).Field_Value

        End Get
        Set(ByVal Value As WorkOrderAssetCollection)
            Dim strName As String = Data.DataManagement.Objects_GetTableName(TheObjectType.WorkOrderAsset)
            Me.GetFieldByReference(strName).Field_Value = Value
        End Set
    End Property

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' Hands the policy to FieldManagement together with the WorkOrder object type, so the field
    ''' list comes from shared field metadata rather than from this class.
    ''' </summary>
    Public Shared Function GenerateFieldList(ByVal QueryPolicyType As FieldQueryPolicy) As String()
        Return FieldManagement.Field_GetFieldNameList(QueryPolicyType, TheObjectType.WorkOrder)
    End Function

    ''' <summary>
    ''' Builds a block of a title line, a two-space gap after the colon and the current time, then
    ''' the entry on its own line. It prepends the encoded block to WoHistory so the newest entry
    ''' comes first, and returns the unencoded block. With the default title the block reads
    ''' "UPDATE:  " plus the time, a line break, then EntryName.
    ''' </summary>
    Public Function AddUpdateEntry(ByVal EntryName As String, Optional ByVal ComparisonTitle As String = "UPDATE") As String
        Try

            Dim arlItems As New ArrayList
            arlItems.Add(EntryName)

            ' Now is formatted with the current culture's default date and time format.
            Dim WorkOrderHistoryEntry As String = ComparisonTitle & ":  " & Now & vbCrLf

            'Now append the rest of the information
            For Each GivenItem In arlItems
                Dim WorkOrderEntry As String = GivenItem
                WorkOrderHistoryEntry += WorkOrderEntry & vbCrLf
            Next

            Me.WoHistory = dtFunctions.EncodeString(WorkOrderHistoryEntry) & WoHistory

            Return WorkOrderHistoryEntry

        Catch ex As Exception

        End Try
    End Function

    Public Function CompareNotes(ByVal OtherWorkOrder As WorkOrder) As String
        'this procedure will compare two work orders and return an update string if the notes field has been altered. 
        Try
            ' Testing both greater than and less than is simply a count inequality: two notes here
            ' against three in the other work order returns the message at once.
            If Me.WoItems.Count > OtherWorkOrder.WoItems.Count Or Me.WoItems.Count < OtherWorkOrder.WoItems.Count Then
                'notes have either been removed or added
                Return " --- Work order notes field updated"
            Else
                'loop through every note and compare the two
                For k As Integer = 0 To Me.WoItems.Count - 1
                    Dim Note As WorkOrderNote = Me.WoItems(k)
                    Dim Note_Other As WorkOrderNote = OtherWorkOrder.WoItems(k)
                    ' The comparison uses GenerateCriteriaString, which covers hours, technician,
                    ' date, task and details. A change only to the requester or to either time
                    ' field therefore returns Nothing.
                    Select Case Note_Other.GenerateCriteriaString <> Note.GenerateCriteriaString
                        Case True
                            'they are not equal - trigger update string to be generated
                            Return " --- Work order notes field updated"
                    End Select
                Next
                ' Nothing means the notes are unchanged, and any exception also ends up as
                ' Nothing.
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function CompareTechnicians(ByVal OtherWorkOrder As WorkOrder) As String
        'this procedure will compare two work orders and return an update string if the technicians field has been altered. 
        Try
            ' The message puts the other work order's technicians first, as the previous value,
            ' and this instance's as the new one, each wrapped in double quotes (Chr(34)).
            If Me.WoTechnician.Count > OtherWorkOrder.WoTechnician.Count Or Me.WoTechnician.Count < OtherWorkOrder.WoTechnician.Count Then
                Return " --- Technician(s) changed from " & Chr(34) & ObjectParent.FormatWorkOrderTechnicianContent(OtherWorkOrder.WoTechnician, True) & Chr(34) & " to " & Chr(34) & ObjectParent.FormatWorkOrderTechnicianContent(Me.WoTechnician, True) & Chr(34)
            Else
                'loop through every work order technician and compare the two
                For k As Integer = 0 To Me.WoTechnician.Count - 1
                    Select Case OtherWorkOrder.WoTechnician(k).Name <> Me.WoTechnician(k).Name
                        Case True
                            'they are not equal - trigger update string to be generated
                            Return " --- Technician(s) changed from " & Chr(34) & ObjectParent.FormatWorkOrderTechnicianContent(OtherWorkOrder.WoTechnician, True) & Chr(34) & " to " & Chr(34) & ObjectParent.FormatWorkOrderTechnicianContent(Me.WoTechnician, True) & Chr(34)
                    End Select
                Next
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function CompareAssets(ByVal OtherWorkOrder As WorkOrder) As String
        'this procedure will compare two work orders and return an update string if the assets field has been altered. 
        Try
            ' The asset message is built the same way, from the other work order's assets to this
            ' one's.
            If Me.WoAssetInformation.Count > OtherWorkOrder.WoAssetInformation.Count Or Me.WoAssetInformation.Count < OtherWorkOrder.WoAssetInformation.Count Then
                Return " --- Asset(s) changed from " & Chr(34) & ObjectParent.FormatWorkOrderAssetContent(OtherWorkOrder.WoAssetInformation) & Chr(34) & " to " & Chr(34) & ObjectParent.FormatWorkOrderAssetContent(Me.WoAssetInformation) & Chr(34)
            Else
                'loop through every work order asset and compare the two
                For k As Integer = 0 To Me.WoAssetInformation.Count - 1
                    ' A pair differs when either the identifier or the name differs. Both getters
                    ' trim trailing spaces, so "A1 " and "A1" compare equal.
                    Select Case Not OtherWorkOrder.WoAssetInformation(k).Asset_Identifier = Me.WoAssetInformation(k).Asset_Identifier Or Not OtherWorkOrder.WoAssetInformation(k).Asset_Name = Me.WoAssetInformation(k).Asset_Name
                        Case True
                            'they are not equal - trigger update string to be generated
                            Return " --- Asset(s) changed from " & Chr(34) & ObjectParent.FormatWorkOrderAssetContent(OtherWorkOrder.WoAssetInformation) & Chr(34) & " to " & Chr(34) & ObjectParent.FormatWorkOrderAssetContent(Me.WoAssetInformation) & Chr(34)
                    End Select
                Next
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function CompareUserDefinedFields(ByVal OtherWorkOrder As WorkOrder) As String

    End Function

    ''' <summary>
    ''' Checks attachment counts first, then each attachment's file name by position, casting every
    ''' element to WorkOrderAttachment. Any exception returns Nothing.
    ''' </summary>
    Public Function CompareAttachments(ByVal OtherWorkOrder As WorkOrder) As String
        Try
            If Me.WoFileAttachments.Count > OtherWorkOrder.WoFileAttachments.Count Or Me.WoFileAttachments.Count < OtherWorkOrder.WoFileAttachments.Count Then
                Return " --- Attachment(s) updated: " & FormatAttachmentContent()
            Else
                'loop through every work order attachment and compare the two
                For k As Integer = 0 To Me.WoFileAttachments.Count - 1
                    Select Case CType(Me.WoFileAttachments(k), WorkOrderAttachment).AttachmentFileName <> CType(OtherWorkOrder.WoFileAttachments(k), WorkOrderAttachment).AttachmentFileName
                        Case True
                            'they are not equal - trigger update string to be generated
                            Return " --- Attachment(s) updated: " & FormatAttachmentContent()
                    End Select
                Next
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds a follow-up linked back to this record by its Identifier and the WorkOrder object
    ''' type, copying the summary and stamping dispatch with the current time. The follow-up is only
    ''' returned; this method does not add it to any collection.
    ''' </summary>
    Public Function GenerateFollowUp() As FollowUp
        Dim objNewFollowUp As New FollowUp
        'set the parent object transfinite id 
        objNewFollowUp.FollowUp_ObjectParent_Identifier = Me.Identifier
        objNewFollowUp.FollowUp_ObjectParent_Type = TheObjectType.WorkOrder
        objNewFollowUp.FollowUp_Summary = Me.WoSummary
        objNewFollowUp.FollowUp_DateDispatched = Now

        Return objNewFollowUp
    End Function

    ''' <summary>
    ''' Returns False when there is no completion date, and also when the stored text cannot be
    ''' converted to a DateTime, because the conversion throws into the Catch.
    ''' </summary>
    Public Function IsWorkOrderXDaysOldCompleted(ByVal DaysOld As Integer) As Boolean

        Try

            If Me.WoDateCompleted <> "" Then
                Dim theDate = CType(Me.WoDateCompleted, DateTime)
                ' Fractional days count. A completion 10 days ago with DaysOld 7 gives 10 >= 7, so
                ' True, while 6.5 days ago gives False. A completion date in the future gives a
                ' negative span and fails for any DaysOld of zero or more.
                Select Case Now.Subtract(theDate).TotalDays >= DaysOld
                    Case True
                        Return True
                    Case Else
                        Return False
                End Select
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' These three helpers pass this instance's own collections to the shared ObjectParent
    ''' formatters. Through the lazy getters, calling them may create and store empty collections.
    ''' </summary>
    Function FormatWorkOrderTechnicianContent(ByVal WithCommas As Boolean) As String
        Return ObjectParent.FormatWorkOrderTechnicianContent(Me.WoTechnician, WithCommas)
    End Function


    Function FormatWorkOrderAssetContent() As String
        Return ObjectParent.FormatWorkOrderAssetContent(Me.WoAssetInformation)
    End Function

    Function FormatWorkOrderTaskNoteContent()
        Return ObjectParent.FormatWorkOrderTaskNoteContent(Me.WoItems)
    End Function

#End Region

End Class

''' <summary>
''' A single asset line on a work order, holding its name and identifier in named fields.
''' </summary>
<Serializable()> Public Class WorkOrderAsset : Inherits ObjectBase

    Public Property Asset_Name() As String
        Get
            ' The stored value is converted to text and trailing whitespace is removed on every
            ' read, so the value read back can be shorter than the value written.
            Return Me.GetFieldByReference("Asset_Name").Field_Value.ToString.TrimEnd()
        End Get
        Set(value As String)
            Me.GetFieldByReference("Asset_Name").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so it reads and writes Object, but the getter always returns
    ''' trimmed text.
    ''' </summary>
    Public Property Asset_Identifier()
        Get
            Return Me.GetFieldByReference("Asset_Identifier").Field_Value.ToString().TrimEnd()
        End Get
        Set(value)
            Me.GetFieldByReference("Asset_Identifier").Field_Value = value
        End Set
    End Property

End Class

<Serializable()> Public Class WorkOrderAssetCollection : Inherits ObjectBaseCollection

    Public Overloads Function Add(ByVal WorkOrderAsset As WorkOrderAsset) As Integer
        Return MyBase.Add(WorkOrderAsset)
    End Function

    ''' <summary>
    ''' Builds a new asset from the name and identifier and appends it, returning the index that the
    ''' base Add returns.
    ''' </summary>
    Public Overloads Function Add(ByVal Asset_Name As String, ByVal Asset_Identifier As Object) As Integer
        Dim objNewWorkOrderAsset As New WorkOrderAsset
        objNewWorkOrderAsset.Asset_Name = Asset_Name
        objNewWorkOrderAsset.Asset_Identifier = Asset_Identifier
        Return MyBase.Add(objNewWorkOrderAsset)
    End Function

    ''' <summary>
    ''' Reads go through the base Item overload that takes the expected type, while writes go
    ''' straight to the base indexer.
    ''' </summary>
    Default Public Overloads Property Item(ByVal Index As Integer) As WorkOrderAsset
        Get
            Return Me.Item(Index, GetType(WorkOrderAsset))
        End Get
        Set(value As WorkOrderAsset)
            MyBase.Item(Index) = value
        End Set
    End Property

End Class

<Serializable()> Public Class WorkOrderNote : Inherits ObjectBase

    ''' <summary>
    ''' Every note property wraps the named field of the same reference and passes strings through
    ''' unchanged.
    ''' </summary>
    Public Property Item_Time1() As String
        Get
            Return Me.GetFieldByReference("Item_Time1").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Item_Time1").Field_Value = value
        End Set
    End Property
    Public Property Item_Time2() As String
        Get
            Return Me.GetFieldByReference("Item_Time2").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Item_Time2").Field_Value = value
        End Set
    End Property

    Public Property Item_Hours() As String
        Get
            Return Me.GetFieldByReference("Item_Hours").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Item_Hours").Field_Value = value
        End Set
    End Property

    Public Property Item_Technician() As String
        Get
            Return Me.GetFieldByReference("Item_Technician").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Item_Technician").Field_Value = value
        End Set
    End Property

    Public Property Item_Date() As String
        Get
            Return Me.GetFieldByReference("Item_Date").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Item_Date").Field_Value = value
        End Set
    End Property

    Public Property Item_Task() As String
        Get
            Return Me.GetFieldByReference("Item_Task").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Item_Task").Field_Value = value
        End Set
    End Property

    Public Property Item_Details() As String
        Get
            Return Me.GetFieldByReference("Item_Details").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Item_Details").Field_Value = value
        End Set
    End Property

    Public Property Item_Requester() As String
        Get
            Return Me.GetFieldByReference("Item_Requester").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Item_Requester").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Joins five fields with single spaces. Hours "2", technician "A", date "D", task "T" and
    ''' details "X" give "2 A D T X". Empty fields still leave their separators, so two notes match
    ''' only if all five values match.
    ''' </summary>
    Public Function GenerateCriteriaString() As String
        Return Item_Hours & " " & Item_Technician & " " & Item_Date & " " & Item_Task & " " & Item_Details
    End Function

    ''' <summary>
    ''' These headings are also the keys accepted by ParseContentListItem, which makes them the
    ''' column set that the report path can resolve.
    ''' </summary>
    Public Shared Function GenerateFieldList_Report() As String()
        Return New String() {"Task", "Details", "Requester", "Technician(s)", "Date", "Hours"}
    End Function

    ''' <summary>
    ''' The order is task, details, requester, technician, date, hours, then both time fields. The
    ''' first six follow the report headings and the last two are extra. Any exception returns
    ''' Nothing instead of an array.
    ''' </summary>
    Function ConvertToContentListItem() As String()
        Try
            Dim arlContent As New ArrayList
            arlContent.Add(Item_Task)
            arlContent.Add(Item_Details)
            arlContent.Add(Item_Requester)
            arlContent.Add(Item_Technician)
            arlContent.Add(Item_Date)
            arlContent.Add(Item_Hours)
            arlContent.Add(Item_Time1)
            arlContent.Add(Item_Time2)
            Return arlContent.ToArray(GetType(String))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps a report heading to a display value. Any unknown heading returns "".
    ''' </summary>
    Function ParseContentListItem(ByVal FieldName As String) As Object
        Try
            Select Case FieldName
                Case "Task" : Return Item_Task
                Case "Technician(s)" : Return Item_Technician
                ' The stored date text is parsed with CDate and shown as a short date. Empty or
                ' unparsable text throws and is caught, so the result is "".
                Case "Date" : Return FormatDateTime(CDate(Item_Date), DateFormat.ShortDate)
                Case "Hours" : Return Item_Hours
                Case "Requester" : Return Item_Requester
                ' Details are passed through dtFunctions.EncodeToHTML before they are returned,
                ' while the other columns return the raw stored text.
                Case "Details" : Return dtFunctions.EncodeToHTML(Item_Details)
                Case Else : Return ""
            End Select
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class

<Serializable()> Public Class WorkOrderNoteCollection : Inherits ObjectBaseCollection

    Public Overloads Function Add(ByVal WorkOrderNote As WorkOrderNote) As Integer
        Return MyBase.Add(WorkOrderNote)
    End Function

    ''' <summary>
    ''' The typed indexer reads through the base lookup with the WorkOrderNote type, so callers such
    ''' as CompareNotes get WorkOrderNote instances directly.
    ''' </summary>
    Default Public Overloads Property Item(ByVal Index As Integer) As WorkOrderNote
        Get
            Return Me.Item(Index, GetType(WorkOrderNote))
        End Get
        Set(value As WorkOrderNote)
            MyBase.Item(Index) = value
        End Set
    End Property

End Class

<Serializable()> Public Class WorkOrderTechnician : Inherits ObjectBase

    ''' <summary>
    ''' The technician's name lives in the field referenced as "Work_Order_Technician".
    ''' </summary>
    Public Property Name() As String
        Get
            Return Me.GetFieldByReference("Work_Order_Technician").Field_Value
        End Get
        Set(value As String)
            Me.GetFieldByReference("Work_Order_Technician").Field_Value = value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets the name through the property, so it lands in the same field as a later assignment
    ''' would.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        Me.Name = Name
    End Sub

End Class

<Serializable()> Public Class WorkOrderTechnicianCollection : Inherits ObjectBaseCollection

    ''' <summary>
    ''' Only a name is needed, and the technician is built and appended here. The result is the
    ''' index that the base Add returns.
    ''' </summary>
    Public Overloads Function Add(ByVal Name As String) As Integer
        Dim objNewTechnician As New WorkOrderTechnician
        objNewTechnician.Name = Name
        Return MyBase.Add(objNewTechnician)
    End Function

    Default Public Overloads Property Item(ByVal Index As Integer) As WorkOrderTechnician
        Get
            Return Me.Item(Index, GetType(WorkOrderTechnician))
        End Get
        Set(value As WorkOrderTechnician)
            MyBase.Item(Index) = value
        End Set
    End Property

    ''' <summary>
    ''' Converts each element to WorkOrderTechnician with ConvertTo and collects the names in
    ''' collection order. An empty collection gives an empty array.
    ''' </summary>
    Public Function Technicians() As String()
        Dim lstNames As New ArrayList
        For Each objResult As ObjectBase In Me
            Dim objTech As WorkOrderTechnician = objResult.ConvertTo(GetType(WorkOrderTechnician))
            lstNames.Add(objTech.Name)
        Next

        Return lstNames.ToArray(GetType(String))
    End Function

End Class

End Namespace
