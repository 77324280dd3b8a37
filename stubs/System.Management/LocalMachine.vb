' Part of the System.Management stand-in: the WMI classes that 010's AssetAudit reads, filled from what
' this Linux machine shows. A class Linux has nothing for (video, sound, monitor, keyboard, mouse) has no
' instances.
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation

Namespace System.Management

    Friend Module LocalMachine

        Friend Function Addresses() As List(Of IPAddress)
            Dim varAddresses As New List(Of IPAddress)
            For Each varInterface As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces
                For Each varAddress As UnicastIPAddressInformation In varInterface.GetIPProperties.UnicastAddresses
                    varAddresses.Add(varAddress.Address)
                Next
            Next
            Return varAddresses
        End Function

        Friend Function Instances(ByVal ClassName As String) As List(Of ManagementObject)
            Dim varList As New List(Of ManagementObject)
            Select Case ClassName.ToLower
                Case "win32_bios"
                    varList.Add(Instance("Version", ReadLine("/sys/class/dmi/id/bios_version")))
                Case "win32_operatingsystem"
                    Dim varMemory As Dictionary(Of String, Long) = MemoryInfo()
                    Dim varRelease() As String = ReadLine("/proc/sys/kernel/osrelease").Split("-"c)
                    varList.Add(Instance("Version", varRelease(0), "CSDVersion", Nothing, "BuildNumber", String.Join("-", varRelease, 1, varRelease.Length - 1),
                        "Name", OsRelease("PRETTY_NAME") & "|/", "Manufacturer", OsRelease("NAME"),
                        "Locale", Globalization.CultureInfo.CurrentCulture.LCID.ToString("X4"), "WindowsDirectory", Nothing,
                        "FreeVirtualMemory", varMemory("MemAvailable") + varMemory("SwapFree"), "TotalVirtualMemorySize", varMemory("MemTotal") + varMemory("SwapTotal"),
                        "FreePhysicalMemory", varMemory("MemAvailable"), "TotalVisibleMemorySize", varMemory("MemTotal"),
                        "SizeStoredInPagingFiles", varMemory("SwapTotal"), "CSName", Environment.MachineName))
                Case "win32_computersystem"
                    Dim varDomain As String = IPGlobalProperties.GetIPGlobalProperties.DomainName
                    If varDomain = "(none)" Then varDomain = Nothing
                    varList.Add(Instance("Manufacturer", ReadLine("/sys/class/dmi/id/sys_vendor"), "Model", ReadLine("/sys/class/dmi/id/product_name"),
                        "SystemType", If(Environment.Is64BitOperatingSystem, "x64-based PC", "X86-based PC"),
                        "Domain", varDomain, "PrimaryOwnerName", Nothing, "PrimaryOwnerContact", Nothing))
                Case "win32_processor"
                    ' One block of /proc/cpuinfo for each logical processor.
                    For Each varBlock As String In File.ReadAllText("/proc/cpuinfo").Split(New String() {vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                        Dim varFields As Dictionary(Of String, String) = Fields(varBlock.Split(ControlChars.Lf), ":"c)
                        If Not varFields.ContainsKey("processor") Then Continue For
                        varList.Add(Instance("Name", Find(varFields, "model name"), "CurrentClockSpeed", CUInt(Val(Find(varFields, "cpu MHz"))),
                            "Architecture", CUShort(If(Environment.Is64BitOperatingSystem, 9, 0))))
                    Next
                Case "win32_logicaldisk"
                    For Each varDrive As DriveInfo In DriveInfo.GetDrives
                        Try
                            If varDrive.IsReady AndAlso varDrive.TotalSize > 0 Then
                                varList.Add(Instance("Name", varDrive.Name, "DriveType", CUInt(varDrive.DriveType), "FileSystem", varDrive.DriveFormat,
                                    "FreeSpace", CULng(varDrive.AvailableFreeSpace), "Size", CULng(varDrive.TotalSize)))
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                Case "win32_printer"
                    Try
                        Dim varDefault As String = New Drawing.Printing.PrinterSettings().PrinterName
                        For Each varPrinter As String In Drawing.Printing.PrinterSettings.InstalledPrinters
                            varList.Add(Instance("Name", varPrinter, "Default", varPrinter = varDefault, "PortName", Nothing))
                        Next
                    Catch ex As Exception
                    End Try
                Case "win32_networkadapter", "win32_networkadapterconfiguration"
                    For Each varInterface As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces
                        Dim varMac As String = String.Join(":", Array.ConvertAll(varInterface.GetPhysicalAddress.GetAddressBytes, Function(b) b.ToString("X2")))
                        If varMac = "" Then varMac = Nothing
                        Dim varAddresses As New List(Of String)
                        For Each varAddress As UnicastIPAddressInformation In varInterface.GetIPProperties.UnicastAddresses
                            varAddresses.Add(varAddress.Address.ToString)
                        Next
                        If ClassName.ToLower = "win32_networkadapter" Then
                            varList.Add(Instance("MACAddress", varMac, "Manufacturer", Nothing, "Name", varInterface.Name, "AdapterType", varInterface.NetworkInterfaceType.ToString))
                        Else
                            varList.Add(Instance("MACAddress", varMac, "IPEnabled", varAddresses.Count > 0 AndAlso varInterface.OperationalStatus <> OperationalStatus.Down,
                                "IPAddress", varAddresses.ToArray))
                        End If
                    Next
                Case "win32_product"
                    ' dpkg's installed packages; InstallDate is when the package's file list was written.
                    For Each varBlock As String In File.ReadAllText("/var/lib/dpkg/status").Split(New String() {vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                        Dim varFields As Dictionary(Of String, String) = Fields(varBlock.Split(ControlChars.Lf), ":"c)
                        If Not Find(varFields, "Status").EndsWith(" installed") Then Continue For
                        Dim varInstalled As String = Nothing
                        For Each varListFile As String In {Find(varFields, "Package"), Find(varFields, "Package") & ":" & Find(varFields, "Architecture")}
                            varListFile = "/var/lib/dpkg/info/" & varListFile & ".list"
                            If File.Exists(varListFile) Then varInstalled = File.GetLastWriteTime(varListFile).ToString("yyyyMMdd")
                        Next
                        varList.Add(Instance("Name", Find(varFields, "Package"), "Description", Find(varFields, "Description"), "Vendor", Find(varFields, "Maintainer"),
                            "Version", Find(varFields, "Version"), "InstallLocation", Nothing, "InstallDate", varInstalled))
                    Next
            End Select
            Return varList
        End Function

        Private Function Instance(ByVal ParamArray NamesAndValues() As Object) As ManagementObject
            Dim varObject As New ManagementObject
            For varIndex As Integer = 0 To NamesAndValues.Length - 1 Step 2
                varObject.Properties(NamesAndValues(varIndex)) = NamesAndValues(varIndex + 1)
            Next
            Return varObject
        End Function

        ''' <summary>
        ''' "Name: value" lines (or "NAME=value") into a table; a continuation line is left out.
        ''' </summary>
        Private Function Fields(ByVal Lines() As String, ByVal Separator As Char) As Dictionary(Of String, String)
            Dim varFields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each varLine As String In Lines
                Dim varAt As Integer = varLine.IndexOf(Separator)
                If varAt > 0 AndAlso Not Char.IsWhiteSpace(varLine(0)) Then varFields(varLine.Substring(0, varAt).Trim) = varLine.Substring(varAt + 1).Trim.Trim(""""c)
            Next
            Return varFields
        End Function

        Private Function Find(ByVal Table As Dictionary(Of String, String), ByVal Name As String) As String
            If Table.ContainsKey(Name) Then Return Table(Name)
            Return ""
        End Function

        Private Function OsRelease(ByVal Name As String) As String
            If Not File.Exists("/etc/os-release") Then Return Nothing
            Return Find(Fields(File.ReadAllLines("/etc/os-release"), "="c), Name)
        End Function

        ''' <summary>
        ''' /proc/meminfo in kilobytes, the unit WMI uses for these figures.
        ''' </summary>
        Private Function MemoryInfo() As Dictionary(Of String, Long)
            Dim varMemory As New Dictionary(Of String, Long) From {{"MemTotal", 0}, {"MemAvailable", 0}, {"SwapTotal", 0}, {"SwapFree", 0}}
            For Each varField As KeyValuePair(Of String, String) In Fields(File.ReadAllLines("/proc/meminfo"), ":"c)
                If varMemory.ContainsKey(varField.Key) Then varMemory(varField.Key) = CLng(Val(varField.Value))
            Next
            Return varMemory
        End Function

        Private Function ReadLine(ByVal Path As String) As String
            If Not File.Exists(Path) Then Return Nothing
            Return File.ReadAllText(Path).Trim
        End Function

    End Module

End Namespace
