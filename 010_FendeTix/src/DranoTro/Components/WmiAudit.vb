' Gathers hardware, operating system, printer, network and installed-software details from a
' Windows machine over WMI and holds them in public Asset_ fields, which ConvertToAsset can then
' copy onto an Asset. Retrieve connects a ManagementScope to the host's root\cimv2 namespace and
' turns connection exceptions into a WMIConnectionStatus. Once connected, it runs a fixed sequence
' of private Get routines that query Win32_ classes and write into the shared fields. Those
' routines run under On Error Resume Next, so a failing query or property leaves a field at its
' earlier value instead of ending the audit. Helper functions turn raw WMI values into strings,
' short dates and processor architecture names.
Imports System.Math
Imports System.Management
Imports Microsoft.Win32

Namespace DranoTro.Components

    ''' <summary>
    ''' Represents an audit of a remote computer procured using 
    ''' Windows Management Instrumentation
    ''' </summary>
    Public Class WmiAudit
        ''' <summary>
        ''' Filled from the first Win32_ComputerSystem instance's PrimaryOwnerName and
        ''' PrimaryOwnerContact.
        ''' </summary>
        Public Asset_PrimaryOwner As String
        Public Asset_PrimaryOwnerContactInformation As String

        ''' <summary>
        ''' The computer name comes from Win32_OperatingSystem CSName, and the domain comes from
        ''' Win32_ComputerSystem.
        ''' </summary>
        Public Asset_ComputerName As String
        Public Asset_Domain As String

        ''' <summary>
        ''' Its minoffset and standardname are set together in GetSystemInformation; standardname is
        ''' resolved by GetTimezone from minoffset.
        ''' </summary>
        Public Asset_TimeZone As TimezoneInfo
        Public Asset_Model As String
        Public Asset_Type As String
        Public Asset_Bios As String

        Public Asset_ComputerManufacturer As String
        ''' <summary>
        ''' The memory and page file values hold the unparsed text of the Win32_OperatingSystem
        ''' numbers, or "" when a value is missing.
        ''' </summary>
        Public Asset_PhysicalMemoryTotal, Asset_PhysicalMemoryFree As String
        Public Asset_VirtualMemoryTotal, Asset_VirtualMemoryFree As String
        Public Asset_PageFileSize As String
        ''' <summary>
        ''' Taken from the first Win32_VideoController instance only.
        ''' </summary>
        Public Asset_VideoCardName, Asset_VideoCardMemory, Asset_VideoCardProcessor As String
        Public Asset_Mouse, Asset_Keyboard As String
        ''' <summary>
        ''' These arrays start empty rather than Nothing, so a query that returns no instances
        ''' leaves a zero-length array. Each Get routine grows its array by one element per instance
        ''' with ReDim Preserve.
        ''' </summary>
        Public Asset_LogicalDrives() As LogicalDrive = New LogicalDrive() {}
        Public Asset_Processors() As Processor = New Processor() {}
        Public Asset_Printers() As Printer = New Printer() {}
        Public Asset_OperatingSystemName As String
        Public Asset_OperatingSystemVersion As OperatingSystemVersion
        Public Asset_OperatingSystemManufacturer As String
        Public Asset_OperatingSystemWindowsDirectory As String
        Public Asset_OperatingSystemLocal As String
        Public Asset_Monitor As String
        Public Asset_SoundDevice As String
        Public Asset_Adapters() As NetworkAdapter = New NetworkAdapter() {}
        Public Asset_InstalledSoftware() As InstalledSoftware = New InstalledSoftware() {}
        Public Asset_MapToIP As String
        Public Asset_KeepUpToDate As Boolean = False

        ''' <summary>
        ''' Converts the WmiAudit object to an Asset
        ''' </summary>
        ''' <param name="Asset">An Asset object to fill in.</param>
        ''' <remarks>The same object passed, with content added</remarks>
        Public Function ConvertToAsset( _
            Optional ByRef Asset As Asset = Nothing) As Object
            ' The parameter is ByRef, so a caller that passes a variable holding Nothing gets the
            ' newly created Asset back in that variable.
            If Asset Is Nothing Then Asset = New Asset
            ' The result is the same Asset object that was passed or created, now holding this
            ' audit's values.
            Return LoadContent(Me, Asset)
        End Function

        ''' <summary>
        ''' Copy properties from On Class to Another
        ''' </summary>
        ''' <param name="From">The object to copy from</param>
        ''' <param name="To">The object to copy to</param>
        ''' <returns>Object based on 'To' with content pasted in</returns>
        Public Function LoadContent(ByVal From As Object, ByVal [To] As Object) As Object
            ' Both parameters are Object, so every member access is late bound and both objects
            ' must expose these Asset_ members; a missing member fails at run time. The array
            ' fields are assigned by reference, so afterwards the two objects share the same array
            ' instances. Asset_MapToIP and Asset_KeepUpToDate are not among the members copied.
            [To].Asset_PrimaryOwner = From.Asset_PrimaryOwner
            [To].Asset_PrimaryOwnerContactInformation = From.Asset_PrimaryOwnerContactInformation

            [To].Asset_ComputerName = From.Asset_ComputerName
            [To].Asset_Domain = From.Asset_Domain

            [To].Asset_TimeZone = From.Asset_TimeZone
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
            [To].Asset_OperatingSystemLocal = From.Asset_OperatingSystemLocal
            [To].Asset_SoundDevice = From.Asset_SoundDevice
            [To].Asset_Adapters = From.Asset_Adapters
            [To].Asset_InstalledSoftware = From.Asset_InstalledSoftware

            Return [To]
        End Function


        ''' <summary>
        ''' Retrieves the computer information from the remote system.
        ''' </summary>
        ''' <param name="Hostname">The remote computer's name or IP address</param>
        ''' <returns>A Different Failure Type on Error</returns>
        Function Retrieve(ByVal Hostname As String) As WMIConnectionStatus
            ' Passing Nothing for both credentials makes the connection run under the identity of
            ' the current process.
            Return Retrieve(Hostname, Nothing, Nothing)
        End Function
        ''' <summary>
        ''' Retrieves the computer information from the remote system.
        ''' </summary>
        ''' <param name="Hostname">The remote computer's name or IP address</param>
        ''' <param name="Username">The user to log in as</param>
        ''' <param name="Password">The user's password</param>
        ''' <returns>A Different Failure Type on Error</returns>
        Function Retrieve( _
            ByVal Hostname As String, _
            ByVal Username As String, _
            ByVal Password As String _
        ) As WMIConnectionStatus
            ' WMI rejects explicit credentials on local connections, so they are cleared for the
            ' exact text "localhost". Other spellings of the local machine keep whatever
            ' credentials were given.
            If Hostname = "localhost" Then
                Username = Nothing
                Password = Nothing
            End If

            ' Prepare the credentials to use
            Dim opts As New ConnectionOptions()
            opts.Username = Username
            opts.Password = Password

            ' For example, the Hostname "PC01" gives the path \\PC01\root\cimv2.
            Dim path As New ManagementPath( _
                String.Format("\\{0}\root\cimv2", Hostname))

            Dim scope As New ManagementScope(path, opts)
            Try
                ' Only a failed Connect returns early. Each exception type maps to its own failure
                ' status, and any other exception type propagates to the caller.
                scope.Connect()
            Catch ex As ManagementException
                Return WMIConnectionStatus.Failure_Authentication
            Catch ex As Runtime.InteropServices.COMException
                ' A COMException is the usual result when the host cannot be reached or does not
                ' answer RPC.
                Return WMIConnectionStatus.Failure_RpcUnavailable
            Catch ex As UnauthorizedAccessException
                Return WMIConnectionStatus.Failure_Unauthorized
            End Try


            ' The Get routines swallow their own errors, so Successful is returned once Connect
            ' succeeds, even if some fields stay empty. GetSystemInformation must run before
            ' anything that reads the time zone, because it fills both time zone fields in one
            ' pass.
            GetSystemInformation(scope)
            GetProcessors(scope)
            GetLogicalDrives(scope)
            GetPrinters(scope)
            GetGraphicsInformation(scope)
            GetNetworkAdapters(scope)
            GetMonitor(scope)
            GetSoundDevice(scope)
            GetMouseKeyboard(scope)
            GetInstalledSoftware(scope)

            Return WMIConnectionStatus.Successful
        End Function

        ''' <summary>
        ''' Takes an offset in minutes from UTC and builds the text "+HH:MM" or "-HH:MM". It then
        ''' returns the Std name of the first registry time zone whose Display text contains that
        ''' text. The registry read is the one on the machine running this code, not the audited
        ''' host. An offset of zero skips the search and returns "&lt;unknown&gt;", as does an
        ''' offset with no matching zone.
        ''' </summary>
        Private Function GetTimezone(ByVal offset As Integer) As String
            ' If any step fails, for example a missing key or a missing Display value, execution
            ' carries on at the next statement instead of raising an error to
            ' GetSystemInformation.
            On Error Resume Next

            Dim hours As Integer
            Dim minutes As Integer
            Dim tz As String
            Dim arg As String

            If offset = 0 Then
                tz = "GMT"
            Else
                ' Integer division and Mod split the offset. For example, -330 gives 5 hours and
                ' 30 minutes with sign "-", which formats as "-05:30".
                hours = Abs(offset) \ 60
                minutes = Abs(offset) Mod 60

                If offset < 0 Then arg = "-" Else arg = "+"

                ' The "00" format pads each part to two digits, so an offset of 60 gives "+01:00".
                tz = String.Format("{0}{1:00}:{2:00}", _
                    arg, hours, minutes)

                Dim key As RegistryKey
                key = Registry.LocalMachine.OpenSubKey( _
                    "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Time Zones", _
                    False)

                Dim subkeyname As String
                For Each subkeyname In key.GetSubKeyNames()
                    Dim subkey As RegistryKey
                    Dim display, std As String
                    subkey = key.OpenSubKey(subkeyname)
                    display = subkey.GetValue("Display").ToString()
                    ' Several zones share the same offset, so the first match in the order
                    ' GetSubKeyNames returns them decides the name.
                    If display.IndexOf(tz) >= 0 Then
                        std = subkey.GetValue("Std").ToString()
                        ' Both keys are closed before the early return, because that path skips
                        ' the Close calls after the loop.
                        subkey.Close()
                        key.Close()
                        Return std
                    End If
                    subkey.Close()
                Next
                key.Close()
            End If
            Return "<unknown>"
        End Function

        ''' <summary>
        ''' Gets system information properties from Win32_BIOS, Win32_OperatingSystem, and Win32_ComputerSystem with a blind pass
        ''' </summary>
        Private Sub GetSystemInformation(ByVal scope As ManagementScope)
            ' With Resume Next, a parse that throws skips only that one assignment. For example,
            ' an empty CSDVersion does not stop the fields that come after it.
            On Error Resume Next

            Dim mc As ManagementClass
            Dim instances As ManagementObjectCollection
            Dim instance As ManagementObject

            mc = New ManagementClass(scope, _
                                     New ManagementPath("Win32_BIOS"), _
                                     Nothing)
            instances = mc.GetInstances
            ' Exit For keeps only the first Win32_BIOS instance.
            For Each instance In instances
                Asset_Bios = FormatProperty(instance("Version"))
                Exit For
            Next

            mc = New ManagementClass(scope, _
                                     New ManagementPath("Win32_OperatingSystem"), _
                                     Nothing)
            instances = mc.GetInstances
            For Each instance In instances
                Asset_OperatingSystemVersion.build = UInteger.Parse(FormatProperty(instance("BuildNumber")))
                ' For example, Version "10.0.19045" with an empty CSDVersion and BuildNumber
                ' "19045" gives "10.0.19045  Build 19045", with two spaces.
                Asset_OperatingSystemVersion.description = String.Format("{0} {1} Build {2}", _
                                                                         FormatProperty(instance("Version")), _
                                                                         FormatProperty(instance("CSDVersion")), _
                                                                         FormatProperty(instance("BuildNumber")))
                Asset_OperatingSystemVersion.servicepackmajor = UInteger.Parse(FormatProperty(instance("ServicePackMajorVersion")))
                Asset_OperatingSystemVersion.servicepackminor = UInteger.Parse(FormatProperty(instance("ServicePackMinorVersion")))
                Asset_OperatingSystemVersion.type = UInteger.Parse(instance("OSType").ToString)

                Dim VersionArray As String()
                ' Splitting "10.0.19045" on "." gives major 10 and minor 0. The third part is
                ' already stored as build.
                VersionArray = FormatProperty(instance("Version")).Split(".".ToCharArray)
                Asset_OperatingSystemVersion.major = UInteger.Parse(VersionArray(0))
                Asset_OperatingSystemVersion.minor = UInteger.Parse(VersionArray(1))

                ' The WMI Name value carries extra parts after "|", and only the text before the
                ' first "|" is kept.
                Asset_OperatingSystemName = FormatProperty(instance("Name")).Split("|".ToCharArray)(0)
                Asset_OperatingSystemManufacturer = FormatProperty(instance("Manufacturer"))
                Asset_OperatingSystemLocal = FormatProperty(instance("Locale"))
                Asset_OperatingSystemWindowsDirectory = FormatProperty(instance("WindowsDirectory"))

                Asset_VirtualMemoryFree = FormatProperty(instance("FreeVirtualMemory"))
                Asset_VirtualMemoryTotal = FormatProperty(instance("TotalVirtualMemorySize"))
                Asset_PhysicalMemoryFree = FormatProperty(instance("FreePhysicalMemory"))
                Asset_PhysicalMemoryTotal = FormatProperty(instance("TotalVisibleMemorySize"))
                Asset_PageFileSize = FormatProperty(instance("SizeStoredInPagingFiles"))

                Asset_ComputerName = FormatProperty(instance("CSName"))

                ' CurrentTimeZone is the host's offset from UTC in minutes. GetTimezone resolves
                ' it to a name using the local registry.
                Asset_TimeZone.minoffset = Integer.Parse(FormatProperty(instance("CurrentTimeZone")))
                Asset_TimeZone.standardname = _
                    GetTimezone(Asset_TimeZone.minoffset)

                Exit For
            Next

            mc = New ManagementClass(scope, _
                                     New ManagementPath("Win32_ComputerSystem"), _
                                     Nothing)
            instances = mc.GetInstances
            ' Only the first Win32_ComputerSystem instance is read.
            For Each instance In instances
                Asset_ComputerManufacturer = FormatProperty(instance("Manufacturer"))
                Asset_Model = FormatProperty(instance("Model"))
                Asset_Type = FormatProperty(instance("SystemType"))
                Asset_Domain = FormatProperty(instance("Domain"))

                Asset_PrimaryOwner = FormatProperty(instance("PrimaryOwnerName"))
                Asset_PrimaryOwnerContactInformation = FormatProperty(instance("PrimaryOwnerContact"))
                Exit For
            Next
        End Sub

        ''' <summary>
        ''' Retrieves all of the logical drives on the computer
        ''' </summary>
        Private Sub GetLogicalDrives(ByVal scope As ManagementScope)
            On Error Resume Next

            Dim mos As New _
                  ManagementObjectSearcher(scope, _
                  New ObjectQuery("SELECT * FROM Win32_LogicalDisk"))

            ' Each returned instance appends one element, and looper always equals the number of
            ' elements filled so far.
            Dim moc As ManagementObjectCollection = mos.Get()
            Dim instance As ManagementObject
            Dim looper As Integer = 0
            For Each instance In moc
                ' ReDim Preserve sets the upper bound to looper, which grows the array by one and
                ' keeps the earlier elements.
                ReDim Preserve Asset_LogicalDrives(looper)
                ' The numeric DriveType text is converted to the DriveTypes enum and stored as its
                ' member name. A number with no matching member prints as its digits.
                Asset_LogicalDrives(looper).drivetype = CType(FormatProperty( _
                                                    instance("DriveType")), DriveTypes).ToString
                Asset_LogicalDrives(looper).filesystem = FormatProperty( _
                                                    instance("FileSystem"))
                ' Free space and size stay as the raw byte-count text, and drives without media
                ' give "".
                Asset_LogicalDrives(looper).freespace = FormatProperty( _
                                                    instance("FreeSpace"))
                Asset_LogicalDrives(looper).size = FormatProperty( _
                                                    instance("Size"))
                Asset_LogicalDrives(looper).name = FormatProperty( _
                                                    instance("Name"))
                looper += 1
            Next instance
        End Sub

        ''' <summary>
        ''' Gets all of the processors on the computer
        ''' </summary>
        Private Sub GetProcessors(ByVal scope As ManagementScope)
            On Error Resume Next

            ' Only the three properties that are read below are requested.
            Dim mos As New _
                 ManagementObjectSearcher(scope, _
                 New ObjectQuery("Select Name, CurrentClockSpeed, Architecture from Win32_Processor"))

            Dim moc As ManagementObjectCollection = mos.Get()
            Dim instance As ManagementObject
            Dim looper As Integer = 0

            For Each instance In moc
                ReDim Preserve Asset_Processors(looper)
                Asset_Processors(looper).name = FormatProperty( _
                                                    instance("Name")).Trim
                ' FormatProcessorType returns Nothing for codes outside its list, and
                ' FormatProperty turns that into "".
                Asset_Processors(looper).architecture = FormatProperty( _
                                                    FormatProcessorType(CType(instance("Architecture"), UInt16)))
                ' CurrentClockSpeed is the current clock rate in megahertz, kept as text.
                Asset_Processors(looper).speed = FormatProperty( _
                                                    instance("CurrentClockSpeed"))
                looper += 1
            Next instance
        End Sub

        ''' <summary>
        ''' Gets all of the printers
        ''' </summary>
        Private Sub GetPrinters(ByVal scope As ManagementScope)
            On Error Resume Next

            Dim mos As New _
                 ManagementObjectSearcher(scope, _
                 New ObjectQuery("SELECT * FROM Win32_Printer"))

            Dim moc As ManagementObjectCollection = mos.Get()
            Dim instance As ManagementObject
            Dim looper As Integer = 0
            For Each instance In moc
                ReDim Preserve Asset_Printers(looper)
                ' CBool parses the text "True" or "False". Any text it cannot convert throws, and
                ' Resume Next then leaves the default value in place.
                Asset_Printers(looper).default = CBool(FormatProperty( _
                                                            instance("Default")))
                Asset_Printers(looper).name = FormatProperty( _
                                                            instance("Name"))
                Asset_Printers(looper).port = FormatProperty( _
                                                            instance("PortName"))
                looper += 1
            Next instance
        End Sub
        ''' <summary>
        ''' Gets the graphics information for the computer
        ''' </summary>
        Private Sub GetGraphicsInformation(ByVal scope As ManagementScope)
            On Error Resume Next


            Dim mos As New _
                 ManagementObjectSearcher(scope, _
                 New ObjectQuery("SELECT * FROM Win32_VideoController"))
            Dim moc As ManagementObjectCollection = mos.Get()
            Dim instance As ManagementObject
            ' Only the first video controller is recorded, even on machines that have several.
            For Each instance In moc
                Asset_VideoCardName = FormatProperty(instance("Name"))
                Asset_VideoCardMemory = FormatProperty(instance("AdapterRAM"))
                Asset_VideoCardProcessor = FormatProperty(instance("VideoProcessor"))
                Exit For
            Next
        End Sub

        ''' <summary>
        ''' Gets the network adapters installed in the subject computer
        ''' </summary>
        Private Sub GetNetworkAdapters(ByVal scope As ManagementScope)
            On Error Resume Next

            Dim mos As New _
                 ManagementObjectSearcher(scope, _
                 New ObjectQuery("SELECT * FROM Win32_NetworkAdapter"))

            Dim moc As ManagementObjectCollection = mos.Get()
            Dim instance As ManagementObject
            Dim looper As Integer = 0
            ' Every Win32_NetworkAdapter row is included, virtual adapters among them. Adapters
            ' without a MAC address get "".
            For Each instance In moc
                ReDim Preserve Asset_Adapters(looper)
                Asset_Adapters(looper).MacAddress = FormatProperty( _
                                                        instance("MACAddress"))
                Asset_Adapters(looper).Manufacturer = FormatProperty( _
                                                        instance("Manufacturer"))
                Asset_Adapters(looper).Name = FormatProperty( _
                                                        instance("Name"))
                Asset_Adapters(looper).Type = FormatProperty( _
                                                        instance("AdapterType"))
                looper += 1
            Next instance
        End Sub

        ''' <summary>
        ''' Gets the mouse and keyboard information
        ''' </summary>
        Private Sub GetMouseKeyboard(ByVal scope As ManagementScope)
            On Error Resume Next

            Dim mos As New _
                 ManagementObjectSearcher(scope, _
                 New ObjectQuery("SELECT * FROM Win32_Keyboard"))

            Dim moc As ManagementObjectCollection = mos.Get()
            Dim instance As ManagementObject
            ' Only the first keyboard's Caption is kept. The mouse loop below does the same for
            ' pointing devices.
            For Each instance In moc
                Asset_Keyboard = FormatProperty( _
                    instance("Caption"))
                Exit For
            Next instance

            mos = New ManagementObjectSearcher(scope, _
                    New ObjectQuery("SELECT * FROM Win32_PointingDevice"))
            moc = mos.Get()
            For Each instance In moc
                Asset_Mouse = FormatProperty( _
                    instance("Caption"))
                Exit For
            Next instance

            ' In VB, Nothing = "" is True, so these fallbacks apply both when no device was found
            ' and when its Caption was empty.
            If Asset_Keyboard = "" Then Asset_Keyboard = "Standard or integrated keyboard"
            If Asset_Mouse = "" Then Asset_Mouse = "Standard pointing device"
        End Sub

        ''' <summary>
        ''' Gets the monitor information from the computer
        ''' </summary>
        Private Sub GetMonitor(ByVal scope As ManagementScope)
            On Error Resume Next

            Dim mos As New _
                 ManagementObjectSearcher(scope, _
                 New ObjectQuery("SELECT * FROM Win32_DesktopMonitor"))

            Dim moc As ManagementObjectCollection = mos.Get()
            Dim instance As ManagementObject

            ' Only the first Win32_DesktopMonitor instance is used, and the field keeps its
            ' earlier value when none are returned.
            For Each instance In moc
                Asset_Monitor = FormatProperty( _
                    instance("Name"))
                Exit For
            Next instance
        End Sub

        ''' <summary>
        ''' Gets the sound information from the computer
        ''' </summary>
        Private Sub GetSoundDevice(ByVal scope As ManagementScope)
            On Error Resume Next

            Dim mos As New _
                 ManagementObjectSearcher(scope, _
                 New ObjectQuery("SELECT * FROM Win32_SoundDevice"))

            Dim moc As ManagementObjectCollection = mos.Get()
            Dim instance As ManagementObject

            ' Only the first sound device's Name is recorded.
            For Each instance In moc
                Asset_SoundDevice = FormatProperty( _
                    instance("Name"))
                Exit For
            Next instance
        End Sub

        ''' <summary>
        ''' Gets all of the installed software on the computer, including installation
        ''' dates (with fallback)
        ''' </summary>
        Private Sub GetInstalledSoftware(ByVal scope As ManagementScope)
            On Error Resume Next

            ' Win32_Product lists only software installed through Windows Installer.
            Dim mos As New _
                 ManagementObjectSearcher(scope, _
                 New ObjectQuery("SELECT * FROM Win32_Product"))

            Dim moc As ManagementObjectCollection = mos.Get()
            Dim looper As Integer = 0
            Dim instance As ManagementObject
            For Each instance In moc
                ReDim Preserve Asset_InstalledSoftware(looper)
                Asset_InstalledSoftware(looper).Name = FormatProperty( _
                    instance("Name"))
                Asset_InstalledSoftware(looper).Description = FormatProperty( _
                    instance("Description"))
                Asset_InstalledSoftware(looper).Vendor = FormatProperty( _
                    instance("Vendor"))
                Asset_InstalledSoftware(looper).Version = FormatProperty( _
                    instance("Version"))
                Asset_InstalledSoftware(looper).FilePath = FormatProperty( _
                    instance("InstallLocation"))
                ' The element at looper already exists at this point, so GetInstallationDate can
                ' write into that same index.
                GetInstallationDate(looper, instance)
                looper += 1
            Next instance
        End Sub

        ''' <summary>
        ''' Prefers InstallDate2 and falls back to InstallDate, or to "" when neither is set. If
        ''' reading InstallDate2 throws, for example when the class lacks that property, the inner
        ''' Catch retries with InstallDate alone. The outer Try swallows a failure of that retry
        ''' too, which leaves InstallDate as it was.
        ''' </summary>
        Private Sub GetInstallationDate(ByVal Iteration As Integer, _
                ByVal InstalledSoftware As ManagementObject)
            Try
                Try
                    ' This late-bound comparison treats a null property value as equal to Nothing,
                    ' so only a set date reaches FormatIntervalTime.
                    If Not InstalledSoftware("InstallDate2") = Nothing Then
                        Asset_InstalledSoftware(Iteration). _
                            InstallDate = CType( _
                                    FormatIntervalTime(InstalledSoftware("InstallDate2")), _
                                    String)
                    ElseIf Not InstalledSoftware("InstallDate") = Nothing Then
                        Asset_InstalledSoftware(Iteration). _
                            InstallDate = CType( _
                                    FormatIntervalTime(InstalledSoftware("InstallDate")), _
                                    String)
                    Else
                        Asset_InstalledSoftware(Iteration). _
                        InstallDate = ""
                    End If
                Catch ex As Exception
                    If Not InstalledSoftware("InstallDate") = Nothing Then
                        Asset_InstalledSoftware(Iteration). _
                            InstallDate = CType( _
                                    FormatIntervalTime(InstalledSoftware("InstallDate")), _
                                    String)
                    Else
                        Asset_InstalledSoftware(Iteration). _
                        InstallDate = ""
                    End If
                End Try

            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Turns any WMI value into text. Nothing becomes "", and a ToString that throws also gives
        ''' "" rather than an exception.
        ''' </summary>
        Function FormatProperty(ByVal Value As Object) As String
            Try
                If Value Is Nothing Then Return ""
                Return Value.ToString()
            Catch ex As Exception
                'Value.ToString() caused exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Cuts a WMI date string by fixed positions: characters 1-4, 5-6 and 7-8 form the date,
        ''' and characters 9-10, 11-12 and 13-14 form the time. It parses the rebuilt text and
        ''' returns it as a short date in the current culture. For example, "20230415" gives
        ''' "2023-04-15 00:00:00", which then formats as the local short form of 15 April 2023.
        ''' </summary>
        Function FormatIntervalTime(ByVal IntervalFormat As Object) As Object
            Try
                ' Mid returns "" for positions past the end of the string, which is why a
                ' date-only value leaves the time parts empty.
                Dim KeepFromField As Object = Mid(CType(IntervalFormat, _
                           String), 1, 4)
                Dim KeepToField As Object = Mid(CType(IntervalFormat, _
                           String), 5, 2)
                Dim KeepFromDay As Object = Mid(CType(IntervalFormat, _
                           String), 7, 2)
                Dim KeepToDay As Object = Mid(CType(IntervalFormat, _
                           String), 9, 2)
                Dim Hourfield As Object = Mid(CType(IntervalFormat, _
                           String), 11, 2)
                Dim MinuteField As Object = Mid(CType(IntervalFormat, _
                           String), 13, 2)

                ' The missing time parts default to "00" so that the rebuilt text still parses as
                ' a date.
                If KeepToDay = "" Then
                    KeepToDay = "00"
                End If
                If Hourfield = "" Then
                    Hourfield = "00"
                End If
                If MinuteField = "" Then
                    MinuteField = "00"
                End If

                Dim Output As String = _
                           KeepFromField & "-" & KeepToField & "-" & KeepFromDay & " " & KeepToDay & ":" & Hourfield & ":" & MinuteField

                Try
                    ' If the rebuilt text does not parse as a Date, it is returned unformatted. If
                    ' the input cannot be cast to String at all, the outer Catch returns the input
                    ' unchanged.
                    Return FormatDateTime(CType(Output, Date), DateFormat.ShortDate)
                Catch ex As Exception
                    Return Output
                End Try
            Catch ex As Exception
                Return IntervalFormat
            End Try
        End Function

        ''' <summary>
        ''' Maps the Win32_Processor Architecture code to a name by comparing its decimal text.
        ''' Codes not listed here, such as 9, reach the end of the function and yield Nothing.
        ''' </summary>
        Function FormatProcessorType(ByVal Value As UShort) As String
            Try
                Select Case Value.ToString
                    Case "0"
                        Return "x86"
                    Case "1"
                        Return "MIPS"
                    Case "2"
                        Return "Alpha"
                    Case "3"
                        Return "Power PC"
                    Case "6"
                        Return "ia64"
                End Select
            Catch ex As Exception
                Return ""
            End Try
        End Function

    End Class

End Namespace
