' Collects a hardware and software inventory of a Windows machine over WMI and stores it on the
' Asset held in CurrentAsset. Retrieve connects once to the host's root\cimv2 namespace and maps
' connection failures to TheRequestResponse codes. It then runs each Get* collector in turn on
' that one scope, and every collector writes its findings straight into CurrentAsset. Each
' collector uses On Error Resume Next, so a failing WMI class does not stop the audit; fields it
' never reached keep their earlier values. LoadContent copies the gathered fields onto another
' Asset, and the Format* helpers turn raw WMI values into display strings.
Imports System.Management
Imports Microsoft.Win32
Imports System.DirectoryServices

Namespace DranoTro.Components

    Public Class AssetAudit
        ''' <summary>
        ''' Backing field for CurrentAsset; the collectors change the object it refers to, so the
        ''' Asset given to the constructor is the one that receives the audit results.
        ''' </summary>
        Private varCurrentAsset As Asset
        Public Property CurrentAsset() As Asset
            Get
                Return varCurrentAsset
            End Get
            Set(ByVal value As Asset)
                varCurrentAsset = value
            End Set
        End Property

        ''' <summary>
        ''' Stores the caller's Asset as is; a later Retrieve fills this same instance.
        ''' </summary>
        Sub New(ByVal Asset As Asset)
            CurrentAsset = Asset
        End Sub

        ''' <summary>
        ''' Asset is ByRef, so when the caller passes a variable holding Nothing, the new Asset
        ''' created here is written back into that variable as well as returned. With no As clause
        ''' the return type is Object.
        ''' </summary>
        Public Function ConvertToAsset(Optional ByRef Asset As Asset = Nothing)
            If Asset Is Nothing Then Asset = New Asset

            Return LoadContent(CurrentAsset, Asset)
        End Function

        ''' <summary>
        ''' Copies the thirty fields the collectors fill, one assignment each, and returns the
        ''' destination so calls can be chained. A From of Nothing throws NullReferenceException on
        ''' the first line, and nothing here catches it.
        ''' </summary>
        Public Function LoadContent(ByVal From As Asset, ByVal [To] As Asset)
            [To].Asset_PrimaryOwner = From.Asset_PrimaryOwner
            [To].Asset_PrimaryOwnerContactInformation = From.Asset_PrimaryOwnerContactInformation
            [To].Asset_ComputerName = From.Asset_ComputerName
            [To].Asset_Domain = From.Asset_Domain
            [To].Asset_Monitor = From.Asset_Monitor
            [To].Asset_Model = From.Asset_Model
            [To].Asset_Type = From.Asset_Type
            [To].Asset_Bios = From.Asset_Bios
            [To].Asset_ComputerManufacturer = From.Asset_ComputerManufacturer
            [To].Asset_PhysicalMemoryTotal = From.Asset_PhysicalMemoryTotal
            [To].Asset_PhysicalMemoryFree = From.Asset_PhysicalMemoryFree
            [To].Asset_VirtualMemoryTotal = From.Asset_VirtualMemoryTotal
            [To].Asset_VirtualMemoryFree = From.Asset_VirtualMemoryFree
            [To].Asset_PageFileSize = From.Asset_PageFileSize
            [To].Asset_VideoCardName = From.Asset_VideoCardName
            [To].Asset_VideoCardMemory = From.Asset_VideoCardMemory
            [To].Asset_VideoCardProcessor = From.Asset_VideoCardProcessor
            [To].Asset_Mouse = From.Asset_Mouse
            [To].Asset_Keyboard = From.Asset_Keyboard
            [To].Asset_LogicalDrives = From.Asset_LogicalDrives
            [To].Asset_Processors = From.Asset_Processors
            [To].Asset_Printers = From.Asset_Printers
            [To].Asset_OperatingSystemName = From.Asset_OperatingSystemName
            [To].Asset_OperatingSystemVersion = From.Asset_OperatingSystemVersion
            [To].Asset_OperatingSystemManufacturer = From.Asset_OperatingSystemManufacturer
            [To].Asset_OperatingSystemWindowsDirectory = From.Asset_OperatingSystemWindowsDirectory
            [To].Asset_OperatingSystemLocale = From.Asset_OperatingSystemLocale
            [To].Asset_SoundDevice = From.Asset_SoundDevice
            [To].Asset_Adapters = From.Asset_Adapters
            [To].Asset_InstalledSoftware = From.Asset_InstalledSoftware

            Return [To]
        End Function

        ''' <summary>
        ''' Connects with the current process identity, because Username and Password are passed as
        ''' Nothing.
        ''' </summary>
        Public Function Retrieve(ByVal Hostname As String) As TheRequestResponse
            Return Retrieve(Hostname, Nothing, Nothing)
        End Function

        Public Function Retrieve(ByVal Hostname As String, ByVal Username As String, ByVal Password As String) As TheRequestResponse
            ' WMI refuses explicit credentials on a local connection, so they are dropped for the
            ' literal host "localhost"; other names for the local machine, such as ".", still pass
            ' whatever credentials were given.
            If Hostname = "localhost" Then Username = Nothing : Password = Nothing
            Dim [Option] As New ConnectionOptions
            [Option].Username = Username
            [Option].Password = Password
            ' For example, Hostname "PC01" builds the path \\PC01\root\cimv2.
            Dim Path As New ManagementPath(String.Format("\\{0}\root\cimv2", Hostname))
            Dim Scope As New ManagementScope(Path, [Option])
            Try
                ' Connecting here, before any query runs, lets a failure be sorted into one of
                ' three response codes; any other exception type propagates to the caller.
                Scope.Connect()
            Catch ex As ManagementException
                Return TheRequestResponse.WmiAudit_Failure_Authentication
            Catch ex As System.Runtime.InteropServices.COMException
                Return TheRequestResponse.WmiAudit_Failure_RpcUnavailable
            Catch ex As UnauthorizedAccessException
                Return TheRequestResponse.WmiAudit_Failure_Unauthorized
            End Try

            ' The collectors are independent and share only the scope and CurrentAsset. Each one
            ' clears or overwrites its own fields, so calling Retrieve again refreshes the asset
            ' rather than appending duplicate list entries.
            Me.GetSystemInformation(Scope)
            Me.GetProcessors(Scope)
            Me.GetLogicalDrives(Scope)
            Me.GetPrinters(Scope)
            Me.GetGraphicsInformation(Scope)
            Me.GetNetworkAdapters(Scope)
            Me.GetMonitor(Scope)
            Me.GetSoundDevice(Scope)
            Me.GetMouseKeyboard(Scope)
            Me.GetInstalledSoftware(Scope)

            ' Returned whenever the connection succeeded, even if some collectors failed silently
            ' under On Error Resume Next.
            Return TheRequestResponse.True
        End Function

        ''' <summary>
        ''' Turns an offset in minutes into a time zone standard name. The registry it reads belongs
        ''' to the machine running this code, found through Registry.LocalMachine. For example, -300
        ''' gives hours 5 and minutes 0, so it searches for "-05:00".
        ''' </summary>
        Private Function GetTimezone(ByVal offset As Integer) As String
            On Error Resume Next
            Dim hours As Integer
            Dim minutes As Integer
            Dim strOffSet As String
            If offset = 0 Then
                ' A zero offset returns "GMT" straight away, with no registry lookup.
                strOffSet = "GMT"
            Else
                ' Integer division and Mod split the absolute offset. For example, 330 gives 5
                ' hours and 30 minutes, which formats as "+05:30".
                hours = Math.Abs(offset) \ 60
                minutes = Math.Abs(offset) Mod 60
                Dim prefix As String
                If offset < 0 Then
                    prefix = "-"
                Else
                    prefix = "+"
                End If
                strOffSet = String.Format("{0}{1:00}:{2:00}", prefix, hours, minutes)
                Dim tz_key As String
                Dim tz_reg As Microsoft.Win32.RegistryKey
                Dim tz As Microsoft.Win32.RegistryKey

                tz_reg = Registry.LocalMachine.OpenSubKey( _
                    "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Time Zones", False)
                ' Subkeys are checked in the order the registry returns them, and the first one
                ' whose Display text contains the offset string wins. Its Std value is returned,
                ' and both keys are closed before returning.
                For Each tz_key In tz_reg.GetSubKeyNames
                    tz = tz_reg.OpenSubKey(tz_key)
                    If tz.GetValue("Display").ToString.IndexOf(strOffSet) >= 0 Then
                        ' return standard name, not display.
                        Dim tz_key2 As String
                        tz_key2 = tz.GetValue("Std").ToString
                        tz.Close()
                        tz_reg.Close()
                        Return tz_key2
                    End If
                Next
            End If
            ' Reached when no Display text contains the offset.
            Return "<unknown>"
        End Function

        ''' <summary>
        ''' For each of the three WMI classes, only the first instance returned is read; Exit For
        ''' stops after it.
        ''' </summary>
        Private Sub GetSystemInformation(ByVal scope As ManagementScope)
            On Error Resume Next
            ' Get Bios information
            Dim BiosClass As New ManagementClass(scope, New ManagementPath("Win32_BIOS"), Nothing)
            Dim obj As ManagementObject
            For Each obj In BiosClass.GetInstances()
                CurrentAsset.Asset_Bios = FormatProperty(obj("Version"))
                Exit For
            Next

            ' Get Operating system information
            Dim OsClass As New ManagementClass(scope, New ManagementPath("Win32_OperatingSystem"), Nothing)
            For Each obj In OsClass.GetInstances()
                ' For example, Version "6.1.7601", CSDVersion "Service Pack 1" and BuildNumber
                ' "7601" give "6.1.7601 Service Pack 1 Build 7601". An empty CSDVersion leaves two
                ' spaces between the parts.
                CurrentAsset.Asset_OperatingSystemVersion = String.Format("{0} {1} Build {2}", FormatProperty(obj("Version")), FormatProperty(obj("CSDVersion")), FormatProperty(obj("BuildNumber")))
                ' Win32_OperatingSystem.Name packs the caption, Windows directory and boot
                ' partition together, separated by "|". Element 0 keeps only the caption.
                CurrentAsset.Asset_OperatingSystemName = FormatProperty(obj("Name")).Split("|".ToCharArray)(0)
                CurrentAsset.Asset_OperatingSystemManufacturer = FormatProperty(obj("Manufacturer"))
                CurrentAsset.Asset_OperatingSystemLocale = FormatProperty(obj("Locale"))
                CurrentAsset.Asset_OperatingSystemWindowsDirectory = FormatProperty(obj("WindowsDirectory"))
                ' These memory figures are stored exactly as WMI reports them, in kilobytes, as
                ' text with no unit conversion.
                CurrentAsset.Asset_VirtualMemoryFree = FormatProperty(obj("FreeVirtualMemory"))
                CurrentAsset.Asset_VirtualMemoryTotal = FormatProperty(obj("TotalVirtualMemorySize"))
                CurrentAsset.Asset_PhysicalMemoryFree = FormatProperty(obj("FreePhysicalMemory"))
                CurrentAsset.Asset_PhysicalMemoryTotal = FormatProperty(obj("TotalVisibleMemorySize"))
                CurrentAsset.Asset_PageFileSize = FormatProperty(obj("SizeStoredInPagingFiles"))
                CurrentAsset.Asset_ComputerName = FormatProperty(obj("CSName"))
                Exit For
            Next

            ' Get Computer System information
            Dim CsClass As New ManagementClass(scope, New ManagementPath("Win32_ComputerSystem"), Nothing)
            For Each obj In CsClass.GetInstances()
                CurrentAsset.Asset_ComputerManufacturer = FormatProperty(obj("Manufacturer"))
                CurrentAsset.Asset_Model = FormatProperty(obj("Model"))
                CurrentAsset.Asset_Type = FormatProperty(obj("SystemType"))
                CurrentAsset.Asset_Domain = FormatProperty(obj("Domain"))
                CurrentAsset.Asset_PrimaryOwner = FormatProperty(obj("PrimaryOwnerName"))
                CurrentAsset.Asset_PrimaryOwnerContactInformation = FormatProperty(obj("PrimaryOwnerContact"))
                Exit For
            Next
        End Sub

        ''' <summary>
        ''' Fills Asset_LogicalDrives with one entry per Win32_LogicalDisk instance.
        ''' </summary>
        Private Sub GetLogicalDrives(ByVal scope As ManagementScope)
            On Error Resume Next
            Dim Query As New ObjectQuery("SELECT * FROM Win32_LogicalDisk")
            Dim Searcher As New ManagementObjectSearcher(scope, Query)
            Dim Collection As ManagementObjectCollection = Searcher.Get

            ' Clearing first keeps repeated audits from piling up drives in the list.
            CurrentAsset.Asset_LogicalDrives.Clear()
            For Each mo As ManagementObject In Collection
                Dim objCurrentDrive As New AssetLogicalDrive
                ' The numeric DriveType text is converted to the DriveTypes enum, and the member
                ' name is stored. A number with no matching member keeps its digits. If the
                ' conversion throws, for example on empty text, Resume Next skips the assignment
                ' and DriveType keeps its default.
                objCurrentDrive.DriveType = CType(FormatProperty(mo("DriveType")), DriveTypes).ToString
                objCurrentDrive.FileSystem = FormatProperty(mo("FileSystem"))
                objCurrentDrive.FreeSpace = FormatProperty(mo("FreeSpace"))
                objCurrentDrive.Size = FormatProperty(mo("Size"))
                objCurrentDrive.Name = FormatProperty(mo("Name"))

                CurrentAsset.Asset_LogicalDrives.Add(objCurrentDrive)
            Next
        End Sub

        Private Sub GetProcessors(ByVal scope As ManagementScope)
            On Error Resume Next
            ' Only the three properties read below are requested from WMI, not the whole instance.
            Dim Query As New ObjectQuery("Select Name, CurrentClockSpeed, Architecture from Win32_Processor")
            Dim Searcher As New ManagementObjectSearcher(scope, Query)
            Dim Collection As ManagementObjectCollection = Searcher.Get

            CurrentAsset.Asset_Processors.Clear()
            For Each mo As ManagementObject In Collection
                Dim objCurrentProcessor As New AssetProcessor
                objCurrentProcessor.Name = FormatProperty(mo("Name")).Trim
                ' FormatProcessorType expects a UInt16, so the Object from WMI is converted at the
                ' call. An unmapped code makes it return Nothing, which FormatProperty then turns
                ' into "".
                objCurrentProcessor.Architecture = FormatProperty(FormatProcessorType(mo("Architecture")))
                objCurrentProcessor.Speed = FormatProperty(mo("CurrentClockSpeed"))
                CurrentAsset.Asset_Processors.Add(objCurrentProcessor)
            Next
        End Sub

        ''' <summary>
        ''' Default is a WMI Boolean, so FormatProperty stores it as "True" or "False".
        ''' </summary>
        Private Sub GetPrinters(ByVal scope As ManagementScope)
            On Error Resume Next
            Dim Query As New ObjectQuery("SELECT * FROM Win32_Printer")
            Dim Searcher As New ManagementObjectSearcher(scope, Query)
            Dim Collection As ManagementObjectCollection = Searcher.Get

            CurrentAsset.Asset_Printers.Clear()
            For Each mo As ManagementObject In Collection
                Dim objCurrentPrinter As New AssetPrinter
                objCurrentPrinter.Default = FormatProperty(mo("Default"))
                objCurrentPrinter.Name = FormatProperty(mo("Name"))
                objCurrentPrinter.Port = FormatProperty(mo("PortName"))

                CurrentAsset.Asset_Printers.Add(objCurrentPrinter)
            Next
        End Sub

        ''' <summary>
        ''' Only the first video controller is recorded. AdapterRAM is kept as the raw number WMI
        ''' returns.
        ''' </summary>
        Private Sub GetGraphicsInformation(ByVal scope As ManagementScope)
            On Error Resume Next
            Dim Query As New ObjectQuery("SELECT * FROM Win32_VideoController")
            Dim Searcher As New ManagementObjectSearcher(scope, Query)
            Dim Collection As ManagementObjectCollection = Searcher.Get

            For Each mo As ManagementObject In Collection
                CurrentAsset.Asset_VideoCardName = FormatProperty(mo("Name"))
                CurrentAsset.Asset_VideoCardMemory = FormatProperty(mo("AdapterRAM"))
                CurrentAsset.Asset_VideoCardProcessor = FormatProperty(mo("VideoProcessor"))
                Exit For
            Next
        End Sub

        ''' <summary>
        ''' Builds one AssetNetworkAdapter per Win32_NetworkAdapter and looks up its IP addresses in
        ''' Win32_NetworkAdapterConfiguration by matching MAC address.
        ''' </summary>
        Private Sub GetNetworkAdapters(ByVal scope As ManagementScope)
            On Error Resume Next
            Dim NaQuery As New ObjectQuery("SELECT * FROM Win32_NetworkAdapter")
            Dim NaSearcher As New ManagementObjectSearcher(scope, NaQuery)
            Dim NaCollection As ManagementObjectCollection = NaSearcher.Get

            CurrentAsset.Asset_Adapters.Clear()
            For Each NaMo As ManagementObject In NaCollection
                Dim objCurrentNa As New AssetNetworkAdapter
                objCurrentNa.MacAddress = FormatProperty(NaMo("MACAddress"))
                objCurrentNa.Manufacturer = FormatProperty(NaMo("Manufacturer"))
                objCurrentNa.Name = FormatProperty(NaMo("Name"))
                objCurrentNa.Type = FormatProperty(NaMo("AdapterType"))

                ' The configuration query runs again for every adapter, and its collection and
                ' searcher are disposed at the end of each pass.
                Dim CQuery As New ObjectQuery("SELECT * FROM Win32_NetworkAdapterConfiguration")
                Dim CSearcher As New ManagementObjectSearcher(scope, CQuery)
                Dim CCollection As ManagementObjectCollection = CSearcher.Get
                For Each CMo As ManagementObject In CCollection
                    ' Only configurations with IP enabled and the same MAC address as the current
                    ' adapter count. If several match, the last one's addresses are kept.
                    If CMo("IPEnabled") = True Then
                        If CMo("MACAddress") = objCurrentNa.MacAddress Then
                            Dim Address As Object = CMo("IPAddress")
                            Dim strAddress, newAddress As String
                            ' IPAddress is a string array on IP-enabled configurations. Anything
                            ' else leaves IpAddress unset.
                            If TypeOf Address Is String() Then
                                For Each strAddress In Address
                                    ' The entry found at index 0 starts the list, and later
                                    ' entries are appended with ", ". For example, entries a and b
                                    ' give "a, b".
                                    If Array.IndexOf(Address, strAddress) = 0 Then
                                        newAddress = strAddress
                                    Else
                                        newAddress = newAddress & ", " & strAddress
                                    End If
                                Next
                                objCurrentNa.IpAddress = newAddress
                            End If
                        End If
                    End If
                Next
                CCollection.Dispose()
                CSearcher.Dispose()
                CurrentAsset.Asset_Adapters.Add(objCurrentNa)
            Next
        End Sub

        ''' <summary>
        ''' Records the caption of the first keyboard and the first pointing device, each read in
        ''' its own query.
        ''' </summary>
        Private Sub GetMouseKeyboard(ByVal scope As ManagementScope)
            On Error Resume Next
            Dim KeyQuery As New ObjectQuery("SELECT * FROM Win32_Keyboard")
            Dim KeySearcher As New ManagementObjectSearcher(scope, KeyQuery)
            Dim KeyCollection As ManagementObjectCollection = KeySearcher.Get

            For Each MO As ManagementObject In KeyCollection
                CurrentAsset.Asset_Keyboard = FormatProperty(MO("Caption"))
                Exit For
            Next

            Dim PointDevQuery As New ObjectQuery("SELECT * FROM Win32_PointingDevice")
            Dim PointDevSearcher As New ManagementObjectSearcher(scope, PointDevQuery)
            Dim PointDevCollection As ManagementObjectCollection = PointDevSearcher.Get

            For Each MO As ManagementObject In PointDevCollection
                CurrentAsset.Asset_Mouse = FormatProperty(MO("Caption"))
                Exit For
            Next

            ' These fallbacks also apply when a query failed or returned no instances, because the
            ' field is then still empty.
            If CurrentAsset.Asset_Keyboard = "" Then CurrentAsset.Asset_Keyboard = "Standard or integrated keyboard"
            If CurrentAsset.Asset_Mouse = "" Then CurrentAsset.Asset_Mouse = "Standard pointing device"
        End Sub

        ''' <summary>
        ''' Only the first desktop monitor's name is kept.
        ''' </summary>
        Private Sub GetMonitor(ByVal scope As ManagementScope)
            On Error Resume Next
            Dim Query As New ObjectQuery("SELECT * FROM Win32_DesktopMonitor")
            Dim Searcher As New ManagementObjectSearcher(scope, Query)
            Dim Collection As ManagementObjectCollection = Searcher.Get

            For Each mo As ManagementObject In Collection
                CurrentAsset.Asset_Monitor = FormatProperty(mo("Name"))
                Exit For
            Next
        End Sub

        ''' <summary>
        ''' Only the first sound device's name is kept.
        ''' </summary>
        Private Sub GetSoundDevice(ByVal scope As ManagementScope)
            On Error Resume Next
            Dim Query As New ObjectQuery("SELECT * FROM Win32_SoundDevice")
            Dim Searcher As New ManagementObjectSearcher(scope, Query)
            Dim Collection As ManagementObjectCollection = Searcher.Get

            For Each MO As ManagementObject In Collection
                CurrentAsset.Asset_SoundDevice = FormatProperty(MO("Name"))
                Exit For
            Next
        End Sub

        ''' <summary>
        ''' Rebuilds Asset_InstalledSoftware from Win32_Product, one entry per installed product.
        ''' </summary>
        Private Sub GetInstalledSoftware(ByVal scope As ManagementScope)
            On Error Resume Next
            Dim Query As New ObjectQuery("SELECT * FROM Win32_Product")
            Dim Searcher As New ManagementObjectSearcher(scope, Query)
            Dim Collection As ManagementObjectCollection = Searcher.Get

            CurrentAsset.Asset_InstalledSoftware.Clear()
            For Each MO As ManagementObject In Collection
                ' Entries that come back as Nothing are skipped, so they never reach
                ' FormatProperty or the list.
                If Not MO Is Nothing Then
                    Dim objCurrentSoftware As New AssetSoftware
                    objCurrentSoftware.Name = FormatProperty(MO("Name"))
                    objCurrentSoftware.Description = FormatProperty(MO("Description"))
                    objCurrentSoftware.Vendor = FormatProperty(MO("Vendor"))
                    objCurrentSoftware.Version = FormatProperty(MO("Version"))
                    objCurrentSoftware.FilePath = FormatProperty(MO("InstallLocation"))
                    ' The date is taken from the whole object, because it may come from either of
                    ' two properties.
                    objCurrentSoftware.InstallDate = FormatSoftwareInstallationDate(MO)

                    CurrentAsset.Asset_InstalledSoftware.Add(objCurrentSoftware)
                End If
            Next
        End Sub

#Region "Formatting Procedures"

        ''' <summary>
        ''' Prefers InstallDate2 and falls back to InstallDate. The "= Nothing" tests also treat an
        ''' empty value as missing. If reading InstallDate2 throws, for example when the property
        ''' does not exist on the instance, the inner Catch tries InstallDate instead. The outer
        ''' Catch returns "" if that fallback throws too.
        ''' </summary>
        Public Function FormatSoftwareInstallationDate(ByVal InstalledSoftware As ManagementObject) As String
            Try
                Try
                    If Not InstalledSoftware("InstallDate2") = Nothing Then
                        Return FormatIntervalTime(InstalledSoftware("InstallDate2"))
                    ElseIf Not InstalledSoftware("InstallDate") = Nothing Then
                        Return FormatIntervalTime(InstalledSoftware("InstallDate"))
                    Else
                        Return ""
                    End If
                Catch ex As Exception
                    If Not InstalledSoftware("InstallDate") = Nothing Then
                        Return FormatIntervalTime(InstalledSoftware("InstallDate"))
                    Else
                        Return ""
                    End If
                End Try
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Central null guard used by every collector: Nothing becomes "", and any other value
        ''' becomes its ToString text. An exception from ToString also yields "".
        ''' </summary>
        Public Function FormatProperty(ByVal Value As Object) As String
            Try
                If Value Is Nothing Then Return ""
                Return Value.ToString
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Reads a compact date string by position: year from characters 1 to 4, month 5 to 6, day
        ''' 7 to 8, then hour, minute and second. For example, an eight-character yyyymmdd value has
        ''' no time part, so it becomes "yyyy-mm-dd 00:00:00" before parsing.
        ''' </summary>
        Public Function FormatIntervalTime(ByVal IntervalFormat) As Object
            Try
                Dim IntervalTime As String,
                    YearFormatted As Object = Mid(IntervalFormat, 1, 4),
                    MonthFormatted As Object = Mid(IntervalFormat, 5, 2),
                    DayFormatted As Object = Mid(IntervalFormat, 7, 2),
                    HourFormatted As Object = Mid(IntervalFormat, 9, 2),
                    MinuteFormatted As Object = Mid(IntervalFormat, 11, 2),
                    SecondFormatted As Object = Mid(IntervalFormat, 13, 2)
                ' Mid returns "" past the end of a short input, so missing time parts are padded
                ' to "00". That keeps CDate from seeing an empty time component.
                If HourFormatted = "" Then HourFormatted = "00"
                If MinuteFormatted = "" Then MinuteFormatted = "00"
                If SecondFormatted = "" Then SecondFormatted = "00"

                IntervalTime = YearFormatted & "-" & MonthFormatted & "-" & DayFormatted & " " & HourFormatted & ":" & MinuteFormatted & ":" & SecondFormatted

                Try
                    ' The output follows the current culture's short date format. Text CDate
                    ' cannot parse is returned as the assembled yyyy-mm-dd string, and a failure
                    ' before that returns the input unchanged.
                    Return FormatDateTime(CDate(IntervalTime), DateFormat.ShortDate)
                Catch ex As Exception
                    Return IntervalTime
                End Try
            Catch ex As Exception
                Return IntervalFormat
            End Try
        End Function

        ''' <summary>
        ''' Maps Win32_Processor Architecture codes to names. For example, 9 gives "x64". Codes not
        ''' listed, such as 4, fall out of the Select with no Return, so the function yields
        ''' Nothing.
        ''' </summary>
        Public Function FormatProcessorType(ByVal Value As System.UInt16) As String
            Try
                ' The value's text is compared with each integer Case through VB's implicit
                ' conversion, so "9" matches Case 9.
                Select Case Value.ToString
                    Case 0
                        Return "x86"
                    Case 1
                        Return "MIPS"
                    Case 2
                        Return "Alpha"
                    Case 3
                        Return "Power PC"
                    Case 5
                        Return "ARM"
                    Case 6
                        Return "ia64"
                    Case 9
                        Return "x64"
                    Case 12
                        Return "ARM64"
                End Select
            Catch e As Exception
                Return ""
            End Try
        End Function

#End Region


    End Class

End Namespace
