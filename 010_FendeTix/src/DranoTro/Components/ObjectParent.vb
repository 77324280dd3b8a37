' Holds the shared behaviour of record objects (work orders, users, assets, companies, articles,
' products, bulletins, follow-ups), whose values live in a field collection keyed by reference
' name. Reads and writes go through field definitions looked up for the object's runtime type:
' SetValueOK checks and converts input before SetValue stores it, and FormatFieldValue turns any
' stored value, including child collections, into display text. That text feeds the old-versus-new
' comparison that builds activity log entries, the export rows, the search criteria string and
' captions. Clone copies an object through a serialize and deserialize round trip, and Merge
' builds on that copy to combine two versions when the other one was modified later. Properties
' that hold child collections create and store an empty collection on first read, so callers get
' an object rather than Nothing.
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.Localization
Imports System.Data.OleDb
Imports FendeTix.DranoTro.Components.Security
Imports FendeTix.DranoTro.Components.Objects

Namespace DranoTro.Components

    <Serializable()>
    Partial Public Class ObjectParent
        Inherits ObjectBase

#Region "Constructors"

        ''' <summary>
        ''' ObjectType is worked out from the runtime type, so each subclass resolves its own table
        ''' name here. A type missing from ObjectType's list gets the enum's default value instead.
        ''' </summary>
        Public Sub New()

            Me.ObjectTable = Data.DataManagement.Objects_GetTableName(ObjectType)

        End Sub

#End Region

#Region "Functions"

        ''' <summary>
        ''' Clones this object
        ''' </summary>
        ''' <returns></returns>
        Public Function Clone() As ObjectParent
            ' Serializes this instance as its runtime type and deserializes the text into a new
            ' instance. Edits to the copy do not touch this object. Any failure returns Nothing,
            ' and Merge checks for that before using the copy.
            Try

                '// serialize this and deserialize into a new ObjectParent
                Dim strClone As String = dtFunctions.GetSerializedClass(Me, Me.GetType())
                Return CType(dtFunctions.GetDeserializedClass(strClone, Me.GetType), ObjectParent)

            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Merges two objects when a conflict is detected
        ''' </summary>
        ''' <param name="AlternativeObjectParent"></param>
        ''' <returns></returns>
        Public Function Merge(ByVal AlternativeObjectParent As ObjectParent) As ObjectParent
            ' Works on a clone, so this object is never changed. Merging happens only when the
            ' clone exists and the alternative's DateModified is strictly later than this one's.
            ' Otherwise, or on any outer failure, Me is returned as it is.
            Try
                Dim objReturn As ObjectParent = Clone()
                Dim blnDiffModifyDate As Boolean = CompareDateModified(AlternativeObjectParent)

                ' VB's And evaluates both sides, so CompareDateModified runs even when the clone
                ' is Nothing.
                If Not objReturn Is Nothing And blnDiffModifyDate Then

                    '// Compare Fields
                    For Each objField As Field In Me.ObjectFieldCollection
                        '// Compare
                        If Not objField Is Nothing Then


                            ' Each field has its own Try, so a field that fails, for example one
                            ' missing from the alternative object, keeps the clone's value while
                            ' the loop goes on to the next field.
                            Try
                                '// Declare objects to hold values of the fabula/master and victim objects
                                Dim objFirstValue As Object
                                Dim objSecondValue As Object
                                Dim fDef As FieldDefinition


                                '// Retrieve values from respective objects
                                objFirstValue = objField.Field_Value
                                ' The alternative's matching field is found by the same reference
                                ' name.
                                objSecondValue = AlternativeObjectParent.ObjectFieldCollection.Item(objField.Field_ReferenceName).Field_Value
                                ' The field definition for this object's type decides how the two
                                ' values are combined. When there is no definition, the field
                                ' keeps the cloned value.
                                fDef = FieldManagement.Field_Retrieve(objField.Field_ReferenceName, Me.ObjectType)

                                If Not fDef Is Nothing Then

                                    Select Case fDef.Field_DataType

                                        Case FieldDataType.Memo

                                            ' Late-bound comparison of the two memo texts. When
                                            ' they differ, the result holds this object's text in
                                            ' a paragraph, then a small notice carrying the other
                                            ' copy's modified date, then the other copy's text.
                                            ' Example: "A" and "B" become
                                            ' "<p>A</p><br><br>…notice…<p>B</p>".
                                            If objFirstValue <> objSecondValue Then
                                                objReturn.ObjectFieldCollection.Item(objField.Field_ReferenceName).Field_Value = "<p>" + objFirstValue + "</p>" & "<br>" & "<br>" & "<font face=""Tahoma"" color=""#000000"" size=""1"">&lt;&lt;Record recently updated by other user on " + AlternativeObjectParent.DateModified.ToString + ". Field merged to ensure data integrity.&gt;&gt;</font><font face=""courier new"" color=""#000000"" size=""1""><p align=""left""> </font><br><br><br><p>" + objSecondValue + "</p>"
                                            End If

                                        Case FieldDataType.Correspondence

                                            '// this prevents us from adding messages that already existed based on the unique ID
                                            '// generated when the message was delivered. We only update the messages that are the newly merged message since they
                                            '// conflicted with the existing one
                                            Dim objUpdates As New CorrespondenceCollection

                                            ' Builds the list of the alternative's messages that
                                            ' this object lacks. A message counts as present only
                                            ' when both its date and its unique id match. Example:
                                            ' this object holds m1 and m2, the alternative holds
                                            ' m1 and m3, so only m3 is collected. The GoTo skips
                                            ' the Add as soon as a match is found.
                                            For Each objCorrespondence1 As Correspondence In objSecondValue '// Alternative
                                                For Each objCorrespondence2 As Correspondence In objFirstValue '// Fabula
                                                    If objCorrespondence1.Correspondence_Date = objCorrespondence2.Correspondence_Date And objCorrespondence1.Correspondence_UniqueId = objCorrespondence2.Correspondence_UniqueId Then
                                                        GoTo SkipAdd
                                                    End If
                                                Next

                                                '// if we have gotten here then the corresponndence item from the alternative object  was not matched in the fabula object, we thus need to add it
                                                objUpdates.Add(objCorrespondence1)
SkipAdd:
                                            Next

                                            ' The collected messages go onto the clone's
                                            ' Correspondence property, whose getter finds the
                                            ' collection field through the correspondence table
                                            ' name.
                                            For Each objCorrespondence1 As Correspondence In objUpdates
                                                objReturn.Correspondence.Add(objCorrespondence1)
                                            Next


                                        ' Fields of every other data type keep the value that
                                        ' Clone copied from this object.
                                        Case Else

                                            '// here we test for hard coded data types where values don't allow for conflicts
                                            Select Case fDef.Field_ReferenceName
                                                Case "work_orders_notes"
                                                    Dim objWoNotes As New WorkOrderNoteCollection

                                                Case Else
                                                    '// do nothing

                                            End Select

                                    End Select
                                End If

                            Catch ex As Exception

                            End Try

                        End If
                    Next

                    ' The clone, now carrying merged memo text and added correspondence.
                    Return objReturn

                Else
                    Return Me
                End If

            Catch ex As Exception
                ' A failure outside the per-field handling gives up on merging and returns this
                ' object as it is.
                Return Me
            End Try
        End Function

        ''' <summary>
        ''' This method determines if another object has been modified more recently indicating a need to merge the two together
        ''' </summary>
        ''' <param name="AlternativeObjectParent"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function CompareDateModified(ByVal AlternativeObjectParent As ObjectParent) As Boolean
            ' Returns True only when the other object's modified date is strictly later than this
            ' one's. Return Nothing in a Boolean function yields False, so a missing alternative
            ' also gives False. Both strings go through Date.Parse with the current culture. A
            ' parse failure is caught and gives False.
            Try
                '// First check if the object is not nothing
                If AlternativeObjectParent Is Nothing Then Return Nothing

                '// Then check to see if the key date fields non nothing
                If Not DateModified = Nothing Then

                    '// Convert the date modified values into Date objects
                    Dim MyDateModified As Date = Date.Parse(DateModified)
                    Dim OtherDateModified As Date = Date.Parse(AlternativeObjectParent.DateModified)

                    '// Use the compare method to see what we come out with
                    Dim intReturn As Integer = Date.Compare(MyDateModified, OtherDateModified)

                    '// Interpret the Return Value
                    If intReturn < 0 Then '// Other Date is greater
                        Return True
                    Else
                        Return False
                    End If

                Else
                    Return False
                End If

            Catch ex As Exception
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Compares two UserDefinedFields collection (new against old) and updates the activity log based on the result
        ''' </summary>
        ''' <param name="OldUserDefinedFields"></param>
        ''' <param name="NewUserDefinedFields"></param>
        ''' <returns></returns>
        Public Function Compare(ByVal OldUserDefinedFields As Object, ByVal NewUserDefinedFields As Object) As String
            ' For each new user-defined field, the matching old field is found by reference name.
            ' A differing value adds a "changed from … to …" line, and an equal value adds
            ' nothing. Old fields with no match among the new ones produce no line. Every line
            ' ends with a newline, and any exception returns an empty string.
            Try
                Dim sbResult As String = ""

                For Each objNewUserDefinedField As UserDefinedField In NewUserDefinedFields
                    '// iterate thru each new item. Compare it to old items until one matches, if it does, add change, if it doesn't, add change
                    For Each objOldUserDefinedField As UserDefinedField In OldUserDefinedFields
                        If objNewUserDefinedField.FieldReferenceName = objOldUserDefinedField.FieldReferenceName Then
                            If objNewUserDefinedField.FieldValue <> objOldUserDefinedField.FieldValue Then
                                sbResult &= FormatFieldOperation(GetFieldName(objNewUserDefinedField.FieldReferenceName), objOldUserDefinedField.FieldValue, objNewUserDefinedField.FieldValue) & vbNewLine
                            End If
                            ' Jumps past the brand-new handling below once a matching old field
                            ' has been found.
                            GoTo NextUserDefinedField
                        End If
                    Next

                    '// at this point its a brand new field so format it accordingly
                    sbResult &= FormatFieldOperation(GetFieldName(objNewUserDefinedField.FieldReferenceName), "", objNewUserDefinedField.FieldValue) & vbNewLine
NextUserDefinedField:
                Next

                Return sbResult

            Catch ex As Exception
                Return ""
            End Try
        End Function


        ''' <summary>
        ''' Compares two objects (new against old) and updates the activity log based on the result
        ''' </summary>
        ''' <param name="OldObject"></param>
        ''' <param name="NewObject"></param>
        ''' <returns></returns>
        Public Function Compare(ByVal Title As String, ByVal OldObject As ObjectParent, ByVal NewObject As ObjectParent) As String
            ' Produces a title line stamped with the current time, followed by one line for each
            ' field whose formatted value differs between the two objects. If either object is
            ' Nothing, only the title line comes back, which is what the title-only
            ' ActivityLog_CreateEntry uses.
            Try

                Dim objChanges As New ArrayList
                Dim sbResult As String
                Dim objCurrentField As Field
                Dim objFieldValue As Object
                Dim objOldFieldValue As Object
                Dim objFieldDefinition As FieldDefinition

                If Not OldObject Is Nothing And Not NewObject Is Nothing Then

                    ' Walks the new object's fields and reads each old value by the same reference
                    ' name. Any failure for a field drops that field from the result without
                    ' stopping the loop.
                    For Each objCurrentField In NewObject.ObjectFieldCollection
                        Try
                            objFieldValue = objCurrentField.Field_Value
                            objOldFieldValue = OldObject.ObjectFieldCollection.Item(objCurrentField.Field_ReferenceName).Field_Value


                            Select Case objCurrentField.Field_ReferenceName

                                ' Skipping the log field keeps an entry from recording the log's
                                ' own change.
                                Case "Activity_Log"

                                    Continue For

                                Case "User_SecurityRestrictions"
                                    Continue For

                                    '// Date Modified
                                Case "Object_DateModified"
                                    ' The modified date changes on every save, so it is left out
                                    ' to avoid a line each time.
                                    Continue For

                                Case Else

                                    If Not objFieldValue Is Nothing Then

                                        ' User-defined fields are compared item by item through
                                        ' the other Compare overload, and the whole block is added
                                        ' as one entry. FormatFieldCollections swaps a missing or
                                        ' non-collection value for an empty collection, so an old
                                        ' object without user-defined fields logs every new one as
                                        ' "changed to".
                                        If objFieldValue.GetType() Is GetType(UserDefinedFieldCollection) Then

                                            objChanges.Add(Compare(FormatFieldCollections(objOldFieldValue, GetType(UserDefinedFieldCollection)), FormatFieldCollections(objFieldValue, GetType(UserDefinedFieldCollection))))

                                        Else
                                            ' With a definition, both sides become display strings
                                            ' with enum names applied. Memo values are then
                                            ' compared after HtmlStrip.StripHTML rather than as
                                            ' raw HTML.
                                            objFieldDefinition = FieldManagement.Field_Retrieve(objCurrentField.Field_ReferenceName, Me.ObjectType)

                                            If Not objFieldDefinition Is Nothing Then
                                                objFieldValue = FormatFieldValue(objFieldValue, objFieldDefinition)
                                                objOldFieldValue = FormatFieldValue(objOldFieldValue, objFieldDefinition)

                                                If objFieldDefinition.Field_DataType = FieldDataType.Memo Then
                                                    objFieldValue = FormatFieldMemoValueStripHtmlForCompare(objFieldValue)
                                                    objOldFieldValue = FormatFieldMemoValueStripHtmlForCompare(objOldFieldValue)
                                                End If
                                            End If

                                            If Not objFieldValue Is Nothing Then

                                                If TypeOf (objFieldValue) Is String Then

                                                    ' A changed string value adds a line that shows the
                                                    ' field's display name from GetFieldName, not its
                                                    ' reference name.
                                                    If Not objFieldValue Is Nothing Or Not objOldFieldValue Is Nothing Then
                                                        If Not objFieldValue = objOldFieldValue Then
                                                            objChanges.Add(FormatFieldOperation(GetFieldName(objCurrentField.Field_ReferenceName), objOldFieldValue, objFieldValue))
                                                        End If
                                                    End If

                                                Else
                                                    '//WorkOrderTechnicianCollection, WorkOrderAssetCollection


                                                    If objFieldValue.GetType() Is GetType(UserDefinedFieldCollection) Then
                                                        '// User Defined fields have been handled above, ignore

                                                    ElseIf objFieldValue.GetType().BaseType Is GetType(ObjectBaseCollection) Then

                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If

                            End Select

                        Catch ex As Exception

                        End Try

                    Next

                End If


                '// Loop through all items
                sbResult &= Title & ":  " & Now & vbNewLine
                ' Each change becomes its own line under the title. A user-defined block already
                ' ends with its own newline, so it is followed by a blank line.
                For Each sLine As String In objChanges
                    sbResult &= sLine & vbNewLine
                Next

                Return sbResult.ToString

            Catch ex As Exception

            End Try
        End Function

        ''' <summary>
        ''' Returns the given collection only when its immediate base type is ObjectBaseCollection.
        ''' Nothing, or any other value, becomes a new empty instance of Type, so the caller's For
        ''' Each always has something to enumerate.
        ''' </summary>
        Public Function FormatFieldCollections(ByVal Collection As Object, ByVal Type As Type) As Object
            If Collection Is Nothing Then
                Return Activator.CreateInstance(Type)

            ElseIf Not Collection.GetType().BaseType Is GetType(ObjectBaseCollection) Then
                Return Activator.CreateInstance(Type)

            Else
                Return Collection

            End If
        End Function

        ''' <summary>
        ''' Gives three shapes. A non-empty old value gives ` --- Name changed from "Old" to "New"`.
        ''' An old value that is empty or equal to Nothing gives ` --- Name changed to "New"`.
        ''' Nothing on both sides gives "". Example: ("Status", "Open", "Closed") gives ` --- Status
        ''' changed from "Open" to "Closed"`.
        ''' </summary>
        Public Function FormatFieldOperation(ByVal FieldName As String, ByVal FromValue As Object, ByVal ToValue As Object) As String
            Try
                Try

                    If Not FromValue Is Nothing Then
                        If FromValue = Nothing Then
                            Return " --- " & FieldName & " changed to """ & ToValue & """"
                        Else
                            Return " --- " & FieldName & " changed from """ & FromValue & """ to """ & ToValue & """"
                        End If

                    ElseIf Not ToValue Is Nothing Then
                        Return " --- " & FieldName & " changed to """ & ToValue & """"

                    Else
                        Return ""

                    End If

                Catch ex2 As Exception
                    ' If the late-bound test against Nothing throws for the old value's type, the
                    ' full from/to form is used instead.
                    Return " --- " & FieldName & " changed from """ & FromValue & """ to """ & ToValue & """"

                End Try

            Catch ex As Exception

            End Try
        End Function


        ''' <summary>
        ''' New entries are put in front, so the newest entry comes first. With no objects to
        ''' compare, the entry is just the title and the current time.
        ''' </summary>
        Public Sub ActivityLog_CreateEntry(ByVal Title As String)

            '// Insert the entry into the activity log
            ActivityLog = Compare(Title, Nothing, Nothing) & vbNewLine & ActivityLog

        End Sub

        ''' <summary>
        ''' Compares OldObject with Me as it is now, so call this after the changes have been
        ''' applied to this object.
        ''' </summary>
        Public Sub ActivityLog_CreateEntry(ByVal Title As String, ByVal OldObject As ObjectParent)

            '// Insert the entry into the activity log
            ActivityLog = Compare(Title, OldObject, Me) & vbNewLine & ActivityLog

        End Sub

        ''' <summary>
        ''' Puts a ready-made line in front of the log without any comparison.
        ''' </summary>
        Public Sub ActivityLog_CreateEntry(ByVal Title As String, ByVal EntryString As String)

            '// Insert the entry into the activity log
            ActivityLog = EntryString & vbNewLine & ActivityLog

        End Sub

        ''' <summary>
        ''' Uses an exact runtime type match (Is rather than TypeOf), so a class derived from a
        ''' listed type matches none of them. Unlisted types reach End Get and get the enum's
        ''' default value.
        ''' </summary>
        Public ReadOnly Property ObjectType() As TheObjectType
            Get
                If Me.GetType() Is GetType(WorkOrder) Then Return TheObjectType.WorkOrder
                If Me.GetType() Is GetType(User) Then Return TheObjectType.User
                If Me.GetType() Is GetType(Asset) Then Return TheObjectType.Asset
                If Me.GetType() Is GetType(Company) Then Return TheObjectType.Company
                If Me.GetType() Is GetType(KnowledgeBaseArticle) Then Return TheObjectType.KnowledgeBase
                If Me.GetType() Is GetType(Product) Then Return TheObjectType.Product
                If Me.GetType() Is GetType(Bulletin) Then Return TheObjectType.Bulletin
                If Me.GetType() Is GetType(FollowUp) Then Return TheObjectType.FollowUp
            End Get
        End Property

#Region "System"
        ''' <summary>
        ''' Uses the same serializer call as Clone, with the runtime type.
        ''' </summary>
        Function SerializeToXML() As String
            Return dtFunctions.GetSerializedClass(Me, Me.GetType())
        End Function

#Region "Import and Export"
        ''' <summary>
        ''' Builds one export row: a type label, then for work orders the priority and bold flag,
        ''' then one value per requested field name. Example: a work order with an empty priority
        ''' and fields {"A","B"} gives {"Work Order", 2, "False" or the flag, a, b}. Bulletins,
        ''' products and follow-ups return their own parameterless row and ignore FieldNames.
        ''' Nothing FieldNames, or any failure, gives Nothing.
        ''' </summary>
        Public Overridable Function GenerateContentListItem(ByVal FieldNames() As String) As Object()
            Try

                If Not FieldNames Is Nothing Then
                    Dim objResult As New ArrayList

                    '// Add type based on object type
                    Select Case ObjectType
                        Case TheObjectType.WorkOrder
                            objResult.Add("Work Order")

                        Case TheObjectType.User
                            objResult.Add("User")

                        Case TheObjectType.Asset
                            objResult.Add("Asset")

                        Case TheObjectType.Company
                            objResult.Add("Company")

                        Case TheObjectType.KnowledgeBase
                            objResult.Add("Article")

                        Case TheObjectType.Bulletin
                            Return CType(Me, Bulletin).GenerateContentListItem()

                        Case TheObjectType.Product
                            Return CType(Me, Product).GenerateContentListItem()

                        Case TheObjectType.FollowUp
                            Return CType(Me, FollowUp).GenerateContentListItem()

                    End Select

                    '// Add icon if Work Order
                    If ObjectType = TheObjectType.WorkOrder Then
                        ' CStr of Nothing is "", so a missing priority also falls back to 2, the
                        ' value SetValueOK assigns to "low".
                        If CStr(GetFieldByReference("Work_Order_Priority").Field_Value) <> "" Then
                            objResult.Add(CInt(GetFieldByReference("Work_Order_Priority").Field_Value))
                        Else
                            objResult.Add(2)
                        End If

                        ' Reading the bold flag can throw, for example when its value is Nothing,
                        ' so "False" is used instead.
                        Try
                            objResult.Add(GetFieldByReference("Work_Order_Bold").Field_Value.ToString)
                        Catch ex As Exception
                            objResult.Add("False")
                        End Try
                    End If

                    Dim strField As String
                    For Each strField In FieldNames
                        ' GetValue returns Object, which is converted to String for
                        ' RemoveNullTerminator, so every cell comes out as text without NUL
                        ' characters.
                        objResult.Add(RemoveNullTerminator(GetValue(strField)))
                    Next

                    Return objResult.ToArray()

                Else
                    Return Nothing
                End If

            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Removes every Chr(0) character. Nothing input throws on Replace, and the catch turns
        ''' that into "".
        ''' </summary>
        Public Function RemoveNullTerminator(ByVal Text As String) As String
            Try
                Return Text.Replace(Chr(0), "")

            Catch ex As Exception
                Return ""
            End Try
        End Function


        ''' <summary>
        ''' Joins the values of every field except the activity log into one string. Plain strings
        ''' are each followed by a space, user-defined fields use their collection's own criteria
        ''' text, and anything else goes through FormatFieldValue without a definition, so enum
        ''' names are not applied. A field that throws is skipped.
        ''' </summary>
        Public Overridable Function GenerateCriteriaString() As String
            Try
                Dim strResult As String
                Dim objField As Field

                For Each objField In Me.ObjectFieldCollection
                    Try
                        If Not objField.Field_ReferenceName = "Activity_Log" Then
                            If TypeOf objField.Field_Value Is String Then
                                strResult &= objField.Field_Value & " "
                            ElseIf TypeOf objField.Field_Value Is UserDefinedFieldCollection Then
                                strResult &= CType(objField.Field_Value, UserDefinedFieldCollection).GenerateCriteriaString
                            Else
                                strResult &= FormatFieldValue(objField.Field_Value)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next

                Return strResult

            Catch ex As Exception
                Return ""
            End Try
        End Function


#End Region

#End Region

#Region "Field Management"

        ''' <summary>
        ''' Turns a display field name into this type's definition. An empty name or an unknown name
        ''' gives "".
        ''' </summary>
        Public Function GetValue(ByVal FieldName As String) As Object
            If Not FieldName = "" Then
                Dim fDef As FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(FieldName, Me.ObjectType)
                If Not fDef Is Nothing Then
                    Return Me.GetValue(fDef)
                Else
                    Return ""
                End If
            Else
                Return ""
            End If

        End Function

        ''' <summary>
        ''' User-defined fields are read from UserDefinedFields by reference name, and the others
        ''' from the field collection. Both are formatted with the definition, so enum fields come
        ''' back as names. Any failure, such as a missing field, gives "".
        ''' </summary>
        Public Function GetValue(ByVal FieldDefinition As FieldDefinition) As Object
            Try
                If Not FieldDefinition Is Nothing Then
                    If FieldDefinition.Field_IsUserDefined Then
                        '// its a user defined field ....
                        Return FormatFieldValue(Me.UserDefinedFields.Item(FieldDefinition.Field_ReferenceName).FieldValue, FieldDefinition)

                    Else
                        Return FormatFieldValue(Me.GetFieldByReference(FieldDefinition.Field_ReferenceName).Field_Value, FieldDefinition)

                    End If
                Else
                    Return ""
                End If

            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Resolves the display name to a definition before storing. An unknown name gives False.
        ''' Value is ByVal here, so conversions made by SetValueOK do not reach this caller.
        ''' </summary>
        Public Function SetValue(ByVal FieldName As String, ByVal Value As Object) As Boolean
            Try

                Dim fDef As FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(FieldName, Me.ObjectType)
                If Not fDef Is Nothing Then
                    Return SetValue(fDef, Value)

                Else
                    Return False

                End If

            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Value is ByRef, so the form SetValueOK produces (for example "high" converted to 0) is
        ''' what gets stored and what the caller's variable then holds. User-defined fields are
        ''' passed to UserDefinedFields.Add with the value as a string. Failed validation or a
        ''' missing definition gives False.
        ''' </summary>
        Public Function SetValue(ByVal FieldDefinition As FieldDefinition, ByRef Value As Object) As Boolean

            If Not FieldDefinition Is Nothing Then

                If SetValueOK(FieldDefinition, Value) Then
                    If Not FieldDefinition.Field_IsUserDefined Then
                        Me.GetFieldByReference(FieldDefinition.Field_ReferenceName).Field_Value = Value
                        Return True

                    Else
                        '// its a user defined field ....
                        Me.UserDefinedFields.Add(FieldDefinition.Field_ReferenceName, CStr(Value))
                        Return True

                    End If

                Else
                    Return False
                End If

            Else
                Return False
            End If

        End Function

        ''' <summary>
        ''' Validates a value for a field and can replace it through ByRef. Named fields come first.
        ''' User type text maps tech/technician/engineer to 2, admin/administrator to 1, user/staff
        ''' to 0 and customer/client to 3, and the priority text high/med(ium)/low maps to 0/1/2.
        ''' Unknown text for these fields gives False, while a non-string value falls through to the
        ''' data type check. Any exception, including a Nothing definition, gives False.
        ''' </summary>
        Public Shared Function SetValueOK(ByVal FieldDefinition As FieldDefinition, ByRef Value As Object) As Boolean
            Try
                Select Case FieldDefinition.Field_ReferenceName

                    Case "User_Type"
                        If TypeOf Value Is String Then
                            Select Case Value.ToString.ToLower
                                Case "technician" : Value = 2 : Return True
                                Case "tech" : Value = 2 : Return True

                                Case "administrator" : Value = 1 : Return True
                                Case "admin" : Value = 1 : Return True

                                Case "user" : Value = 0 : Return True
                                Case "staff" : Value = 0 : Return True

                                Case "customer" : Value = 3 : Return True
                                Case "client" : Value = 3 : Return True
                                Case "engineer" : Value = 2 : Return True

                                Case Else : Return False
                            End Select
                        End If

                    Case "Work_Order_Priority"
                        If TypeOf Value Is String Then
                            Select Case Value.ToString.ToLower
                                Case "high" : Value = 0 : Return True
                                Case "medium" : Value = 1 : Return True
                                Case "low" : Value = 2 : Return True
                                Case "med" : Value = 1 : Return True
                                Case Else : Return False
                            End Select
                        End If

                    ' A single string is wrapped in a new one-item technician collection so the
                    ' field always stores a collection.
                    Case "work_orders_technicians"
                        If TypeOf Value Is String Then

                            Dim objTechnician As New WorkOrderTechnicianCollection
                            '// add the value to the collection
                            objTechnician.Add(CStr(Value))

                            Value = objTechnician
                            Return True
                        Else
                            If TypeOf Value Is WorkOrderTechnicianCollection Then
                                Return True
                            Else
                                Return False
                            End If
                        End If

                    Case "work_orders_assets"
                        If TypeOf Value Is WorkOrderAssetCollection Then
                            Return True
                        Else
                            Return False
                        End If

                End Select

                ' Number and Currency accept anything IsNumeric allows, DateTime uses
                ' dtFunctions.IsDate, Boolean accepts a Boolean or "true"/"false" text, and every
                ' other data type accepts only strings.
                Select Case FieldDefinition.Field_DataType

                    Case FieldDataType.Number
                        If IsNumeric(Value) Then
                            Return True
                        Else
                            Return False
                        End If

                    Case FieldDataType.Currency
                        If IsNumeric(Value) Then
                            Return True
                        Else
                            Return False
                        End If

                    Case FieldDataType.DateTime
                        If Not dtFunctions.IsDate(Value) Then
                            Return False
                        Else
                            Return True
                        End If

                    Case FieldDataType.Boolean

                        ' Late-bound comparison with True or False. A value that cannot be
                        ' converted to Boolean throws, and the outer catch returns False.
                        If Value = True Or Value = False Then
                            Return True

                        ElseIf Value = Nothing Then
                            Return False

                        ElseIf TypeOf Value Is String Then
                            If Value.ToString.ToLower = "true" Or Value.ToString.ToLower = "false" Then
                                Return True
                            Else
                                Return False
                            End If

                        Else
                            Return False
                        End If

                    Case Else
                        If TypeOf Value Is String Then
                            Return True
                        Else
                            Return False
                        End If

                End Select

            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Removes markup for comparison. If stripping throws, the original text is returned so the
        ''' comparison can still go ahead.
        ''' </summary>
        Public Function FormatFieldMemoValueStripHtmlForCompare(ByVal HTML As String) As String
            Try
                Return HtmlStrip.StripHTML(HTML)
            Catch
                Return HTML
            End Try
        End Function

        ''' <summary>
        ''' Works in two stages. Known collection types are first rendered by their formatter and
        ''' other values are kept as they are, then the result is turned into a string, with Nothing
        ''' becoming "". With a definition, certain reference names then override that text: the
        ''' user type and priority become enum names from the raw value, and the full name and
        ''' company type are built from the object itself. If an override throws, the stage-one
        ''' string is kept.
        ''' </summary>
        Public Function FormatFieldValue(ByVal Value As Object, Optional ByVal FieldDefinition As FieldDefinition = Nothing) As String
            Dim objValue As Object

            '// format the output by the object value type
            If TypeOf Value Is WorkOrderTechnicianCollection Then
                objValue = FormatWorkOrderTechnicianContent(CType(Value, WorkOrderTechnicianCollection), True)

            ElseIf TypeOf (Value) Is WorkOrderAssetCollection Then
                objValue = FormatWorkOrderAssetContent(CType(Value, WorkOrderAssetCollection))

            ElseIf TypeOf (Value) Is WorkOrderNoteCollection Then
                objValue = FormatWorkOrderTaskNoteContent(CType(Value, WorkOrderNoteCollection))

            ElseIf TypeOf (Value) Is AttachmentCollection Then
                objValue = FormatAttachments(CType(Value, AttachmentCollection))

            ElseIf TypeOf Value Is AssetSoftwareCollection Then
                objValue = FormatAssetSoftware(CType(Value, AssetSoftwareCollection))

            ElseIf TypeOf Value Is AssetProcessorCollection Then
                objValue = FormatAssetProcessors(CType(Value, AssetProcessorCollection))

            ElseIf TypeOf Value Is AssetPrinterCollection Then
                objValue = FormatAssetPrinters(CType(Value, AssetPrinterCollection))

            ElseIf TypeOf Value Is AssetNetworkAdapterCollection Then
                objValue = FormatAssetAdapters(CType(Value, AssetNetworkAdapterCollection))

            ElseIf TypeOf Value Is AssetLogicalDriveCollection Then
                objValue = FormatAssetLogicalDrives(CType(Value, AssetLogicalDriveCollection))

            ElseIf TypeOf Value Is KnowledgeBaseFaqCollection Then
                objValue = FormatKbFaqs(CType(Value, KnowledgeBaseFaqCollection))

            ElseIf TypeOf Value Is CorrespondenceCollection Then
                objValue = FormatCorrespondence(CType(Value, CorrespondenceCollection))

            Else
                objValue = Value

            End If

            '// convert value to a string as a catch all
            If Not objValue Is Nothing Then
                objValue = objValue.ToString
            Else
                objValue = ""
            End If


            Try
                If Not FieldDefinition Is Nothing Then

                    Select Case FieldDefinition.Field_ReferenceName
                        Case "User_Type"
                            objValue = CType(Value, TheUserType).ToString
                        Case "User_FullName"
                            objValue = FormatUserFullName()
                        Case "Work_Order_Priority"
                            ' An empty priority keeps the empty string instead of being cast to an
                            ' enum name.
                            If CStr(Value) <> "" Then
                                objValue = CType(Value, TheWorkOrderPriority).ToString
                            End If
                        Case "Company_Type"
                            objValue = FormatCompanyType()

                    End Select

                End If
            Catch ex As Exception

            End Try

            Return objValue

        End Function

        ''' <summary>
        ''' With commas, the first technician's name replaces the text and later ones are added as
        ''' ", name", so X and Y give "X, Y". Without commas, each name gets a leading space, giving
        ''' " X Y". Any failure gives "".
        ''' </summary>
        Public Shared Function FormatWorkOrderTechnicianContent(ByVal Value As WorkOrderTechnicianCollection, ByVal WithCommas As Boolean) As String
            Try
                Dim strReturn As String = ""

                For Each objTech As WorkOrderTechnician In Value
                    If Not WithCommas Then
                        strReturn &= " " & objTech.Name
                    ElseIf WithCommas = True Then
                        Select Case Value.IndexOf(objTech)
                            Case 0 : strReturn = objTech.Name
                            Case Else : strReturn &= ", " & objTech.Name
                        End Select
                    End If
                Next

                Return strReturn

            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Each asset is written as "Name - Identifier", and the entries are joined with ", ".
        ''' </summary>
        Public Shared Function FormatWorkOrderAssetContent(ByVal Value As WorkOrderAssetCollection) As String
            Try
                Dim strReturn As String = ""

                For Each objRow As WorkOrderAsset In Value
                    Select Case Value.IndexOf(objRow)
                        Case 0 : strReturn &= objRow.Asset_Name & " - " & objRow.Asset_Identifier
                        Case Else : strReturn &= ", " & objRow.Asset_Name & " - " & objRow.Asset_Identifier
                    End Select
                Next

                Return strReturn

            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Writes one line per note with task, technician, date and hours, each ending in a
        ''' newline. There is no As clause, so the result is typed Object.
        ''' </summary>
        Public Shared Function FormatWorkOrderTaskNoteContent(ByVal Value As WorkOrderNoteCollection)
            Try
                Dim strResult As String = ""

                For Each objRow As WorkOrderNote In Value

                    strResult &= "Task: " & objRow.Item_Task & ", Tech: " & objRow.Item_Technician & ", Date: " & objRow.Item_Date & ", Hours: " & objRow.Item_Hours & vbNewLine

                Next

                Return strResult
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' The file name and extension are put together directly, so the extension value is
        ''' expected to carry its own dot. Entries are joined with ", ".
        ''' </summary>
        Public Shared Function FormatAttachments(ByVal Value As AttachmentCollection)
            Try
                Dim strResult As String = ""
                For Each objRow As Attachment In Value
                    Select Case Value.IndexOf(objRow)
                        Case 0 : strResult &= objRow.Attachment_FileName & objRow.Attachment_FileExtension
                        Case Else : strResult &= ", " & objRow.Attachment_FileName & objRow.Attachment_FileExtension
                    End Select
                Next
                Return strResult
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Joins the software names with ", ".
        ''' </summary>
        Public Shared Function FormatAssetSoftware(ByVal Value As AssetSoftwareCollection)
            Try
                Dim strResult As String = ""
                For Each objSoftware As AssetSoftware In Value
                    Select Case Value.IndexOf(objSoftware)
                        Case 0 : strResult &= objSoftware.Name
                        Case Else : strResult &= ", " & objSoftware.Name
                    End Select
                Next
                Return strResult

            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Each processor is written as "Name (Speed Architecture)", and the entries are joined
        ''' with ", ".
        ''' </summary>
        Public Shared Function FormatAssetProcessors(ByVal Value As AssetProcessorCollection)
            Try
                Dim strResult As String = ""
                For Each objProc As AssetProcessor In Value
                    Select Case Value.IndexOf(objProc)
                        Case 0 : strResult &= objProc.Name & " (" & objProc.Speed & " " & objProc.Architecture & ")"
                        Case Else : strResult &= ", " & objProc.Name & " (" & objProc.Speed & " " & objProc.Architecture & ")"
                    End Select
                Next
                Return strResult
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' " (Default)" follows the name of each printer flagged as the default.
        ''' </summary>
        Public Shared Function FormatAssetPrinters(ByVal Value As AssetPrinterCollection)
            Try
                Dim strResult As String = ""
                For Each objPrinter As AssetPrinter In Value
                    Select Case Value.IndexOf(objPrinter)
                        Case 0 : strResult &= objPrinter.Name
                        Case Else : strResult &= ", " & objPrinter.Name
                    End Select
                    If objPrinter.Default Then
                        strResult &= " (Default)"
                    End If
                Next
                Return strResult
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Each adapter gets a parenthesised part. Manufacturer, MAC and IP are added only when
        ''' their values are not empty, each labelled inside the brackets.
        ''' </summary>
        Public Shared Function FormatAssetAdapters(ByVal Value As AssetNetworkAdapterCollection)
            Try
                Dim strResult As String = ""
                For Each objAdapter As AssetNetworkAdapter In Value
                    Select Case Value.IndexOf(objAdapter)
                        Case 0 : strResult &= objAdapter.Name
                        Case Else : strResult &= ", " & objAdapter.Name
                    End Select

                    strResult &= " ("
                    If Not objAdapter.Manufacturer = Nothing Then
                        strResult &= "Manufacturer: " & objAdapter.Manufacturer
                    End If
                    If Not objAdapter.MacAddress = Nothing Then
                        strResult &= ", MAC: " & objAdapter.MacAddress
                    End If
                    If Not objAdapter.IpAddress = Nothing Then
                        strResult &= ", IP: " & objAdapter.IpAddress
                    End If

                    strResult &= ")"

                Next
                Return strResult
            Catch
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Each drive shows its name, drive type, file system and size, with the size formatted by
        ''' dtFunctions.FormatMemoryByByte. Entries are joined with ", ".
        ''' </summary>
        Public Shared Function FormatAssetLogicalDrives(ByVal Value As AssetLogicalDriveCollection)
            Try
                Dim strResult As String = ""
                For Each objDrive As AssetLogicalDrive In Value
                    Select Case Value.IndexOf(objDrive)
                        Case 0 : strResult &= ""
                        Case Else : strResult &= ", "
                    End Select
                    strResult &= objDrive.Name & " " & objDrive.DriveType & " " & objDrive.FileSystem & " " & dtFunctions.FormatMemoryByByte(objDrive.Size)
                Next
                Return strResult
            Catch
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Joins the FAQ questions with ", ".
        ''' </summary>
        Public Shared Function FormatKbFaqs(ByVal Value As KnowledgeBaseFaqCollection)
            Try
                Dim strResult As String = ""
                For Each objRow As KnowledgeBaseFaq In Value
                    Select Case Value.IndexOf(objRow)
                        Case 0 : strResult &= ""
                        Case Else : strResult &= ", "
                    End Select
                    strResult &= objRow.FAQ_Question

                Next

                Return strResult

            Catch
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Shows only the message count, with the singular form for exactly one: "0 Messages", "1
        ''' Message", "3 Messages".
        ''' </summary>
        Public Shared Function FormatCorrespondence(ByVal Value As CorrespondenceCollection)
            Try
                Select Case Value.Count
                    Case 0 : Return "0 Messages"
                    Case 1 : Return Value.Count.ToString & " Message"
                    Case Else : Return Value.Count.ToString & " Messages"
                End Select

            Catch
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Valid only on a Company, because ToCompany is a direct cast that throws for other types,
        ''' giving "". The flags are listed in a fixed order, so a company that is both client and
        ''' vendor gives "Client, Vendor".
        ''' </summary>
        Public Function FormatCompanyType() As String
            Try
                Dim objCompany As Company = Me.ToCompany
                Dim strResult As String = ""

                If objCompany.Company_IsClient = True Then strResult = "Client"
                If objCompany.Company_IsManufacturer = True Then
                    If strResult.Length > 0 Then
                        strResult &= ", Manufacturer"
                    Else
                        strResult = "Manufacturer"
                    End If
                End If
                If objCompany.Company_IsVendor = True Then
                    If strResult.Length > 0 Then
                        strResult &= ", Vendor"
                    Else
                        strResult = "Vendor"
                    End If
                End If

                Return strResult

            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Valid only on a User; any other type makes the cast throw and gives "". It returns
        ''' "Last, First" when both names are present, or else whichever one is present. Trim is
        ''' used only for the tests, so the names come back untrimmed.
        ''' </summary>
        Public Function FormatUserFullName() As String
            Try
                Dim objUser As User = Me.ToUser

                If objUser.User_LastName.Trim.Length > 0 And objUser.User_FirstName.Trim.Length > 0 Then
                    Return objUser.User_LastName & ", " & objUser.User_FirstName
                ElseIf objUser.User_LastName.Trim.Length > 0 Then
                    Return objUser.User_LastName
                ElseIf objUser.User_FirstName.Trim.Length > 0 Then
                    Return objUser.User_FirstName
                Else
                    Return ""
                End If


            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Quotes each file name without its extension and joins them with ", ". Any failure gives
        ''' "".
        ''' </summary>
        Public Function FormatAttachmentContent() As Object
            Try
                Dim strResult As String = ""
                Dim objRow As Attachment

                For Each objRow In Attachments
                    Select Case Me.Attachments.IndexOf(objRow)
                        Case 0 : strResult &= """" & objRow.Attachment_FileName & """"
                        Case Else : strResult &= ", " & """" & objRow.Attachment_FileName & """"
                    End Select
                Next

                Return strResult

            Catch
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Passes straight to FieldManagement for the given policy and object type.
        ''' </summary>
        Public Shared Function GenerateFieldList(ByVal QueryPolicyType As Fields.FieldQueryPolicy, ByVal ObjectType As TheObjectType) As String()
            Return FieldManagement.Field_GetFieldNameList(QueryPolicyType, ObjectType)
        End Function

#End Region

#Region "Captioning"

        ''' <summary>
        ''' Text of 33 characters or fewer comes back whole. Longer text is cut at the first
        ''' separator at or after index 30, and "..." is added. Example: 40 characters with a space
        ''' at index 35 scans indexes 30–34, leaves i at 35 and returns the first 35 characters plus
        ''' "...". Char.IsSeparator matches Unicode space, line and paragraph separators only, so
        ''' tabs and line feeds do not end the cut.
        ''' </summary>
        Public Shared Function GenerateCaption(ByVal CaptionText As String) As String
            If Not CaptionText = "" Then
                If CaptionText.Length > 33 Then
                    Dim i As Integer = 30
                    Dim intStartPos As Integer = 30

                    For intLoop As Integer = intStartPos To CaptionText.Length - 1
                        '// Space Delimited
                        If Char.IsSeparator(CaptionText(intLoop)) Then
                            Exit For
                        Else
                            i += 1
                        End If
                    Next

                    ' When the first separator at or after index 30 is the last character, or
                    ' there is none, the text is returned unchanged.
                    If i >= CaptionText.Length - 1 Then
                        '// Do Nothing
                        Return CaptionText
                    Else
                        Return CaptionText.Substring(0, i) + "..."
                    End If

                Else
                    Return CaptionText
                End If
            Else
                Return CaptionText
            End If
        End Function

        ''' <summary>
        ''' With UseElipses, only the name or title is returned, shortened by the text overload.
        ''' Otherwise a type word comes before the name or Identifier. Types not listed, or a failed
        ''' cast, give "Item " followed by the Identifier.
        ''' </summary>
        Public Shared Function GenerateCaption(ByVal ObjectParent As ObjectParent, Optional ByVal UseElipses As Boolean = False) As String
            Try
                Select Case ObjectParent.ObjectType
                    Case TheObjectType.Asset
                        If UseElipses Then Return GenerateCaption(CType(ObjectParent, Asset).Asset_Name) Else Return "Asset " & CType(ObjectParent, Asset).Asset_Name

                    Case TheObjectType.Company
                        If UseElipses Then Return GenerateCaption(CType(ObjectParent, Company).Company_Name) Else Return "Company " & CType(ObjectParent, Company).Company_Name

                    Case TheObjectType.Folder
                        Return "Folder " & ObjectParent.Path

                    Case TheObjectType.KnowledgeBase
                        If UseElipses Then Return GenerateCaption(CType(ObjectParent, KnowledgeBaseArticle).Article_Title) Else Return "Knowledge Base Article " & ObjectParent.Identifier

                    Case TheObjectType.Product
                        Return "Product " & ObjectParent.Identifier

                    Case TheObjectType.User
                        If UseElipses Then Return GenerateCaption(CType(ObjectParent, User).User_Name) Else Return "User " & CType(ObjectParent, User).User_Name

                    Case TheObjectType.WorkOrder
                        If UseElipses Then Return GenerateCaption(CType(ObjectParent, WorkOrder).WoSummary) Else Return "Work Order " & ObjectParent.Identifier

                    Case TheObjectType.Bulletin
                        Return "Bulletin " & ObjectParent.Identifier

                    Case Else
                        Return "Item " & ObjectParent.Identifier

                End Select

            Catch ex As Exception
                Return "Item " & ObjectParent.Identifier
            End Try
        End Function

        ''' <summary>
        ''' The instance form of the caption, which uses the full non-shortened text.
        ''' </summary>
        Public Function GenerateCaption() As String
            Return GenerateCaption(Me)
        End Function

#End Region

#Region "Relationship"

        ''' <summary>
        ''' Item_Value2 carries the Identifier and Item_Name the enum name of the object type.
        ''' Item_Value gets the display text only for work orders, users, companies, articles and
        ''' assets; other types leave it unset. Any failure gives Nothing.
        ''' </summary>
        Public Shared Function GenerateRelatedItem(ByVal ObjectParent As ObjectParent) As RelatedItem
            Try
                Dim result As New RelatedItem

                result.Item_Value2 = ObjectParent.Identifier
                result.Item_Name = ObjectParent.ObjectType.ToString()

                Select Case ObjectParent.ObjectType
                    Case TheObjectType.WorkOrder
                        result.Item_Value = CType(ObjectParent, WorkOrder).WoSummary

                    Case TheObjectType.User
                        result.Item_Value = CType(ObjectParent, User).User_Name

                    Case TheObjectType.Company
                        result.Item_Value = CType(ObjectParent, Company).Company_Name

                    Case TheObjectType.KnowledgeBase
                        result.Item_Value = CType(ObjectParent, KnowledgeBaseArticle).Article_Title

                    Case TheObjectType.Asset
                        result.Item_Value = CType(ObjectParent, Asset).Asset_Name

                End Select

                Return result

            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Function GenerateRelatedItem() As RelatedItem
            Return GenerateRelatedItem(Me)
        End Function

#Region "ObjectBaseConversions"

        ''' <summary>
        ''' These are direct casts, so calling one on an instance of another type throws
        ''' InvalidCastException. The formatters that use them catch that.
        ''' </summary>
        Public Function ToWorkOrder() As WorkOrder
            Return CType(Me, WorkOrder)
        End Function

        Public Function ToUser() As User
            Return CType(Me, User)
        End Function

        Public Function ToCompany() As Company
            Return CType(Me, Company)
        End Function

        Public Function ToKnowledgeBaseArticle() As KnowledgeBaseArticle
            Return CType(Me, KnowledgeBaseArticle)
        End Function

        Public Function ToAsset() As Asset
            Return CType(Me, Asset)
        End Function

#End Region

        ''' <summary>
        ''' Both lookups are scoped to this object's type, because the same name can map differently
        ''' for each type.
        ''' </summary>
        Public Function GetFieldName(ByVal FieldReferenceName As String) As String
            Return FieldManagement.Field_GetNameByReferenceName(FieldReferenceName, Me.ObjectType)
        End Function

        Public Function GetFieldReferenceName(ByVal FieldName As String) As String
            Return FieldManagement.Field_GetReferenceNameByFieldName(FieldName, Me.ObjectType)
        End Function

#End Region

#Region "Files and Attachments"

        ''' <summary>
        ''' Gives the root folder path for each object type. An unlisted type reaches End Function
        ''' and returns Nothing, which Path would then store.
        ''' </summary>
        Public Function GetDefaultPath(ByVal ObjectType As TheObjectType) As String
            Select Case ObjectType

                Case TheObjectType.Asset
                    Return "\Assets"

                Case TheObjectType.Company
                    Return "\Companies"

                Case TheObjectType.Bulletin
                    Return "\Bulletins"

                Case TheObjectType.KnowledgeBase
                    Return "\Knowledge Base"

                Case TheObjectType.User
                    Return "\Users"

                Case TheObjectType.WorkOrder
                    Return "\Work Orders"

                Case TheObjectType.Product
                    Return "\Products"

                Case TheObjectType.FollowUp
                    Return "\Follow-ups"


            End Select
        End Function

#End Region

#End Region

#Region "Associated Collections"

        ''' <summary>
        ''' The field's reference name is the user-defined-fields table name for this object type.
        ''' The getter swaps a Nothing or wrong-type value for a new empty collection stored in the
        ''' field, so additions made through the returned collection stay on the object. The setter
        ''' stores the given value as it is, even Nothing, which the next read replaces.
        ''' </summary>
        Public Property UserDefinedFields() As UserDefinedFieldCollection
            Get
                Dim strUserDefinedFieldTable As String = Data.DataManagement.GetTableNameFromObjectType(Me.ObjectType, TheTableType.UserDefinedFieldsTable)
                If Not Me.GetFieldByReference(strUserDefinedFieldTable).Field_Value Is Nothing Then
                    If Not TypeOf GetFieldByReference(strUserDefinedFieldTable).Field_Value Is UserDefinedFieldCollection Then
                        '// just creating a collection if its null 
                        GetFieldByReference(strUserDefinedFieldTable).Field_Value = New UserDefinedFieldCollection
                    End If
                Else
                    '// create a new collection 
                    GetFieldByReference(strUserDefinedFieldTable).Field_Value = New UserDefinedFieldCollection
                End If
                Return CType(GetFieldByReference(strUserDefinedFieldTable).Field_Value, UserDefinedFieldCollection)
            End Get
            Set(ByVal Value As UserDefinedFieldCollection)
                Dim strUserDefinedFieldTable As String = Data.DataManagement.GetTableNameFromObjectType(Me.ObjectType, TheTableType.UserDefinedFieldsTable)
                Me.GetFieldByReference(strUserDefinedFieldTable).Field_Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same lazy pattern as UserDefinedFields, keyed by the attachments table name
        ''' for this type.
        ''' </summary>
        Public Property Attachments() As AttachmentCollection
            Get
                Dim strAttachmentFieldsTable As String = Data.DataManagement.GetTableNameFromObjectType(Me.ObjectType, TheTableType.AttachmentsTable)
                If Not Me.GetFieldByReference(strAttachmentFieldsTable).Field_Value Is Nothing Then
                    If Not TypeOf Me.GetFieldByReference(strAttachmentFieldsTable).Field_Value Is AttachmentCollection Then
                        '// just creating a collection if its null 
                        Me.GetFieldByReference(strAttachmentFieldsTable).Field_Value = New AttachmentCollection
                    End If
                Else
                    '// create a new collection 
                    Me.GetFieldByReference(strAttachmentFieldsTable).Field_Value = New AttachmentCollection
                End If
                Return CType(Me.GetFieldByReference(strAttachmentFieldsTable).Field_Value, AttachmentCollection)
            End Get
            Set(ByVal Value As AttachmentCollection)
                Dim strAttachmentFieldsTable As String = Data.DataManagement.GetTableNameFromObjectType(Me.ObjectType, TheTableType.AttachmentsTable)
                Me.GetFieldByReference(strAttachmentFieldsTable).Field_Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same lazy pattern, keyed by the related-items table name for this type.
        ''' </summary>
        Public Property RelatedItems() As RelatedItemCollection
            Get
                Dim strRelatedItemsTable As String = Data.DataManagement.GetTableNameFromObjectType(Me.ObjectType, TheTableType.RelatedItemsTable)
                If Not Me.GetFieldByReference(strRelatedItemsTable).Field_Value Is Nothing Then
                    If Not TypeOf Me.GetFieldByReference(strRelatedItemsTable).Field_Value Is RelatedItemCollection Then
                        '// just creating a collection if its null 
                        Me.GetFieldByReference(strRelatedItemsTable).Field_Value = New RelatedItemCollection
                    End If
                Else
                    '// create a new collection 
                    Me.GetFieldByReference(strRelatedItemsTable).Field_Value = New RelatedItemCollection
                End If
                Return CType(Me.GetFieldByReference(strRelatedItemsTable).Field_Value, RelatedItemCollection)
            End Get
            Set(ByVal Value As RelatedItemCollection)
                Dim strRelatedItemsTable As String = Data.DataManagement.GetTableNameFromObjectType(Me.ObjectType, TheTableType.RelatedItemsTable)
                Me.GetFieldByReference(strRelatedItemsTable).Field_Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same lazy pattern, keyed by the correspondence table name. Merge adds the
        ''' missing messages through this getter.
        ''' </summary>
        Public Property Correspondence() As CorrespondenceCollection
            Get
                Dim strCorrespondenceTable As String = Data.DataManagement.GetTableNameFromObjectType(Me.ObjectType, TheTableType.CorrespondenceTable)
                If Not Me.GetFieldByReference(strCorrespondenceTable).Field_Value Is Nothing Then
                    If Not TypeOf Me.GetFieldByReference(strCorrespondenceTable).Field_Value Is CorrespondenceCollection Then
                        '// just creating a collection if its null 
                        Me.GetFieldByReference(strCorrespondenceTable).Field_Value = New CorrespondenceCollection
                    End If
                Else
                    '// create a new collection 
                    Me.GetFieldByReference(strCorrespondenceTable).Field_Value = New CorrespondenceCollection
                End If
                Return CType(Me.GetFieldByReference(strCorrespondenceTable).Field_Value, CorrespondenceCollection)
            End Get
            Set(ByVal Value As CorrespondenceCollection)
                Dim strCorrespondenceTable As String = Data.DataManagement.GetTableNameFromObjectType(Me.ObjectType, TheTableType.CorrespondenceTable)
                Me.GetFieldByReference(strCorrespondenceTable).Field_Value = Value
            End Set
        End Property


        ''' <summary>
        ''' Reading has a side effect: an empty or Nothing path is replaced with GetDefaultPath for
        ''' this type, written back through the setter, and then returned.
        ''' </summary>
        Public Property Path() As String
            Get
                If Me.GetFieldByReference("Path").Field_Value = "" Or Me.GetFieldByReference("Path").Field_Value = Nothing Then
                    Me.Path = GetDefaultPath(Me.ObjectType)
                End If
                Return Me.GetFieldByReference("Path").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Path").Field_Value = Value
            End Set
        End Property

        Public Property DateCreated() As String
            Get
                Return Me.GetFieldByReference("Object_DateCreated").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Object_DateCreated").Field_Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored as text. CompareDateModified parses it with Date.Parse, and the object Compare
        ''' leaves it out of the log.
        ''' </summary>
        Public Property DateModified() As String
            Get
                Return Me.GetFieldByReference("Object_DateModified").Field_Value
            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Object_DateModified").Field_Value = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter passes text through dtFunctions.EncodeString before storing it, and the
        ''' getter returns the stored text unchanged.
        ''' </summary>
        Public Property ActivityLog() As String
            Get
                Return Me.GetFieldByReference("Activity_Log").Field_Value

            End Get
            Set(ByVal Value As String)
                Me.GetFieldByReference("Activity_Log").Field_Value = dtFunctions.EncodeString(Value)
            End Set
        End Property

#End Region

    End Class

End Namespace
