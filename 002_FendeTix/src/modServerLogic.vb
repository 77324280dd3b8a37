' Declares two enumerations at module level. One numbers ten settings sections with explicit
' values 0 to 9, and the other names three choices: two folder scopes and a cancel.
Imports System.Windows.Forms
Imports System.ServiceProcess
Imports System.Security.Permissions
Imports System.Security.Principal
Imports FendeTix.DraderelServer.DataLayer.TheDataControl
Imports FendeTix.DraderelServer.DataLayer
Imports FendeTix.DraderelServer.ClientLayer
Imports System.Web.Services.Protocols
Imports System.Web.Services
Imports System.Runtime.Serialization.Formatters.Soap
Imports FendeTix.Components
Imports FendeTix.DraderelServer
Imports System.diagnostics
Imports System.Xml.XPath
Imports FendeTix.DraderelServer.ServerLayer

''' <summary>
''' The values are explicit, so they stay fixed if members are reordered. Code that stores or
''' compares the numbers relies on them.
''' </summary>
Public Enum TheCurrentServerSettingsMode
    General = 0
    Identification = 1
    TCPIPConfig = 2
    ClientConfiguration = 3
    Backup = 4
    EmailNotifications = 5
    UserDefinedFields = 6
    Escalation = 7
    Advanced = 8
    DatabaseSettings = 9
End Enum

''' <summary>
''' The values are implicit: FolderOnly is 0, FolderAndSubfolders is 1, Cancel is 2.
''' </summary>
Public Enum TheReturnResult
    FolderOnly
    FolderAndSubfolders
    Cancel
End Enum
