Option Compare Binary
Option Explicit On

Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml.Serialization
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data

''' <summary>
''' Helpers shared by every part: XML (de)serialisation, the application settings, the system log,
''' text, number and path formatting, search criteria and a few window and list helpers.
''' </summary>
Public Module dtFunctions

#Region " Serialisation "

    ''' <summary>
    ''' Writes the object as XML text. Failures are logged and give Nothing.
    ''' </summary>
    Public Function GetSerializedClass(ByVal ClassObject As Object, ByVal ClassType As Type) As String
        Try
            Dim Serializer As New XmlSerializer(ClassType)
            Using Writer As New StringWriter
                Serializer.Serialize(Writer, ClassObject)
                Return Writer.ToString
            End Using
        Catch ex As Exception
            GenerateSystemLogEntry(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads XML text written by GetSerializedClass. Empty or unreadable text gives Nothing.
    ''' </summary>
    Public Function GetDeserializedClass(ByVal ClassText As String, ByVal ClassType As Type) As Object
        If String.IsNullOrEmpty(ClassText) Then Return Nothing
        Try
            Dim Serializer As New XmlSerializer(ClassType)
            Using Reader As New StringReader(ClassText)
                Return Serializer.Deserialize(Reader)
            End Using
        Catch ex As Exception
            GenerateSystemLogEntry(ex)
            Return Nothing
        End Try
    End Function

#End Region

#Region " Settings and log "

    ''' <summary>
    ''' The application settings, loaded and saved by SettingsManagement.
    ''' </summary>
    Public ReadOnly Property Settings() As SettingsCollection
        Get
            Return SettingsManagement.Settings
        End Get
    End Property

    Public Sub GenerateSystemLogEntry(ByVal Exception As Exception, Optional ByVal ShowMessage As Boolean = False)
        If Exception Is Nothing Then Exit Sub
        GenerateSystemLogEntry(Exception.Message, Exception.Source, Exception.StackTrace, ShowMessage)
    End Sub

    Public Sub GenerateSystemLogEntry(ByVal Message As String, ByVal Source As String, ByVal StackTrace As String, ByVal ShowMessage As Boolean)
        GenerateSystemLogEntry(Message & If(String.IsNullOrEmpty(Source), "", " (" & Source & ")") & vbCrLf & StackTrace, EventLogEntryType.Error, ShowMessage)
    End Sub

    ''' <summary>
    ''' Writes the entry to the system event log; ShowMessage also shows it while a window is open.
    ''' </summary>
    Public Sub GenerateSystemLogEntry(ByVal Message As String, Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Error, Optional ByVal ShowMessage As Boolean = False)
        DataManagement.WriteToEventLog(Message, Application.ProductName, EventType)
        Trace.WriteLine(Message)
        If ShowMessage AndAlso Application.OpenForms.Count > 0 Then
            MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, If(EventType = EventLogEntryType.Error, MessageBoxIcon.Error, MessageBoxIcon.Information))
        End If
    End Sub

    ''' <summary>
    ''' The message shown to the user for a request's outcome.
    ''' </summary>
    Public Function ErrorGenerator(ByVal RequestResponse As TheRequestResponse) As String
        Select Case RequestResponse
            Case TheRequestResponse.True : Return "The operation completed successfully."
            Case TheRequestResponse.False : Return "The operation could not be completed."
            Case TheRequestResponse.Restricted : Return "You do not have permission to perform this operation."
            Case TheRequestResponse.Connection_Failed : Return "A connection to the server could not be established."
            Case TheRequestResponse.AttachmentExists : Return "An attachment with this name already exists."
            Case TheRequestResponse.AttachmentUploadError : Return "The attachment could not be uploaded."
            Case TheRequestResponse.FieldDefinitionExists : Return "A field with this name already exists."
            Case TheRequestResponse.FieldDefinitionError : Return "The field could not be saved."
            Case TheRequestResponse.Folder_AlreadyExists : Return "A folder with this name already exists."
            Case TheRequestResponse.Folder_NotFound : Return "The folder could not be found."
            Case TheRequestResponse.Folder_DestinationSourceTheSame : Return "The destination folder is the same as the source folder."
            Case TheRequestResponse.Permissions_ReadRestriction : Return "You do not have permission to read items in this folder."
            Case TheRequestResponse.Permissions_WriteRestriction : Return "You do not have permission to create items in this folder."
            Case TheRequestResponse.Permissions_ModifyRestriction : Return "You do not have permission to modify items in this folder."
            Case TheRequestResponse.Permissions_DeleteRestriction : Return "You do not have permission to delete items in this folder."
            Case TheRequestResponse.Product_Exists : Return "A product with this name already exists."
            Case TheRequestResponse.User_UsernameAlreadyUsed : Return "This user name is already in use."
            Case TheRequestResponse.User_UsernameRestrictedCharacters : Return "The user name contains characters that are not allowed."
            Case TheRequestResponse.WorkOrder_NotFound : Return "The work order could not be found."
            Case TheRequestResponse.WmiAudit_Failure_Authentication : Return "The workstation refused the user name or password."
            Case TheRequestResponse.WmiAudit_Failure_RpcUnavailable : Return "The workstation could not be reached."
            Case TheRequestResponse.WmiAudit_Failure_Unauthorized : Return "Access to the workstation was denied."
            Case Else : Return "An unknown error occurred (" & RequestResponse.ToString & ")."
        End Select
    End Function

#End Region

#Region " Text "

    ''' <summary>
    ''' Symmetric character cipher of the archive and legacy backup files: applying it twice with
    ''' the same key gives the text back.
    ''' </summary>
    Public Function Encode(ByVal Text As String, ByVal Key As String) As String
        If String.IsNullOrEmpty(Text) OrElse String.IsNullOrEmpty(Key) Then Return Text
        Dim Result As New System.Text.StringBuilder(Text.Length)
        For i As Integer = 0 To Text.Length - 1
            Result.Append(ChrW(AscW(Text(i)) Xor (AscW(Key(i Mod Key.Length)) And &H7F)))
        Next
        Return Result.ToString
    End Function

    ''' <summary>
    ''' Stores line breaks as {NewLine} markers.
    ''' </summary>
    Public Function EncodeString(ByVal Text As String) As String
        If Text Is Nothing Then Return Nothing
        Return Text.Replace(vbCrLf, "{NewLine}").Replace(vbLf, "{NewLine}").Replace(vbCr, "{NewLine}")
    End Function

    ''' <summary>
    ''' Turns {NewLine} markers (or another Marker) back into line breaks (or Replacement).
    ''' </summary>
    Public Function DecodeString(ByVal Text As Object, Optional ByVal Marker As String = "{NewLine}", Optional ByVal Replacement As String = vbCrLf) As String
        If Text Is Nothing Then Return Nothing
        Return CStr(Text).Replace(Marker, Replacement)
    End Function

    Public Function EncodeToHTML(ByVal Text As String) As String
        Return DecodeString(EncodeString(System.Web.HttpUtility.HtmlEncode(Text)), "{NewLine}", "<br>")
    End Function

    ''' <summary>
    ''' ToDatabase doubles single quotes for SQL text; False reads such text back.
    ''' </summary>
    Public Function FormatDataBaseText(ByVal Text As String, ByVal ToDatabase As Boolean) As String
        If Text Is Nothing Then Return ""
        If ToDatabase Then Return Text.Replace("'", "''") Else Return Text.Replace("''", "'")
    End Function

    Public Function IsInString(ByVal Text As String, ByVal Find As String) As Boolean
        If Text Is Nothing OrElse Find Is Nothing Then Return False
        Return Text.IndexOf(Find, StringComparison.OrdinalIgnoreCase) > -1
    End Function

    Public Function IsCriteriaInString(ByVal Criteria As String, ByVal Text As String, Optional ByVal MatchCase As Boolean = False) As Boolean
        If Criteria Is Nothing OrElse Text Is Nothing Then Return False
        Return Text.IndexOf(Criteria, If(MatchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)) > -1
    End Function

    ''' <summary>
    ''' Criteria such as "printer and toner or scanner": true when every term of one OR group is
    ''' found in the text.
    ''' </summary>
    Public Function IsCriteriaInStringAndOr(ByVal Criteria As String, ByVal Text As String, Optional ByVal MatchCase As Boolean = False) As Boolean
        If String.IsNullOrEmpty(Criteria) OrElse Criteria.Trim.Length = 0 OrElse Text Is Nothing Then Return False
        For Each OrGroup As String In Regex.Split(Criteria.Trim, "\s+or\s+", RegexOptions.IgnoreCase)
            Dim AllFound As Boolean = True
            For Each Term As String In Regex.Split(OrGroup.Trim, "\s+and\s+", RegexOptions.IgnoreCase)
                If Not IsCriteriaInString(Term.Trim, Text, MatchCase) Then AllFound = False : Exit For
            Next
            If AllFound Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Criteria of field commands such as "[Status]=Open and Priority=High or Priority=Urgent":
    ''' true when every command of one OR group equals the item's field value. Criteria that are not
    ''' commands give False.
    ''' </summary>
    Public Function CommandFilterIsTrueAndOr(ByVal Criteria As String, ByVal ObjectParent As ObjectParent) As Boolean
        If String.IsNullOrEmpty(Criteria) OrElse ObjectParent Is Nothing Then Return False
        For Each OrGroup As String In Regex.Split(Criteria.Trim, "\s+or\s+", RegexOptions.IgnoreCase)
            Dim AllTrue As Boolean = True
            For Each Term As String In Regex.Split(OrGroup.Trim, "\s+and\s+", RegexOptions.IgnoreCase)
                Dim FieldAndValue() As String = GetValueAndField(If(Term.Trim.StartsWith("["), Term.Trim, "[" & Term.Trim.Replace("=", "]=")))
                If FieldAndValue Is Nothing Then Return False
                Dim FieldValue As Object = Nothing
                For Each Field As Fields.Field In ObjectParent.ObjectFieldCollection
                    If String.Equals(Field.Field_ReferenceName, FieldAndValue(0), StringComparison.OrdinalIgnoreCase) Then FieldValue = Field.Field_Value : Exit For
                Next
                If Not String.Equals(CStr(If(FieldValue, "")), FieldAndValue(1), StringComparison.OrdinalIgnoreCase) Then AllTrue = False : Exit For
            Next
            If AllTrue Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Splits "[Field]=Value" into {Field, Value}; other text gives Nothing.
    ''' </summary>
    Public Function GetValueAndField(ByVal Text As String) As String()
        If Text Is Nothing Then Return Nothing
        Dim Found As Match = Regex.Match(Text, "^\s*\[([^\]]*)\]=(.*)$", RegexOptions.Singleline)
        If Not Found.Success Then Return Nothing
        Return New String() {Found.Groups(1).Value, Found.Groups(2).Value}
    End Function

    Public Function StringContainsInvalidCharacters(ByVal Text As String, ByVal InvalidCharacters() As Char) As Boolean
        If Text Is Nothing OrElse InvalidCharacters Is Nothing Then Return False
        Return Text.IndexOfAny(InvalidCharacters) > -1
    End Function

    Public Function IsValidEmail(ByVal Email As String) As Boolean
        If Email Is Nothing Then Return False
        Return Regex.IsMatch(Email.Trim, "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    Public Function IsDate(ByVal Value As Object) As Boolean
        Return Information.IsDate(Value)
    End Function

#End Region

#Region " Numbers "

    ''' <summary>
    ''' The digits of the text, e.g. "3 days" gives "3".
    ''' </summary>
    Public Function GetNumbers(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Return Regex.Replace(Text, "[^0-9]", "")
    End Function

    Public Function GetNumbersWithDecimal(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Return Regex.Replace(Text, "[^0-9.\-]", "")
    End Function

    ''' <summary>
    ''' "$1,234.50" gives "1234.50".
    ''' </summary>
    Public Function UnformatCurrency(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Dim Format As Globalization.NumberFormatInfo = Globalization.NumberFormatInfo.CurrentInfo
        Dim Result As String = Text.Replace(Format.CurrencySymbol, "").Replace(Format.CurrencyGroupSeparator, "").Trim
        If Result.StartsWith("(") AndAlso Result.EndsWith(")") Then Result = "-" & Result.Trim("("c, ")"c)
        Return Result
    End Function

    Public Function FormatMemoryByByte(ByVal Bytes As Object) As String
        Dim Size As Double = Val(Bytes)
        Dim Units() As String = {"bytes", "KB", "MB", "GB", "TB"}
        Dim Unit As Integer = 0
        While Size >= 1024 AndAlso Unit < Units.Length - 1
            Size /= 1024 : Unit += 1
        End While
        Return If(Unit = 0, Size.ToString("0"), Size.ToString("0.##")) & " " & Units(Unit)
    End Function

    Public Function FormatMemoryByKB(ByVal KiloBytes As Object) As String
        Return FormatMemoryByByte(Val(KiloBytes) * 1024)
    End Function

    ''' <summary>
    ''' A clock speed in MHz, shown in GHz from 1000 MHz.
    ''' </summary>
    Public Function FormatClockSpeed(ByVal MegaHertz As Object) As String
        Dim Speed As Double = Val(MegaHertz)
        If Speed >= 1000 Then Return (Speed / 1000).ToString("0.00") & " GHz"
        Return Speed.ToString("0") & " MHz"
    End Function

#End Region

#Region " Files, paths and hosts "

    Public Function ConvertToFile(ByVal FilePath As String, ByVal Data() As Byte) As Boolean
        Try
            File.WriteAllBytes(FilePath, If(Data, New Byte() {}))
            Return True
        Catch ex As Exception
            GenerateSystemLogEntry(ex)
            Return False
        End Try
    End Function

    Public Function ConvertToBytes(ByVal FilePath As String) As Byte()
        Try
            Return File.ReadAllBytes(FilePath)
        Catch ex As Exception
            GenerateSystemLogEntry(ex)
            Return Nothing
        End Try
    End Function

    Public Function GetFileExtension(ByVal FileName As String) As String
        Return Path.GetExtension(FileName)
    End Function

    ''' <summary>
    ''' A folder path in one form: a leading backslash, single separators and no trailing one.
    ''' </summary>
    Public Function FormatPath(ByVal FolderPath As String) As String
        If FolderPath Is Nothing Then Return "\"
        Dim Result As String = Regex.Replace(FolderPath.Trim.Replace("/", "\"), "\\{2,}", "\")
        Return "\" & Result.Trim("\"c)
    End Function

    ''' <summary>
    ''' The host name of an address such as "http://server:1988/".
    ''' </summary>
    Public Function FormatHost(ByVal Host As String) As String
        If Host Is Nothing Then Return ""
        Return Regex.Replace(Host.Trim, "^[a-zA-Z]+://|[:/].*$", "")
    End Function

    Public Function IP_GetIPAddress() As Net.IPAddress
        Try
            For Each Address As Net.IPAddress In Net.Dns.GetHostAddresses(Net.Dns.GetHostName)
                If Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork AndAlso Not Net.IPAddress.IsLoopback(Address) Then Return Address
            Next
        Catch ex As Exception
        End Try
        Return Net.IPAddress.Loopback
    End Function

    ''' <summary>
    ''' True for a dotted IPv4 address of four numbers from 0 to 255, such as "192.168.0.1".
    ''' </summary>
    Public Function IP_IsValid(ByVal Address As String) As Boolean
        If Address Is Nothing Then Return False
        Dim Parts As String() = Address.Trim.Split("."c)
        If Parts.Length <> 4 Then Return False
        Dim Part As Byte
        For Each Text As String In Parts
            If Text = "" OrElse Not Text.All(AddressOf Char.IsDigit) OrElse Not Byte.TryParse(Text, Part) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Every IPv4 address from StartAddress to EndAddress, both included, as text: "127.0.0.1" to
    ''' "127.0.0.3" gives three hosts. A reversed range or an address that does not parse gives none.
    ''' </summary>
    Public Function Audit_GetIPs(ByVal StartAddress As String, ByVal EndAddress As String) As ArrayList
        Dim IPs As New ArrayList
        Dim Bounds(1) As Long
        For Index As Integer = 0 To 1
            Dim Address As Net.IPAddress = Nothing
            If Not Net.IPAddress.TryParse({StartAddress, EndAddress}(Index).Trim, Address) OrElse Address.AddressFamily <> Net.Sockets.AddressFamily.InterNetwork Then Return IPs
            For Each AddressByte As Byte In Address.GetAddressBytes
                Bounds(Index) = Bounds(Index) * 256 + AddressByte
            Next
        Next
        For Host As Long = Bounds(0) To Bounds(1)
            IPs.Add((Host >> 24 And 255) & "." & (Host >> 16 And 255) & "." & (Host >> 8 And 255) & "." & (Host And 255))
        Next
        Return IPs
    End Function

    ''' <summary>
    ''' A phone number of 10 digits as "(555) 123-4567" and of 7 digits as "123-4567"; any other
    ''' text stays as it was typed.
    ''' </summary>
    Public Function FormatPhone(ByVal Number As String) As String
        If Number Is Nothing Then Return ""
        Dim Digits As String = Regex.Replace(Number, "\D", "")
        Select Case Digits.Length
            Case 10 : Return "(" & Digits.Substring(0, 3) & ") " & Digits.Substring(3, 3) & "-" & Digits.Substring(6)
            Case 7 : Return Digits.Substring(0, 3) & "-" & Digits.Substring(3)
        End Select
        Return Number
    End Function

    Public Function Is64Bit() As Boolean
        Return IntPtr.Size = 8
    End Function

#End Region

#Region " Windows and lists "

    ''' <summary>
    ''' Places a form: the given bounds where they are not -1, else centred on the screen, moved by
    ''' the offsets. BringToFront activates it.
    ''' </summary>
    Public Sub SetFormLocation(ByVal Form As Form, Optional ByVal BringToFront As Boolean = False, Optional ByVal Left As Integer = -1, Optional ByVal Top As Integer = -1, Optional ByVal Width As Integer = -1, Optional ByVal Height As Integer = -1, Optional ByVal OffsetX As Integer = 0, Optional ByVal OffsetY As Integer = 0)
        If Form Is Nothing Then Exit Sub
        If Width <> -1 Then Form.Width = Width
        If Height <> -1 Then Form.Height = Height
        Dim Area As Rectangle = Screen.FromPoint(Cursor.Position).WorkingArea
        Form.Location = New Point(If(Left <> -1, Left, Area.Left + (Area.Width - Form.Width) \ 2) + OffsetX, _
                                  If(Top <> -1, Top, Area.Top + (Area.Height - Form.Height) \ 2) + OffsetY)
        If BringToFront Then Form.Activate()
    End Sub

    Public Function GenerateDisabledImage(ByVal Image As Image) As Image
        If Image Is Nothing Then Return Nothing
        Dim Result As New Bitmap(Image.Width, Image.Height)
        Using Canvas As Graphics = Graphics.FromImage(Result)
            ControlPaint.DrawImageDisabled(Canvas, Image, 0, 0, Color.Transparent)
        End Using
        Return Result
    End Function

    Public Sub RefreshListView(ByVal ListView As ListView)
        If ListView Is Nothing Then Exit Sub
        ListView.BeginUpdate()
        If ListView.ListViewItemSorter IsNot Nothing Then ListView.Sort()
        ListView.EndUpdate()
        ListView.Refresh()
    End Sub

    ''' <summary>
    ''' Sorts by the column's text; Toggle reverses the order when the same column is sorted again.
    ''' </summary>
    Public Sub SortColumn(ByVal Column As Integer, ByVal ListView As ListView, Optional ByVal Toggle As Boolean = True)
        Dim Current As ListViewColumnSorter = TryCast(ListView.ListViewItemSorter, ListViewColumnSorter)
        Dim Descending As Boolean = Toggle AndAlso Current IsNot Nothing AndAlso Current.SortColumn = Column AndAlso Current.Order = SortOrder.Ascending
        ListView.ListViewItemSorter = New ListViewColumnSorter With {.SortColumn = Column, .Order = If(Descending, SortOrder.Descending, SortOrder.Ascending)}
        ListView.Sort()
    End Sub

    ''' <summary>
    ''' Sorts list rows by the text of one column (SortColumn) in Order; numbers and dates compare by
    ''' value, and Order None leaves the rows as they are.
    ''' </summary>
    Public Class ListViewColumnSorter
        Implements IComparer
        Public SortColumn As Integer
        Public Order As SortOrder = SortOrder.None

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            If Order = SortOrder.None Then Return 0
            Dim TextX As String = ColumnText(CType(x, ListViewItem)), TextY As String = ColumnText(CType(y, ListViewItem))
            Dim Result As Integer
            If IsNumeric(TextX) AndAlso IsNumeric(TextY) Then
                Result = CDbl(TextX).CompareTo(CDbl(TextY))
            ElseIf Information.IsDate(TextX) AndAlso Information.IsDate(TextY) Then
                Result = CDate(TextX).CompareTo(CDate(TextY))
            Else
                Result = String.Compare(TextX, TextY, StringComparison.CurrentCultureIgnoreCase)
            End If
            Return If(Order = SortOrder.Descending, -Result, Result)
        End Function

        Private Function ColumnText(ByVal Item As ListViewItem) As String
            If SortColumn < Item.SubItems.Count Then Return Item.SubItems(SortColumn).Text
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' The node at a path such as "\Work Orders\Open", matched by node text; Nothing if absent.
    ''' </summary>
    Public Function GetTreeNodeByPath(ByVal NodePath As String, ByVal Nodes As TreeNodeCollection) As TreeNode
        Dim Found As TreeNode = Nothing
        For Each Part As String In NodePath.Split(New Char() {"\"c}, StringSplitOptions.RemoveEmptyEntries)
            Found = Nothing
            For Each Node As TreeNode In Nodes
                If String.Equals(Node.Text, Part, StringComparison.OrdinalIgnoreCase) Then Found = Node : Exit For
            Next
            If Found Is Nothing Then Return Nothing
            Nodes = Found.Nodes
        Next
        Return Found
    End Function

    Public Function ListMoveUp(ByVal Item As Object, ByVal Items As IList) As Boolean
        Dim Index As Integer = Items.IndexOf(Item)
        If Index < 1 Then Return False
        Items.RemoveAt(Index)
        Items.Insert(Index - 1, Item)
        Return True
    End Function

    Public Function ListMoveDown(ByVal Item As Object, ByVal Items As IList) As Boolean
        Dim Index As Integer = Items.IndexOf(Item)
        If Index < 0 OrElse Index >= Items.Count - 1 Then Return False
        Items.RemoveAt(Index)
        Items.Insert(Index + 1, Item)
        Return True
    End Function

    ''' <summary>
    ''' The icon the system shows for files of an extension.
    ''' </summary>
    Public Class FileIcon
        Public Enum TheIconSizeType
            Large
            Small
        End Enum

        Public Shared Function GetFileTypeIcon(ByVal FileExtension As String, ByVal IconSize As TheIconSizeType) As Icon
            Dim Size As Integer = If(IconSize = TheIconSizeType.Large, 32, 16)
            Dim SampleFile As String = Path.Combine(Path.GetTempPath, "icon" & FileExtension)
            Try
                If Not File.Exists(SampleFile) Then File.WriteAllBytes(SampleFile, New Byte() {})
                Return New Icon(Icon.ExtractAssociatedIcon(SampleFile), Size, Size)
            Catch ex As Exception
                Return New Icon(SystemIcons.WinLogo, Size, Size)
            End Try
        End Function
    End Class

#End Region

End Module
