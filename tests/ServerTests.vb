Imports System.IO
Imports Xunit

Public Class ServerTests

    ' An old data file as the 2005 server wrote it: one folder holding one work order with a
    ' user-defined field, one user and one department.
    Private Const OldDataFile As String = "<?xml version=""1.0""?>" &
        "<Organization xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" &
        "<Folders><Folders><anyType xsi:type=""Folder""><FolderName>Work Orders</FolderName><Folders /><FolderItems>" &
        "<anyType xsi:type=""WorkOrder""><WoId>7</WoId><WoPath>\Work Orders</WoPath><WoSummary>Printer jam</WoSummary>" &
        "<WoTechnician><anyType xsi:type=""xsd:string"">pat</anyType></WoTechnician><WoUserDefinedInformation>" &
        "<anyType xsi:type=""ArrayOfAnyType""><anyType xsi:type=""xsd:string"">Asset Tag</anyType><anyType xsi:type=""xsd:string"">A-1</anyType></anyType>" &
        "</WoUserDefinedInformation></anyType></FolderItems><FolderType>WorkOrders</FolderType>" &
        "<FolderPath><anyType xsi:type=""xsd:string"">Work Orders</anyType></FolderPath></anyType></Folders></Folders>" &
        "<Users><anyType xsi:type=""User""><User_ID>1</User_ID><User_Name>pat</User_Name><User_Password>pw</User_Password></anyType></Users>" &
        "<Departments><anyType xsi:type=""xsd:string"">IT</anyType></Departments></Organization>"

    ' The upgrade tool converts an old data file into database_upgraded.xml, the backup the server
    ' restores with "migrate"; with no server one folder up it then offers to save the file.
    <Fact>
    Public Sub UpgradeToolConvertsAnOldDataFile()
        Dim Work As String = Path.Combine(Path.GetTempPath(), "dranotro-upgrade-" & Guid.NewGuid.ToString("N"))
        Dim Tool As String = Path.Combine(Work, "Upgrade")
        Directory.CreateDirectory(Tool)
        ' The tests run from bin/tests, beside bin/Upgrade.
        For Each F As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Upgrade"))
            File.Copy(F, Path.Combine(Tool, Path.GetFileName(F)))
        Next
        Dim OldFile As String = Path.Combine(Work, "Collection.dt")
        File.WriteAllText(OldFile, OldDataFile)

        Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Tool, "DranoTro Server.exe") & """ """ & OldFile & """")
        Info.UseShellExecute = False
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim Upgrade As Process = Process.Start(Info)
        Dim Result As New DataSet
        Dim Output As String = Path.Combine(Tool, "database_upgraded.xml")
        Try
            For Attempt As Integer = 1 To 120
                Threading.Thread.Sleep(500)
                If File.Exists(Output) Then
                    Try
                        Result.ReadXml(Output)
                        Exit For
                    Catch ex As Exception
                        Result = New DataSet
                    End Try
                End If
            Next
        Finally
            If Not Upgrade.HasExited Then Upgrade.Kill()
        End Try

        Dim WorkOrder As DataRow = Result.Tables("work_orders").Rows(0)
        Assert.Equal("7", WorkOrder("Identifier"))
        Assert.Equal("Printer jam", WorkOrder("Work_Order_Summary"))
        Assert.Equal("\Work Orders", WorkOrder("Path"))
        Assert.Equal("Asset_Tag", Result.Tables("work_orders_fields_data").Rows(0)("Field_Reference_Name"))
        Assert.Equal("pat", Result.Tables("work_orders_technicians").Rows(0)("Work_Order_Technician"))
        Assert.Equal("pat", Result.Tables("users").Rows(0)("User_Name"))
        Assert.Equal("IT", Result.Tables("departments").Rows(0)("Department"))
        Assert.Equal(1, Result.Tables("settings").Select("Setting = 'Settings_RecentlyUpgraded' AND Data = 'True'").Length)
        Directory.Delete(Work, True)
    End Sub

End Class
