Imports FendeTix.DranoTro.Components.Reporting
Imports FendeTix.DranoTro.Components.Forms
Imports FendeTix.DranoTro.Components.Collections
Imports FendeTix.DranoTro.Components.User
Imports FendeTix.DranoTro.Components.WorkOrder
Imports FendeTix.DranoTro.Components.KnowledgeBase
Imports FendeTix.DranoTro.Components.Asset
Imports FendeTix.DranoTro.Components.Company
Imports FendeTix.DranoTro.Components.Fields

Namespace DranoTro.Components
''' <summary>
''' Holds only Shared members and keeps no fields, so each print call works only from its arguments,
''' FieldManagement and the template and stylesheet files on disk.
''' </summary>
Public Class PrintManagement

    ''' <summary>
    ''' Splits the row arrays of ObjectCollection into ArrayLists keyed by each row's text for
    ''' GroupByFieldName, found through GetFieldValue. For example, with grouping on "Status", rows
    ''' whose Status reads "Open" share one list under the key "Open". When no grouping field is
    ''' given, every kept row goes into a single list under the key "{NoGroup}", which
    ''' PrintCollectionArray prints without a group header.
    ''' </summary>
    Private Shared Function GetCollectionArrayHashtable(ByVal FieldNames() As String, ByVal ObjectCollection() As Object, ByVal GroupByFieldName As String) As System.Collections.Hashtable

        ' A Nothing collection yields the empty Hashtable returned at the end, so the report gets
        ' a header row and no data rows.
        If ObjectCollection IsNot Nothing Then
            Dim hshSubList As New System.Collections.Hashtable

            For Each SubObject In ObjectCollection
                ' Entries that are not Object() arrays are dropped without notice, so later code
                ' can index every kept row.
                If TypeOf SubObject Is Object() Then
                    ' Rows tagged "File Folder" in element 0 are excluded from every group.
                    If Not SubObject(0) = "File Folder" Then
                        ' For a String, comparing with Nothing is also true for "", so both a
                        ' Nothing and an empty grouping name send the rows to "{NoGroup}".
                        If Not GroupByFieldName = Nothing Then
                            ' When the lookup fails, GetFieldValue returns "", so such rows
                            ' collect under the empty key, which PrintCollectionArray labels "No
                            ' value assigned to ...".
                            Dim strKey As String = GetFieldValue(FieldNames, GroupByFieldName, CType(SubObject, Object()))

                            ' The first row for a key creates its list and later rows append to
                            ' it, so rows keep their input order within a group.
                            If hshSubList.Contains(strKey) Then
                                Dim itemExists As ArrayList = CType(hshSubList(strKey), ArrayList)
                                itemExists.Add(SubObject)
                            Else
                                Dim itemNotExists As New ArrayList
                                itemNotExists.Add(SubObject)
                                hshSubList.Add(strKey, itemNotExists)
                            End If
                        Else
                            ' The same create-or-append step as above, under the fixed "{NoGroup}"
                            ' key.
                            If hshSubList.Contains("{NoGroup}") Then
                                Dim itemExists As ArrayList = CType(hshSubList("{NoGroup}"), ArrayList)
                                itemExists.Add(SubObject)
                            Else
                                Dim itemNotExists As New ArrayList
                                itemNotExists.Add(SubObject)
                                hshSubList.Add("{NoGroup}", itemNotExists)
                            End If
                        End If
                    End If
                End If
            Next

            ' Hashtable enumeration does not follow insertion order, so the order of groups in the
            ' printed report is not the order in which the rows arrived.
            Return hshSubList
        End If

        Return New System.Collections.Hashtable
    End Function

    ''' <summary>
    ''' Returns, as text, the cell of ContentItem that belongs to the column FieldName. It finds the
    ''' column's position in FieldNames and then shifts it past the leading elements of the row. A
    ''' name not in FieldNames gives IndexOf = -1, so the lookup lands on element 2 for work orders
    ''' or element 0 for other rows. A Nothing row, or an index past the end, gives "".
    ''' </summary>
    Public Shared Function GetFieldValue(ByVal FieldNames() As String, ByVal FieldName As String, ByVal ContentItem() As Object) As String

        Try
            If ContentItem IsNot Nothing Then
                ' Work order rows carry three leading elements before their data and other rows
                ' carry one. PrintCollectionArray uses the same 3 and 1 as its start column, so
                ' the two must change together.
                If ContentItem(0) = "Work Order" Then
                    ' Example: with FieldNames {"Identifier", "Subject"}, the Subject of a work
                    ' order row is at index 1 + 3 = 4, and the Subject of any other row is at
                    ' index 1 + 1 = 2.
                    Return ContentItem(System.Array.IndexOf(FieldNames, FieldName) + 3)
                Else
                    Return ContentItem(Array.IndexOf(FieldNames, FieldName) + 1)
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            ' Any failure, such as an index out of range or a value that cannot be turned into a
            ' String, is reported as an empty string rather than raised.
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Prints one business object through the template for its ObjectType. Section placeholders are
    ''' filled first by the Insert helpers. Then each field definition's [ReferenceName]
    ''' placeholder, the organization name and the current time are replaced, and finally the page
    ''' is written to disk and opened. A Nothing ObjectParent does nothing.
    ''' </summary>
    Public Shared Sub PrintObjectParent(ByVal OrganizationName As String, ByVal ObjectParent As ObjectParent)

        If ObjectParent IsNot Nothing Then
            ' RetrieveReportHTML returns Nothing when the template cannot be read or the type has
            ' no template. The builder then starts empty, every Replace finds nothing, and an
            ' empty page is still written and opened.
            Dim templateHtm As String = RetrieveReportHTML(ObjectParent.ObjectType)
            Dim ReportHTMLBuilder As New System.Text.StringBuilder(templateHtm)
            Dim loadCss As String
            Dim saveCss As String

            ' Perform template substitution

            InsertUserDefinedFields(ObjectParent, ReportHTMLBuilder)
            ' Each helper replaces only its own placeholder, and the type-specific helpers do
            ' nothing for other object types. The helpers wrapped in Try leave their placeholder
            ' in the page when they fail. The software, adapter, user note and FAQ helpers have no
            ' Try, so their exceptions leave this Sub before any file is written.
            InsertTaskNotes(ObjectParent, ReportHTMLBuilder)
            InsertLinkedItems(ObjectParent, ReportHTMLBuilder)
            InsertFields(ObjectParent, ReportHTMLBuilder)
            InsertCorrespondence(ObjectParent, ReportHTMLBuilder)
            InsertAssetInstalledSoftware(ObjectParent, ReportHTMLBuilder)
            InsertAssetAdapters(ObjectParent, ReportHTMLBuilder)
            InsertUserNotes(ObjectParent, ReportHTMLBuilder)
            InsertKbFaqs(ObjectParent, ReportHTMLBuilder)

            ' Perform general substitution (Organization Name and Date and Time)

            If templateHtm IsNot Nothing Then
                ' This runs after the section helpers, so any [ReferenceName] text that ended up
                ' inside inserted section content is substituted here as well. Every definition
                ' cached for the object type is tried, whether or not the template uses its
                ' placeholder.
                For Each fdef As FendeTix.DranoTro.Components.Fields.FieldDefinition In FieldManagement.CachedObjects(ObjectParent.ObjectType)
                    ' Values are passed through DecodeString and then FormatToHTML, which
                    ' HTML-encodes them and turns line breaks into <BR>.
                    Dim FieldValue As Object = dtFunctions.DecodeString(ObjectParent.GetValue(fdef))
                    If fdef.Field_DataType = TheDataType.FileAttachment Then
                        ' File attachment fields use the raw value from GetValue instead of the
                        ' decoded one. Both branches then format and replace the same way.
                        FieldValue = ObjectParent.GetValue(fdef)
                        ReportHTMLBuilder.Replace("[" & fdef.Field_ReferenceName & "]", FormatToHTML(CType(FieldValue, String)))
                    Else
                        ReportHTMLBuilder.Replace("[" & fdef.Field_ReferenceName & "]", FormatToHTML(CType(FieldValue, String)))
                    End If
                Next

                ' These general placeholders are filled last and only when a template was loaded.
                ReportHTMLBuilder.Replace("[ORGANIZATION]", FormatToHTML(OrganizationName))
                ReportHTMLBuilder.Replace("[DATE_TIME]", FormatToHTML(Now.ToString))

            End If


            ' A single fixed file name is used, so each report overwrites the previous one in the
            ' application data folder.
            Dim destinationFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\report_temp.htm"
            loadCss = Application.StartupPath & "\report.css"
            ' The stylesheet is placed in the same folder as the report file, so both sit side by
            ' side.
            saveCss = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\report.css"

            Dim tw As System.IO.StreamWriter = Nothing


            ' A failure while copying, writing or launching is shown to the user and not rethrown,
            ' so callers never see these exceptions.
            Try

                ' Copy css style file into APPDATA folder

                If Not System.IO.File.Exists(saveCss) Then
                    ' The copy happens only when the application data folder has no report.css
                    ' yet. Later edits to the stylesheet in the startup folder are not picked up
                    ' until that copy is removed.
                    System.IO.File.Copy(loadCss, saveCss)
                End If

                ' Append is False, so the file is truncated. Encoding.UTF8 writes a byte order
                ' mark, which lets the viewer detect the encoding.
                tw = New System.IO.StreamWriter(destinationFile, False, System.Text.Encoding.UTF8)
                tw.Write(ReportHTMLBuilder.ToString)
                tw.Close()
                ' Clearing the variable after Close keeps the Finally block from closing the
                ' writer a second time.
                tw = Nothing
                ' Open temporary htm file
                If System.IO.File.Exists(destinationFile) Then
                    ' Process.Start with a document path hands it to the shell, which opens it in
                    ' the associated program without waiting for it.
                    System.Diagnostics.Process.Start(destinationFile)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Closes the writer only when an exception struck after it was opened and before
                ' the Close above.
                If tw IsNot Nothing Then
                    tw.Close()
                    tw = Nothing
                End If
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Returns one five-cell table row for the call log tables: requester, representative, date and
    ''' time, call length, and notes. With IsHeader True, the first three cells get the bold
    ''' fixed-width header style and the length cell shows the literal "Call Length"; CallUnit and
    ''' CallLength are ignored in that case.
    ''' </summary>
    Public Shared Function GenerateCallLogEntryHTML(ByVal CallRequester As String, ByVal CallRepresentative As String, ByVal CallDateTime As String, ByVal CallUnit As TimeUnit, ByVal CallLength As Integer, ByVal CallNotes As String, ByVal IsHeader As Boolean) As String

        Dim innerHTML As String = Nothing

        ' Concatenating onto a Nothing String in VB treats it as "", so the first append starts
        ' the string.
        innerHTML += "<TR>"
        ' FormatHeader returns either "" or an attribute string that begins with a space, so it
        ' can follow "<TD" directly.
        innerHTML += "<TD" & FormatHeader(IsHeader) & ">" & System.Web.HttpUtility.HtmlEncode(CallRequester) & "</TD>"
        innerHTML += "<TD" & FormatHeader(IsHeader) & ">" & System.Web.HttpUtility.HtmlEncode(CallRepresentative) & "</TD>"
        innerHTML += "<TD" & FormatHeader(IsHeader) & ">" & System.Web.HttpUtility.HtmlEncode(CallDateTime) & "</TD>"

        If Not IsHeader Then
            ' Data rows right-align the length. The text from CallTimeSummary is inserted as
            ' returned, without HTML encoding.
            innerHTML += "<TD" + FormatHeader(IsHeader, True) + ">" + WorkOrderCallLog.CallTimeSummary(CallLength, CallUnit) + "</TD>"
        ElseIf IsHeader = True Then
            innerHTML += "<TD" & FormatHeader(IsHeader) & ">" & "Call Length" & "</TD>"
        End If

        ' The notes cell gets no style in either row type, so it takes the remaining width of the
        ' table.
        innerHTML += "<TD>" + System.Web.HttpUtility.HtmlEncode(CallNotes) + "</TD>"
        innerHTML += "</TR>"

        Return innerHTML

    End Function

    ''' <summary>
    ''' Builds the closing rows of the call log table: a rule across all five columns, then the
    ''' total in the fourth (Call Length) column, in bold. Totals under 60 minutes are shown in
    ''' minutes and larger ones in hours. For example, 45 gives "45 minute(s)" and 90 gives "1.5
    ''' hour(s)".
    ''' </summary>
    Public Shared Function GenerateTotalTime(ByVal TotalTimeInMinutes As Double) As String

        Dim innerHTML As String = Nothing

        Dim TheTime As Double
        Dim ExactTime As String
        Dim TimeUnit As String

        ' The cut-off is exactly 60, so 60 minutes shows as "1 hour(s)".
        If TotalTimeInMinutes < 60 Then
            TheTime = TotalTimeInMinutes
            TimeUnit = " minute(s)"
        Else
            TheTime = TotalTimeInMinutes / 60
            TimeUnit = " hour(s)"
        End If

        Try
            ' CBool of 0 is False, so a total of zero shows "Unavailable"; any other value,
            ' negatives included, is printed.
            If CBool(TheTime) Then
                ' The value is rounded to one decimal. For example, 100 minutes gives 100 / 60 =
                ' 1.666..., which prints as "1.7 hour(s)".
                ExactTime = System.Math.Round(TheTime, 1).ToString & TimeUnit
            Else
                ExactTime = "Unavailable"
            End If
        Catch ex As Exception
            ' Any failure in the conversion or formatting also shows "Unavailable".
            ExactTime = "Unavailable"
        End Try

        innerHTML += "<TR>"
        ' COLSPAN 5 matches the five cells produced by GenerateCallLogEntryHTML, so the rule spans
        ' the whole table.
        innerHTML += "<TD COLSPAN=""5""><HR></TD>"
        innerHTML += "</TR>"
        innerHTML += "<TR>"
        innerHTML += "<TD></TD>"
        innerHTML += "<TD></TD>"
        innerHTML += "<TD></TD>"
        ' Three empty cells push the total into the fourth column, under the Call Length header.
        innerHTML += "<TD style=""text-align:right;""><STRONG>" + ExactTime + "</STRONG></TD>"
        innerHTML += "<TD></TD>"
        innerHTML += "</TR>"

        Return innerHTML

    End Function

    ''' <summary>
    ''' Returns the attribute text that GenerateCallLogEntryHTML appends after "&lt;TD". Header
    ''' cells get a fixed 150px bold style. Data cells get either nothing or right alignment,
    ''' depending on AlignRight.
    ''' </summary>
    Public Shared Function FormatHeader(ByVal IsHeader As Boolean, Optional ByVal AlignRight As Boolean = False) As String

        Dim ReturnString As String

        If IsHeader = False Then
            ReturnString = ""
            If AlignRight Then
                ReturnString = " STYLE=""text-align:right;"""
            End If
        ElseIf IsHeader = True Then
            ' The header style ignores AlignRight, so header cells are never right-aligned.
            ReturnString = " STYLE=""width:150px;font-weight:bold;"""
        End If

        Return ReturnString

    End Function

    ''' <summary>
    ''' Prints every call of one person across all work orders in CallLogCollection, using the
    ''' generic report template, and ends with the summed call time. CallLogUserType picks the
    ''' matching role: "REQUESTER" matches against the requester column and "REPRESENTATIVE" against
    ''' the representative column. The match is an exact, case-sensitive string comparison with
    ''' CallLogUserName.
    ''' </summary>
    Public Shared Sub PrintCollectionArrayCallLog(ByVal OrganizationName As String, ByVal CallLogCollection() As Object, ByVal CallLogUserName As String, ByVal CallLogUserType As String)

        ' TheObjectType.Other selects report_template.htm, the template shared by all list-style
        ' reports.
        Dim templateHtm As String = RetrieveReportHTML(TheObjectType.Other)
        Dim ReportHTMLBuilder As New System.Text.StringBuilder(templateHtm)
        Dim loadCss As String
        Dim saveCss As String
        Dim ContentBuilder As New System.Text.StringBuilder

        ' Template placeholders are replaced before [CONTENT] is inserted, so bracketed text
        ' inside call notes is never substituted.
        ReportHTMLBuilder.Replace("[ORGANIZATION]", FormatToHTML(OrganizationName))
        ReportHTMLBuilder.Replace("[DATE_TIME]", FormatToHTML(Now.ToString))

        ' Only the two listed user types set a title. Any other value leaves [TITLE] in the page
        ' and matches no entries below.
        Select Case CallLogUserType
            Case "REQUESTER"
                ReportHTMLBuilder.Replace("[TITLE]", "Call Log for requester " & System.Web.HttpUtility.HtmlEncode(CallLogUserName))
            Case "REPRESENTATIVE"
                ReportHTMLBuilder.Replace("[TITLE]", "Call Log for representative " & System.Web.HttpUtility.HtmlEncode(CallLogUserName))
        End Select

        ReportHTMLBuilder.Replace("[DESCRIPTION]", "General Call Log")

        Dim obj() As Object
        Dim CallID As Integer
        Dim CallRef As String
        Dim CallLog() As Object
        Dim CallRequester As String
        Dim CallRepresentative As String
        Dim CallDateTime As String
        Dim CallUnit As TimeUnit
        Dim CallLength As Integer
        Dim CallNotes As String

        Dim Days As Integer
        Dim Hours As Integer
        Dim Minutes As Integer

        ContentBuilder.Append("<TABLE WIDTH=100% CELLSPACING=3 CELLPADDING=3>")

        ' Builds the header row through the same routine as the data rows, so the column count and
        ' the header style stay in step.
        ContentBuilder.Append(GenerateCallLogEntryHTML("Requester", "Support Representative", "Date/Time", TimeUnit.Minute, 0, "Notes", True))

        ContentBuilder.Append("<TR>")
        ContentBuilder.Append("<TD COLSPAN=""5""><HR></TD>")
        ContentBuilder.Append("</TR>")

        ' Each element must be an Object() holding the work order ID at 0, a reference at 1 and
        ' that order's call log array at 2.
        For Each obj In CallLogCollection
            CallID = obj(0)
            CallRef = obj(1)
            ' An order with no call log array is skipped.
            CallLog = CType(obj(2), Object())
            If CallLog IsNot Nothing Then
                For Each LogItem In CallLog
                    ' Each log item holds requester, representative, date/time, TimeUnit, length
                    ' and notes at indexes 0 to 5, in that order.
                    CallRequester = LogItem(0)
                    CallRepresentative = LogItem(1)
                    CallDateTime = LogItem(2)
                    CallUnit = LogItem(3)
                    CallLength = LogItem(4)
                    CallNotes = LogItem(5)
                    ' VB evaluates And before Or, so this reads as (requester matches and type is
                    ' REQUESTER) or (representative matches and type is REPRESENTATIVE). Both
                    ' sides are always evaluated, because neither operator short-circuits.
                    If CallRequester = CallLogUserName And CallLogUserType = "REQUESTER" Or CallRepresentative = CallLogUserName And CallLogUserType = "REPRESENTATIVE" Then
                        ContentBuilder.Append(GenerateCallLogEntryHTML(CallRequester, CallRepresentative, CallDateTime, CallUnit, CallLength, CallNotes, False))

                        ' Lengths are summed per unit; a unit outside Day, Hour and Minute is
                        ' printed but adds nothing to the total.
                        Select Case CallUnit
                            Case TimeUnit.Day ' Days
                                Days += CallLength
                            Case TimeUnit.Hour ' Hours
                                Hours += CallLength
                            Case TimeUnit.Minute ' Minutes
                                Minutes += CallLength
                        End Select

                    End If
                Next
            End If
        Next

        ' TimeSpan folds the separate sums into one span. For example, 1 day, 2 hours and 30
        ' minutes gives 1590 total minutes, which GenerateTotalTime shows as "26.5 hour(s)".
        Dim mySpan As New System.TimeSpan(Days, Hours, Minutes, 0, 0)

        ContentBuilder.Append(GenerateTotalTime(mySpan.TotalMinutes))

        ContentBuilder.Append("</TABLE>")

        ReportHTMLBuilder.Replace("[CONTENT]", ContentBuilder.ToString)

        ' Writing, copying the stylesheet and launching follow the same steps, with the same error
        ' handling, as in PrintObjectParent.
        Dim destinationFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\report_temp.htm"
        loadCss = Application.StartupPath & "\report.css"
        saveCss = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\report.css"

        Dim tw As System.IO.StreamWriter = Nothing

        Try

            ' Copy css style file into APPDATA folder

            If Not System.IO.File.Exists(saveCss) Then
                ' Copies the stylesheet only when the application data folder lacks one, as in
                ' PrintObjectParent.
                System.IO.File.Copy(loadCss, saveCss)
            End If

            tw = New System.IO.StreamWriter(destinationFile, False, System.Text.Encoding.UTF8)
            tw.Write(ReportHTMLBuilder.ToString)
            tw.Close()
            tw = Nothing
            ' Open temporary htm file
            If System.IO.File.Exists(destinationFile) Then
                System.Diagnostics.Process.Start(destinationFile)
            End If
        Catch ex As Exception
            ' Failures are shown to the user and not passed on to the caller.
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If tw IsNot Nothing Then
                tw.Close()
                tw = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Prints a table of row arrays whose columns are labeled by FieldNames, grouped by
    ''' GroupByFieldName when one is given. Under each row it can add that row's call log and
    ''' sub-note tables, matched by comparing the row's "Identifier" column with element 0 of each
    ''' entry in CallLogCollection and SubNoteCollection. Errors while building either sub-table are
    ''' swallowed, so a bad entry only drops that part for that row.
    ''' </summary>
    Public Shared Sub PrintCollectionArray(ByVal OrganizationName As String, ByVal ReportTitle As String, ByVal ReportDescription As String, ByVal FieldNames() As String, ByVal ObjectCollection() As Object, ByVal GroupByFieldName As String, ByVal SubNoteCollection() As Object, ByVal CallLogCollection() As Object)

        Dim templateHtm As String = RetrieveReportHTML(TheObjectType.Other)

        Dim ReportHTMLBuilder As New System.Text.StringBuilder(templateHtm)

        Dim loadCss As String
        Dim saveCss As String

        Dim ContentBuilder As New System.Text.StringBuilder

        ' The header row has one cell per field name. Data rows line up with it only if each row
        ' has the same number of elements after its start offset.
        ContentBuilder.Append("<TABLE WIDTH=100% cellSpacing=3 cellPadding=3>")
        ContentBuilder.Append("<TR Class=""CssFieldName"">")
        For Each Item In FieldNames
            ContentBuilder.Append("<TD>" + FormatToHTML(Item) + "</TD>")
        Next
        ContentBuilder.Append("</TR>")

        ' These placeholders are filled before [CONTENT] is inserted, so bracketed text in the row
        ' data stays literal.
        ReportHTMLBuilder.Replace("[ORGANIZATION]", FormatToHTML(OrganizationName))
        ReportHTMLBuilder.Replace("[DATE_TIME]", FormatToHTML(Now.ToString))
        ReportHTMLBuilder.Replace("[TITLE]", FormatToHTML(ReportTitle))
        ReportHTMLBuilder.Replace("[DESCRIPTION]", FormatToHTML(ReportDescription))

        ' Rows are bucketed per group value here; see GetCollectionArrayHashtable for the skip and
        ' grouping rules.
        Dim hshList As System.Collections.Hashtable = GetCollectionArrayHashtable(FieldNames, ObjectCollection, GroupByFieldName)

        ' NumColumns sets every COLSPAN below, so separators and sub-tables stretch across all the
        ' labeled columns.
        Dim NumColumns As Integer = FieldNames.Length

        For Each intKey As String In hshList.Keys

            Dim ArrayCollection As ArrayList = CType(hshList.Item(intKey), ArrayList)

            ' Rows collected without a grouping field get no group heading.
            If Not intKey = "{NoGroup}" Then
                ContentBuilder.Append("<TR>")
                ContentBuilder.Append("<TD COLSPAN=" & NumColumns & "></TD>")
                ContentBuilder.Append("</TR>")
                ContentBuilder.Append("<TR height=1px>")
                ' The empty key holds rows whose group lookup gave "", and it is shown under a "No
                ' value assigned to" heading instead of a blank one.
                If intKey = "" Then
                    ContentBuilder.Append("<TD COLSPAN=" & NumColumns & "><B class=""CssGroupHeader"">No value assigned to " + FormatToHTML(GroupByFieldName) + "</B><HR CLASS=""CssDivider"" WIDTH=100% VALIGN=TOP noShade noShade SIZE=1></TD>")
                Else
                    ContentBuilder.Append("<TD COLSPAN=" & NumColumns & "><B class=""CssGroupHeader"">" + FormatToHTML(intKey) + "</B><HR CLASS=""CssDivider"" WIDTH=100% VALIGN=TOP noShade noShade SIZE=1></TD>")
                End If
                ContentBuilder.Append("</TR>")

            End If


            ' The highlight flag starts over in every group, and it is used only for the sub-note
            ' rows of each item.
            Dim r As Boolean = False

            For Each contentitem In ArrayCollection

                ' Always true for lists built by GetCollectionArrayHashtable, which keeps only
                ' Object() rows.
                If TypeOf contentitem Is Object() Then

                    ContentBuilder.Append("<TR>")
                    ContentBuilder.Append("<TD COLSPAN=" & NumColumns & ">")
                    ContentBuilder.Append("<HR>")
                    ContentBuilder.Append("</TD>")
                    ContentBuilder.Append("</TR>")

                    ' The start column skips the type tag, plus the two further leading elements
                    ' of work order rows, matching the offsets used in GetFieldValue.
                    Dim StartColumn As Integer = 0

                    ' Determine start column
                    If contentitem(0) = "Work Order" Then
                        StartColumn = 3
                    Else
                        StartColumn = 1
                    End If

                    ContentBuilder.Append("<TR>")

                    ' Every element from the start column to the end of the row becomes one cell,
                    ' so longer rows produce more cells than there are headers.
                    For i As Integer = StartColumn To contentitem.Length - 1

                        Dim myCol As String = FormatToHTML(contentitem(i))

                        ' BOLD FOR START COLUMN
                        If i = StartColumn Then
                            ' The first printed column is bold, to set each row's leading value
                            ' apart.
                            ContentBuilder.Append("<TD><b>" + myCol + "</b></TD>")
                        Else
                            ContentBuilder.Append("<TD>" + myCol + "</TD>")
                        End If

                    Next

                    ContentBuilder.Append("</TR>")

                    ' Any exception in the call log part is swallowed. HTML appended before the
                    ' failure stays in the content.
                    Try

                        ' PRINT CALL LOG
                        If CallLogCollection IsNot Nothing Then
                            ' The Identifier text is converted to Integer. An empty or non-numeric
                            ' value throws, so no call log is printed for this row.
                            Dim CurrentID As Integer = GetFieldValue(FieldNames, "Identifier", CType(contentitem, Object()))
                            ' Each call log entry holds the work order ID at 0 and an array of
                            ' call lines at 2.
                            For Each Obj In CallLogCollection
                                If Obj IsNot Nothing Then
                                    Dim WorkOrderID As Object = CType(Obj, Object())(0)
                                    Dim CallLogCollectionList As Object() = CType(Obj, Object())(2)
                                    ' AndAlso skips the Nothing check when the IDs differ. The ID
                                    ' comparison is late-bound because WorkOrderID is an Object.
                                    If CurrentID = WorkOrderID AndAlso CallLogCollectionList IsNot Nothing Then

                                        ContentBuilder.Append("<TR>")
                                        ContentBuilder.Append("<TD COLSPAN=" & NumColumns & ">")
                                        ContentBuilder.Append("<TABLE  border=0 width=100%>")

                                        ContentBuilder.Append("<TR>")
                                        ContentBuilder.Append("<TD STYLE=""width:140px"">")
                                        ContentBuilder.Append("<u>Call Requester</u>")
                                        ContentBuilder.Append("</TD>")
                                        ContentBuilder.Append("<TD STYLE=""width:140px"">")
                                        ContentBuilder.Append("<u>Call Representative</u>")
                                        ContentBuilder.Append("</TD>")
                                        ContentBuilder.Append("<TD STYLE=""width:120px"">")
                                        ContentBuilder.Append("<u>Date/Time</u>")
                                        ContentBuilder.Append("</TD>")
                                        ContentBuilder.Append("<TD STYLE=""width:120px"">")
                                        ContentBuilder.Append("<u>Call Length</u>")
                                        ContentBuilder.Append("</TD>")
                                        ContentBuilder.Append("<TD>")
                                        ContentBuilder.Append("<u>Call Notes</u>")
                                        ContentBuilder.Append("</TD>")
                                        ContentBuilder.Append("</TR>")

                                        ' Each call line must be a String array. Its first five
                                        ' elements fill the five columns, in order.
                                        For Each LineItem As String() In CallLogCollectionList
                                            If LineItem IsNot Nothing Then
                                                ContentBuilder.Append("<TR>")

                                                ContentBuilder.Append("<TD>")
                                                ' FormatNullValue encodes each value and shows
                                                ' "(None)" for empty ones.
                                                ContentBuilder.Append(FormatNullValue(LineItem(0)))
                                                ContentBuilder.Append("</TD>")

                                                ContentBuilder.Append("<TD>")
                                                ContentBuilder.Append(FormatNullValue(LineItem(1)))
                                                ContentBuilder.Append("</TD>")

                                                ContentBuilder.Append("<TD>")
                                                ContentBuilder.Append(FormatNullValue(LineItem(2)))
                                                ContentBuilder.Append("</TD>")

                                                ContentBuilder.Append("<TD>")
                                                ContentBuilder.Append(FormatNullValue(LineItem(3)))
                                                ContentBuilder.Append("</TD>")

                                                ContentBuilder.Append("<TD>")
                                                ContentBuilder.Append(FormatNullValue(LineItem(4)))
                                                ContentBuilder.Append("</TD>")

                                                ContentBuilder.Append("</TR>")

                                            End If
                                        Next

                                        ContentBuilder.Append("</TABLE>")
                                        ContentBuilder.Append("</TD>")
                                        ContentBuilder.Append("</TR>")

                                    End If
                                End If
                            Next
                        End If
                        ' END PRINT CALL LOG
                    Catch ex As Exception ' SUPPRESS ERRORS

                    End Try

                    ' Sub-notes are handled in a separate Try, so a failure in the call log part
                    ' does not stop them.
                    Try

                        ' PRINT SUBNOTES
                        If SubNoteCollection IsNot Nothing Then
                            ' The same Identifier conversion as for the call log; a failure skips
                            ' this row's sub-notes.
                            Dim CurrentID As Integer = GetFieldValue(FieldNames, "Identifier", CType(contentitem, Object()))
                            For Each Obj In SubNoteCollection
                                If Obj IsNot Nothing Then
                                    ' Element 0 of each sub-note entry is the work order ID and
                                    ' must convert to Integer; element 1 is the array of work log
                                    ' entries.
                                    Dim WorkOrderID As Integer = CType(Obj, Object())(0)
                                    If CurrentID = WorkOrderID Then

                                        ' This inner Try limits a failure to one matching sub-note
                                        ' entry, but the HTML already appended for it is kept.
                                        Try

                                            ' Build sub note table

                                            If r Then
                                                ' The outer row alternates highlight per printed
                                                ' item, using the r flag.
                                                ContentBuilder.Append("<TR Class=""CssRowHighLight"">")
                                            Else
                                                ContentBuilder.Append("<TR>")
                                            End If

                                            ContentBuilder.Append("<TD COLSPAN=" & NumColumns & ">")
                                            ' A nested table holds the sub-notes. The first 20px
                                            ' column indents them under the parent row.
                                            ContentBuilder.Append("<table border=0 width=100%>")

                                            ContentBuilder.Append("<tr>")
                                            ContentBuilder.Append("<td width=20px></td>")

                                            ContentBuilder.Append("<td valign=top>")
                                            ContentBuilder.Append("<i>Task</i>")
                                            ContentBuilder.Append("</td>")

                                            ContentBuilder.Append("<td valign=top>")
                                            ContentBuilder.Append("<i>Requester</i>")
                                            ContentBuilder.Append("</td>")

                                            ContentBuilder.Append("<td valign=top>")
                                            ContentBuilder.Append("<i>Technician(s)</i>")
                                            ContentBuilder.Append("</td>")

                                            ContentBuilder.Append("<td valign=top>")
                                            ContentBuilder.Append("<i>Date(s)</i>")
                                            ContentBuilder.Append("</td>")

                                            ContentBuilder.Append("<td valign=top>")
                                            ContentBuilder.Append("<i>Hours</i>")
                                            ContentBuilder.Append("</td>")

                                            ContentBuilder.Append("<td valign=top>")
                                            ContentBuilder.Append("<i>Start</i>")
                                            ContentBuilder.Append("</td>")

                                            ContentBuilder.Append("<td valign=top>")
                                            ContentBuilder.Append("<i>End</i>")
                                            ContentBuilder.Append("</td>")

                                            ' Each work log entry is an Object array: task at 0,
                                            ' details at 1, and the six remaining columns at 2 to
                                            ' 7.
                                            For Each WorkLogObj In CType(Obj, Object())(1)
                                                ContentBuilder.Append("<tr>")
                                                ContentBuilder.Append("<td width=20px></td>")
                                                ContentBuilder.Append("<td valign=top >")
                                                ' The task name is underlined, marking the start of
                                                ' each work log entry.
                                                ContentBuilder.Append("<u>" + FormatNullValue(CType(WorkLogObj, Object())(0)) + "</u>")
                                                ContentBuilder.Append("</td>")

                                                ContentBuilder.Append("<td valign=top>")
                                                ContentBuilder.Append(FormatNullValue(CType(WorkLogObj, Object())(2)))
                                                ContentBuilder.Append("</td>")

                                                ContentBuilder.Append("<td valign=top>")
                                                ContentBuilder.Append(FormatNullValue(CType(WorkLogObj, Object())(3)))
                                                ContentBuilder.Append("</td>")

                                                ContentBuilder.Append("<td valign=top>")
                                                ContentBuilder.Append(FormatNullValue(CType(WorkLogObj, Object())(4)))
                                                ContentBuilder.Append("</td>")

                                                ContentBuilder.Append("<td valign=top>")
                                                ContentBuilder.Append(FormatNullValue(CType(WorkLogObj, Object())(5)))
                                                ContentBuilder.Append("</td>")

                                                ContentBuilder.Append("<td valign=top>")
                                                ContentBuilder.Append(FormatNullValue(CType(WorkLogObj, Object())(6)))
                                                ContentBuilder.Append("</td>")

                                                ContentBuilder.Append("<td valign=top>")
                                                ContentBuilder.Append(FormatNullValue(CType(WorkLogObj, Object())(7)))
                                                ContentBuilder.Append("</td>")

                                                ContentBuilder.Append("</tr>")

                                                ContentBuilder.Append("<tr>")
                                                ContentBuilder.Append("<td width=20px></td>")
                                                ContentBuilder.Append("<td colspan=7 valign=top>")
                                                ' Details go on their own row across all seven data
                                                ' columns, under the empty indent cell.
                                                ContentBuilder.Append("<i>Details:</i> " + FormatNullValue(CType(WorkLogObj, Object())(1)))
                                                ContentBuilder.Append("</td>")
                                                ContentBuilder.Append("</tr>")

                                                ' An empty row separates consecutive work log
                                                ' entries.
                                                ContentBuilder.Append("<tr>")
                                                ContentBuilder.Append("</tr>")

                                            Next
                                            ContentBuilder.Append("</table>")
                                            ContentBuilder.Append("</TD>")
                                            ContentBuilder.Append("</TR>")

                                        Catch ex As Exception ' SUPPRESS ERRORS

                                        End Try

                                    End If
                                End If
                            Next
                        End If

                    Catch ex As Exception ' SUPPRESS ERRORS

                    End Try

                    ' PRINT SEPARATION BAR
                    ContentBuilder.Append("<TR>")
                    ' An empty full-width row after each item separates it from the next rule.
                    ContentBuilder.Append("<TD COLSPAN=" & NumColumns & "></TD>")
                    ContentBuilder.Append("</TR>")

                    ' The flag flips once per printed item, so sub-note rows alternate highlight
                    ' within a group.
                    r = Not r

                End If

            Next

        Next

        ContentBuilder.Append("</TABLE>")

        ' Content goes in last, after all other placeholders have been replaced.
        ReportHTMLBuilder.Replace("[CONTENT]", ContentBuilder.ToString)

        ' Writing, copying the stylesheet and launching follow the same steps as in the other
        ' print routines.
        Dim destinationFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\report_temp.htm"
        loadCss = Application.StartupPath & "\report.css"
        saveCss = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\report.css"

        Dim tw As System.IO.StreamWriter = Nothing

        Try

            ' Copy css style file into APPDATA folder

            If Not System.IO.File.Exists(saveCss) Then
                System.IO.File.Copy(loadCss, saveCss)
            End If

            tw = New System.IO.StreamWriter(destinationFile, False, System.Text.Encoding.UTF8)
            tw.Write(ReportHTMLBuilder.ToString)
            tw.Close()
            tw = Nothing
            ' Open temporary htm file
            If System.IO.File.Exists(destinationFile) Then
                System.Diagnostics.Process.Start(destinationFile)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If tw IsNot Nothing Then
                tw.Close()
                tw = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Prints the visible contents of a WinForms ListView as a table. Column headers come from
    ''' ListView.Columns and rows from ListViewItems, which is enumerated late-bound, so any
    ''' collection of ListViewItem objects works, for example all items or only the selected ones.
    ''' Rows alternate the CssRowHighLight class.
    ''' </summary>
    Public Shared Sub PrintListViewContents(ByVal OrganizationName As String, ByVal ReportTitle As String, ByVal ReportDescription As String, ByVal ListView As ListView, ByVal ListViewItems As Object)

        Dim templateHtm As String = RetrieveReportHTML(TheObjectType.Other)

        Dim ReportHTMLBuilder As New System.Text.StringBuilder(templateHtm)

        Dim loadCss As String
        Dim saveCss As String

        Dim ContentBuilder As New System.Text.StringBuilder

        ContentBuilder.Append("<TABLE WIDTH=100% cellSpacing=3 cellPadding=3>")
        ContentBuilder.Append("<TR Class=""CssFieldName"">")
        ' Header text is taken from the ListView columns in their collection order.
        For Each C As ColumnHeader In ListView.Columns
            ContentBuilder.Append("<TD>" + FormatToHTML(C.Text) + "</TD>")
        Next
        ContentBuilder.Append("</TR>")

        ReportHTMLBuilder.Replace("[ORGANIZATION]", FormatToHTML(OrganizationName))
        ReportHTMLBuilder.Replace("[DATE_TIME]", FormatToHTML(Now.ToString))
        ReportHTMLBuilder.Replace("[TITLE]", FormatToHTML(ReportTitle))
        ReportHTMLBuilder.Replace("[DESCRIPTION]", FormatToHTML(ReportDescription))
        Dim r As Boolean = False

        ' Each element is cast to ListViewItem; an element of any other type throws, and that
        ' exception is not caught here.
        For Each LVI As ListViewItem In ListViewItems
            If r Then
                ContentBuilder.Append("<TR Class=""CssRowHighLight"">")
            Else
                ContentBuilder.Append("<TR>")
            End If

            Dim Item As String

            ' SubItems(0) is the item's own text, so every visible column value becomes one cell.
            ' A row with fewer subitems than columns simply ends early.
            For i As Integer = 0 To LVI.SubItems.Count - 1
                Item = FormatToHTML(LVI.SubItems(i).Text)
                ContentBuilder.Append("<TD>" + Item + "</TD>")
            Next

            ContentBuilder.Append("</TR>")

            ' Toggling after each row makes the second, fourth and later rows highlighted.
            r = Not r
        Next

        ContentBuilder.Append("</TABLE>")

        ReportHTMLBuilder.Replace("[CONTENT]", ContentBuilder.ToString)

        ' Writing, copying the stylesheet and launching follow the same steps as in the other
        ' print routines.
        Dim destinationFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\report_temp.htm"
        loadCss = Application.StartupPath & "\report.css"
        saveCss = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\report.css"

        Dim tw As System.IO.StreamWriter = Nothing

        Try

            ' Copy css style file into APPDATA folder

            If Not System.IO.File.Exists(saveCss) Then
                System.IO.File.Copy(loadCss, saveCss)
            End If

            tw = New System.IO.StreamWriter(destinationFile, False, System.Text.Encoding.UTF8)
            tw.Write(ReportHTMLBuilder.ToString)
            tw.Close()
            tw = Nothing
            ' Open temporary htm file
            If System.IO.File.Exists(destinationFile) Then
                System.Diagnostics.Process.Start(destinationFile)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If tw IsNot Nothing Then
                tw.Close()
                tw = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Encodes Value for HTML and shows "(None)" when the result is empty, so the sub-table cells
    ''' are never blank.
    ''' </summary>
    Private Shared Function FormatNullValue(ByVal Value As String) As String

        Try
            Value = FormatToHTML(Value)
            ' A Nothing result also counts as equal to "" here, so Nothing shows as "(None)" as
            ' well.
            If Value = "" Then
                Return "(None)"
            Else
                Return Value
            End If
        Catch ex As Exception
            Return "(None)"
        End Try

    End Function

    ''' <summary>
    ''' Fills [USER_DEFINED_FIELDS] with a two-column table of field name and value for each
    ''' user-defined field on the object. Each field definition is looked up by reference name for
    ''' the object's type. Any exception leaves the placeholder in the page.
    ''' </summary>
    Private Shared Sub InsertUserDefinedFields(ByVal ObjectParent As ObjectParent, ByRef ReportHTMLBuilder As System.Text.StringBuilder)

        Try

            Dim ContentInnerHTML As System.Text.StringBuilder

            ContentInnerHTML = New System.Text.StringBuilder
            ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=3 cellPadding=3>")

            ' Go through every user defined field
            For Each UDF As UserDefinedField In ObjectParent.UserDefinedFields

                ' Retrieve field definition
                Dim FDef As FendeTix.DranoTro.Components.Fields.FieldDefinition = FieldManagement.Field_Retrieve(UDF.FieldReferenceName, ObjectParent.ObjectType)

                ' Fields without a definition for this object type are left out of the table.
                If FDef IsNot Nothing Then
                    ' Names and values are HTML-encoded, but line breaks in values are not
                    ' converted to <BR>.
                    ContentInnerHTML.Append("<tr><td class=""CssFieldName"">" & System.Web.HttpUtility.HtmlEncode(FDef.Field_Name) & "</td><td>" + System.Web.HttpUtility.HtmlEncode(UDF.FieldValue) + "</td></tr>")
                End If

            Next

            ContentInnerHTML.Append("</TABLE>")

            ' An empty UserDefinedFields list still replaces the placeholder, with an empty table.
            ReportHTMLBuilder.Replace("[USER_DEFINED_FIELDS]", ContentInnerHTML.ToString)

        Catch ex As Exception ' Fail silently

        End Try

    End Sub

    ''' <summary>
    ''' For work orders only, fills [TASK_NOTES] with one block per work order item: task,
    ''' technician, start, end, hours and details. Any exception leaves the placeholder in the page.
    ''' </summary>
    Private Shared Sub InsertTaskNotes(ByVal ObjectParent As ObjectParent, ByRef ReportHTMLBuilder As System.Text.StringBuilder)

        Try

            If ObjectParent.ObjectType = TheObjectType.WorkOrder Then
                Dim ContentInnerHTML As System.Text.StringBuilder

                ContentInnerHTML = New System.Text.StringBuilder
                ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=3 cellPadding=3>")

                For Each NoteItem As WorkOrderNote In ObjectParent.ToWorkOrder.WoItems
                    ' CStr turns a Nothing member into "". Only the details go through
                    ' DecodeString and FormatToHTML, so only they get <BR> line breaks.
                    Dim strNote As String = "<tr><td colspan=2 class=CssFieldName>Task: " & System.Web.HttpUtility.HtmlEncode(CStr(NoteItem.Item_Task)) & "</td></tr>" & _
                                            "<tr><td>Technician</td><td width=90%>" & System.Web.HttpUtility.HtmlEncode(CStr(NoteItem.Item_Technician)) & "</td></tr>" & _
                                            "<tr><td>Start</td><td>" & System.Web.HttpUtility.HtmlEncode(CStr(NoteItem.Item_Time1)) & "</td></tr>" & _
                                            "<tr><td>End</td><td>" & System.Web.HttpUtility.HtmlEncode(CStr(NoteItem.Item_Time2)) & "</td></tr>" & _
                                            "<tr><td>Hours</td><td>" & System.Web.HttpUtility.HtmlEncode(CStr(NoteItem.Item_Hours)) & "</td></tr>" & _
                                            "<tr><td>Details</td><td>" & FormatToHTML(DecodeString(NoteItem.Item_Details)) & "</td></tr>" & _
                                            "<tr><td colspan=2></td></tr>"
                    ContentInnerHTML.Append(strNote)
                Next

                ContentInnerHTML.Append("</TABLE>")

                ' An order with no items replaces the table with a short message.
                If ObjectParent.ToWorkOrder.WoItems.Count = 0 Then
                    ContentInnerHTML = New System.Text.StringBuilder("No relevant information")
                End If

                ReportHTMLBuilder.Replace("[TASK_NOTES]", ContentInnerHTML.ToString)
            End If
        Catch ex As Exception ' Fail silently

        End Try

    End Sub

    ''' <summary>
    ''' For work orders only, fills [Work_Order_Correspondence] with one block per message: subject,
    ''' from, to, date and body. Any exception leaves the placeholder in the page.
    ''' </summary>
    Private Shared Sub InsertCorrespondence(ByVal ObjectParent As ObjectParent, ByRef ReportHTMLBuilder As System.Text.StringBuilder)
        Try
            If ObjectParent.ObjectType = TheObjectType.WorkOrder Then
                Dim ContentInnerHTML As System.Text.StringBuilder

                ContentInnerHTML = New System.Text.StringBuilder
                ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=3 cellPadding=3>")

                For Each Correspondence As Correspondence In ObjectParent.ToWorkOrder.Correspondence
                    ' The body is HTML-encoded before DecodeString receives the {NewLine} and <br>
                    ' arguments, so markup added in that step is not encoded again.
                    Dim strNote As String = "<tr><td colspan=2 class=CssFieldName>Subject: " & System.Web.HttpUtility.HtmlEncode(CStr(Correspondence.Correspondence_Subject)) & "</td></tr>" & _
                                            "<tr><td>From</td><td width=90%>" & System.Web.HttpUtility.HtmlEncode(CStr(Correspondence.Correspondence_From)) & "</td></tr>" & _
                                            "<tr><td>To</td><td>" & System.Web.HttpUtility.HtmlEncode(CStr(Correspondence.Correspondence_To)) & "</td></tr>" & _
                                            "<tr><td>Date</td><td>" & System.Web.HttpUtility.HtmlEncode(CStr(Correspondence.Correspondence_Date)) & "</td></tr>" & _
                                            "<tr><td valign=top>Body</td><td>" & DecodeString(System.Web.HttpUtility.HtmlEncode(CStr(Correspondence.Correspondence_Body)), "{NewLine}", "<br>") & "</td></tr>" & _
                                            "<tr><td colspan=2></td></tr>"
                    ContentInnerHTML.Append(strNote)
                Next

                ContentInnerHTML.Append("</TABLE>")

                If ObjectParent.ToWorkOrder.Correspondence.Count = 0 Then
                    ContentInnerHTML = New System.Text.StringBuilder("No relevant correspondence")
                End If

                ' StringBuilder.Replace is case-sensitive, so the template must spell this
                ' placeholder exactly as written here.
                ReportHTMLBuilder.Replace("[Work_Order_Correspondence]", ContentInnerHTML.ToString)
            End If

        Catch ex As Exception ' Fail silently
        End Try
    End Sub

    ''' <summary>
    ''' Fills [FIELDS] with a name and value row for each field definition of the object type that
    ''' has the ContentListing query policy. Any exception leaves the placeholder in the page.
    ''' </summary>
    Private Shared Sub InsertFields(ByVal ObjectParent As ObjectParent, ByRef ReportHTMLBuilder As System.Text.StringBuilder)

        Try
            Dim ContentInnerHTML As System.Text.StringBuilder

            ContentInnerHTML = New System.Text.StringBuilder
            ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=2 cellPadding=2>")

            For Each fdef As FendeTix.DranoTro.Components.Fields.FieldDefinition In FieldManagement.CachedObjects(ObjectParent.ObjectType)
                ' Activity_Log is always left out, even when it carries the ContentListing policy.
                If fdef.Field_DefinitionQueryPolicy.IsPolicy(FendeTix.DranoTro.Components.Fields.FieldQueryPolicy.ContentListing) AndAlso Not fdef.Field_ReferenceName = "Activity_Log" Then
                    ' The value is formatted as GetValue returns it, without the DecodeString step
                    ' that the per-field substitution in PrintObjectParent applies.
                    Dim strHTML As String = "<tr valign=Top><td class=CssFieldName Width=140px>" & FormatToHTML(fdef.Field_Name) & "</td><td>" & FormatToHTML(ObjectParent.GetValue(fdef)) & "</td></tr>"
                    ContentInnerHTML.Append(strHTML)
                End If
            Next

            ContentInnerHTML.Append("</TABLE>")

            ReportHTMLBuilder.Replace("[FIELDS]", ContentInnerHTML.ToString)

        Catch ex As Exception ' Fail silently

        End Try

    End Sub

    ''' <summary>
    ''' Fills [RELATED] with one row per related item of a known type, followed by one row per
    ''' attachment. Any exception leaves the placeholder in the page.
    ''' </summary>
    Private Shared Sub InsertLinkedItems(ByVal ObjectParent As ObjectParent, ByRef ReportHTMLBuilder As System.Text.StringBuilder)

        Try

            Dim ContentInnerHTML As System.Text.StringBuilder

            ContentInnerHTML = New System.Text.StringBuilder
            ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=2 cellPadding=2>")

            For Each Item As RelatedItem In ObjectParent.RelatedItems
                ' Both values are encoded before the row text is built, so the fixed labels stay
                ' as markup.
                Dim ItemValue As String = System.Web.HttpUtility.HtmlEncode(CStr(Item.Item_Value))
                Dim ItemValue2 As String = System.Web.HttpUtility.HtmlEncode(CStr(Item.Item_Value2))
                ' Item_Name is compared with enum member names. A related item whose name matches
                ' none of these is skipped.
                Select Case Item.Item_Name
                    Case TheObjectType.WorkOrder.ToString
                        ContentInnerHTML.Append("<tr><td>Work Order: ID " + ItemValue2 + ", " + ItemValue + "</td></tr>")
                    Case TheObjectType.User.ToString
                        ContentInnerHTML.Append("<tr><td>User: ID " + ItemValue2 + ", " + ItemValue + "</td></tr>")
                    Case TheObjectType.Company.ToString
                        ContentInnerHTML.Append("<tr><td>Company: ID " + ItemValue2 + ", " + ItemValue + "</td></tr>")
                    Case TheObjectType.KnowledgeBase.ToString
                        ContentInnerHTML.Append("<tr><td>Knowledge Base Article: ID " + ItemValue2 + ", " + ItemValue + "</td></tr>")
                    Case TheObjectType.Asset.ToString
                        ContentInnerHTML.Append("<tr><td>Asset: ID " + ItemValue2 + ", " + ItemValue + "</td></tr>")
                    Case TheObjectType.Department.ToString
                        ' Department and Location rows omit the "ID" label that the other types
                        ' show before Item_Value2.
                        ContentInnerHTML.Append("<tr><td>Department: " + ItemValue2 + ", " + ItemValue + "</td></tr>")
                    Case TheObjectType.Location.ToString
                        ContentInnerHTML.Append("<tr><td>Location: " + ItemValue2 + ", " + ItemValue + "</td></tr>")
                End Select
            Next

            For Each Item As Attachment In ObjectParent.Attachments

                ' File name and extension are joined before encoding, so the extension must
                ' already include its dot for the name to read normally.
                ContentInnerHTML.Append("<tr><td>Attachment: " + System.Web.HttpUtility.HtmlEncode(Item.Attachment_FileName + Item.Attachment_FileExtension) + "</td></tr>")

            Next

            ContentInnerHTML.Append("</TABLE>")

            ' The message replaces the table only when there are neither related items nor
            ' attachments.
            If ObjectParent.RelatedItems.Count = 0 And ObjectParent.Attachments.Count = 0 Then
                ContentInnerHTML = New System.Text.StringBuilder("No relevant information")
            End If

            ReportHTMLBuilder.Replace("[RELATED]", ContentInnerHTML.ToString)

        Catch ex As Exception ' Fail silently

        End Try

    End Sub

    ''' <summary>
    ''' For assets only, fills [INSTALLED_SOFTWARE] with one row per installed software entry,
    ''' alternating the highlight class. There is no Try here, so exceptions reach
    ''' PrintObjectParent's caller.
    ''' </summary>
    Private Shared Sub InsertAssetInstalledSoftware(ByVal ObjectParent As ObjectParent, ByVal ReportHTMLBuilder As System.Text.StringBuilder)
        If ObjectParent.ObjectType = TheObjectType.Asset Then
            Dim ContentInnerHTML As System.Text.StringBuilder
            Dim swap As Boolean
            Dim strV As String

            ContentInnerHTML = New System.Text.StringBuilder
            ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=2 cellPadding=2>")
            ' The header row's five labels match the five cells added for each entry.
            ContentInnerHTML.Append("<tr class=""CssFieldName""><td>Item</td><td>Publisher/Vendor</td><td>Version</td><td>Install Date</td><td>Path</td></tr>")

            swap = False

            For Each asset As AssetSoftware In ObjectParent.ToAsset.Asset_InstalledSoftware
                strV = Nothing

                ' The first entry is plain, and every second entry after it gets CssRowHighLight.
                If swap Then
                    strV += "<tr class=""CssRowHighLight"">"
                Else
                    strV += "<tr>"
                End If

                ' CStr turns Nothing into "", so a missing property shows as an empty cell.
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.Name)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.Vendor)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.Version)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.InstallDate)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.FilePath)) + "</td>"
                strV += "</tr>"

                ContentInnerHTML.Append(strV)
                swap = Not swap
            Next

            ContentInnerHTML.Append("</TABLE>")

            ' An empty list replaces the table with a short message.
            If ObjectParent.ToAsset.Asset_InstalledSoftware.Count = 0 Then
                ContentInnerHTML = New System.Text.StringBuilder("No relevant information")
            End If

            ReportHTMLBuilder.Replace("[INSTALLED_SOFTWARE]", ContentInnerHTML.ToString)
        End If

    End Sub

    ''' <summary>
    ''' For assets only, fills [ADAPTERS] with name, type, manufacturer, MAC address and IP address
    ''' per network adapter, alternating row highlight, with no Try, so exceptions reach
    ''' PrintObjectParent's caller.
    ''' </summary>
    Private Shared Sub InsertAssetAdapters(ByVal ObjectParent As ObjectParent, ByVal ReportHTMLBuilder As System.Text.StringBuilder)
        If ObjectParent.ObjectType = TheObjectType.Asset Then
            Dim ContentInnerHTML As System.Text.StringBuilder
            Dim swap As Boolean
            Dim strV As String

            ContentInnerHTML = New System.Text.StringBuilder
            ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=2 cellPadding=2>")
            ContentInnerHTML.Append("<tr class=""CssFieldName""><td>Name</td><td>Type</td><td>Manufacturer</td><td>MAC Address</td><td>IP Address</td></tr>")

            swap = False

            For Each asset As AssetNetworkAdapter In ObjectParent.ToAsset.Asset_Adapters
                strV = Nothing

                If swap Then
                    strV += "<tr class=""CssRowHighLight"">"
                Else
                    strV += "<tr>"
                End If

                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.Name)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.Type)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.Manufacturer)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.MacAddress)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(asset.IpAddress)) + "</td>"
                strV += "</tr>"

                ContentInnerHTML.Append(strV)
                swap = Not swap
            Next

            ContentInnerHTML.Append("</TABLE>")

            ' An empty adapter list replaces the table with a short message.
            If ObjectParent.ToAsset.Asset_Adapters.Count = 0 Then
                ContentInnerHTML = New System.Text.StringBuilder("No relevant information")
            End If

            ReportHTMLBuilder.Replace("[ADAPTERS]", ContentInnerHTML.ToString)
        End If

    End Sub

    ''' <summary>
    ''' For users only, fills [USER_NOTES] with summary, date and notes per user note, alternating
    ''' the highlight class. There is no Try here, so exceptions reach PrintObjectParent's caller.
    ''' </summary>
    Private Shared Sub InsertUserNotes(ByVal ObjectParent As ObjectParent, ByVal ReportHTMLBuilder As System.Text.StringBuilder)

        If ObjectParent.ObjectType = TheObjectType.User Then
            Dim ContentInnerHTML As System.Text.StringBuilder
            Dim swap As Boolean
            Dim strV As String

            ContentInnerHTML = New System.Text.StringBuilder
            ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=2 cellPadding=2>")
            ContentInnerHTML.Append("<tr class=""CssFieldName""><td>Summary</td><td>Date</td><td>Notes</td></tr>")

            swap = False

            For Each un As UserNote In ObjectParent.ToUser.User_Notes
                strV = Nothing
                If swap Then
                    strV += "<tr class=""CssRowHighLight"">"
                Else
                    strV += "<tr>"
                End If

                ' Each value is HTML-encoded; line breaks in notes are not converted.
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(un.Note_Name)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(un.Note_Date)) + "</td>"
                strV += "<td>" + System.Web.HttpUtility.HtmlEncode(CStr(un.Note_Details)) + "</td>"

                ContentInnerHTML.Append(strV)
                swap = Not swap
            Next

            ContentInnerHTML.Append("</TABLE>")

            ' A user without notes gets a short message instead of the table.
            If ObjectParent.ToUser.User_Notes.Count = 0 Then
                ContentInnerHTML = New System.Text.StringBuilder("No relevant information")
            End If

            ReportHTMLBuilder.Replace("[USER_NOTES]", ContentInnerHTML.ToString)
        End If

    End Sub

    ''' <summary>
    ''' For knowledge base articles only, fills [FAQ] with a question row in the field-name style
    ''' followed by an answer row, for each FAQ. There is no Try here, so exceptions reach
    ''' PrintObjectParent's caller.
    ''' </summary>
    Private Shared Sub InsertKbFaqs(ByVal ObjectParent As ObjectParent, ByVal ReportHTMLBuilder As System.Text.StringBuilder)
        Dim strV As String

        If ObjectParent.ObjectType = TheObjectType.KnowledgeBase Then
            Dim ContentInnerHTML As System.Text.StringBuilder
            ContentInnerHTML = New System.Text.StringBuilder
            ContentInnerHTML.Append("<TABLE WIDTH=100% HEIGHT=100% cellSpacing=2 cellPadding=2>")
            For Each FAQ As KnowledgeBaseFaq In ObjectParent.ToKnowledgeBaseArticle.Article_FAQs
                strV = Nothing

                strV += "<tr>"
                ' FormatToHTML is used so that multi-line questions and answers keep their line
                ' breaks as <BR>.
                strV += "<td class=""CssFieldName"">" + FormatToHTML(FAQ.FAQ_Question) + "</td>"
                strV += "</tr>"
                strV += "<tr>"
                strV += "<td>" + FormatToHTML(FAQ.FAQ_Answer) + "</td>"
                strV += "</tr>"

                ContentInnerHTML.Append(strV)
            Next
            ContentInnerHTML.Append("</TABLE>")

            ' An article without FAQs gets a short message instead of the table.
            If ObjectParent.ToKnowledgeBaseArticle.Article_FAQs.Count = 0 Then
                ContentInnerHTML = New System.Text.StringBuilder("No relevant information")
            End If

            ReportHTMLBuilder.Replace("[FAQ]", ContentInnerHTML.ToString)
        End If
    End Sub

    ''' <summary>
    ''' HTML-encodes Text and then turns vbCrLf pairs and {NewLine} markers into &lt;BR&gt;. Because
    ''' encoding comes first, the inserted tags stay markup while user angle brackets are escaped.
    ''' For example, "a&lt;b{NewLine}c" becomes "a&amp;lt;b&lt;BR&gt;c".
    ''' </summary>
    Private Shared Function FormatToHTML(ByVal Text As String) As String
        ' For Strings, Nothing compares equal to "", so both are returned unchanged; a Nothing
        ' input stays Nothing.
        If Text <> Nothing Then
            Text = System.Web.HttpUtility.HtmlEncode(Text)

            ' Only the two-character vbCrLf sequence is converted, so a lone line feed or carriage
            ' return is left as is.
            If Text.IndexOf(vbCrLf) > -1 Then
                Text = Text.Replace(vbCrLf, "<BR>")
            End If

            If Text.IndexOf("{NewLine}") > -1 Then
                Text = Text.Replace("{NewLine}", "<BR>")
            End If

        End If

        Return Text
    End Function

    ''' <summary>
    ''' Reads the whole template file for ObjectType from the Report Templates folder under the
    ''' application's startup path. Types without a case below, and any read failure, return
    ''' Nothing. A failure is also shown to the user in a message box.
    ''' </summary>
    Private Shared Function RetrieveReportHTML(ByVal ObjectType As TheObjectType) As String
        Dim tr As IO.StreamReader
        Try
            ' Only the six listed types have a template; for any other type the reader stays
            ' Nothing and the function returns Nothing.
            Select Case ObjectType
                Case TheObjectType.WorkOrder
                    tr = New IO.StreamReader(Application.StartupPath & "\Report Templates\work_order_template.htm")
                Case TheObjectType.Asset
                    tr = New IO.StreamReader(Application.StartupPath & "\Report Templates\asset_template.htm")
                Case TheObjectType.User
                    tr = New IO.StreamReader(Application.StartupPath & "\Report Templates\user_template.htm")
                Case TheObjectType.Company
                    tr = New IO.StreamReader(Application.StartupPath & "\Report Templates\company_template.htm")
                Case TheObjectType.KnowledgeBase
                    tr = New IO.StreamReader(Application.StartupPath & "\Report Templates\kb_template.htm")
                Case TheObjectType.Other
                    tr = New IO.StreamReader(Application.StartupPath & "\Report Templates\report_template.htm")
            End Select

            ' The reader is closed and cleared before returning, so the Finally block finds
            ' nothing left to close.
            If tr IsNot Nothing Then
                Dim strTemplate As String
                strTemplate = tr.ReadToEnd
                tr.Close()
                tr = Nothing
                Return strTemplate
            End If
        Catch ex As Exception
            ' The error is shown and swallowed, and the caller receives Nothing and continues with
            ' an empty template.
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the reader when reading failed after the file was opened.
            If tr IsNot Nothing Then
                tr.Close()
                tr = Nothing
            End If
        End Try
    End Function

End Class
End Namespace
