' Declares integer-backed enumerations and serializable value structures that hold system
' inventory records for software, drives, network adapters, operating system version, printers,
' processors and time zone. There are no methods here, only data shapes, so behaviour depends
' entirely on the code that fills and reads them.
#Region "Namespaces"

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.HttpServerUtility
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Windows.Forms

#End Region

#Region "System Information"

#Region " -Delegates- "

#End Region

#Region " -Enums- "

''' <summary>
''' Every member has an explicit value, so casting the Integer 13 yields Assets; inserting a member
''' without keeping these values would change what stored integers mean.
''' </summary>
Public Enum TheCollectionMode As Integer
    WorkOrderStatuses = 0
    WorkOrderCategories = 1
    ProductTypes = 2
    Locations = 3
    Departments = 4
    KnowledgeBaseCategories = 5
    Vendors = 6
    Users = 7
    Companies = 8
    Technicians = 9
    Customers = 10
    Administrators = 11
    Staff = 12
    Assets = 13
End Enum

Public Enum TheSearchMode As Integer
    WorkOrders = 0
    Users = 1
    Companies = 2
    Assets = 3
    KnowledgeBase = 4
    Products = 5
End Enum

''' <summary>
''' Values run 0 through 14 with no gaps, so an Integer in that range always converts to a named
''' member.
''' </summary>
Public Enum TheUserDefinedDataType As Integer
    Text = 0
    List = 1
    Number = 2
    Currency = 3
    DateTime = 4
    KnowledgeBaseLookup = 5
    UserLookup = 6
    AssetLookup = 7
    DepartmentLookup = 8
    LocationLookup = 9
    ProductLookup = 10
    CompanyLookup = 11
    FolderLookup = 12
    Attachment = 13
    Password = 14
End Enum

''' <summary>
''' Successful is 0, which is also the default of an unassigned variable of this type.
''' </summary>
Public Enum WMIConnectionStatus As Integer
    Successful = 0
    Failure_Authentication = 1
    Failure_Unauthorized = 2
    Failure_RpcUnavailable = 3
End Enum

#End Region

#Region " -Structures- "

''' <summary>
''' Serializable lets runtime serializers copy these structures; fields declared with Dim inside a
''' Structure are Public.
''' </summary>
<Serializable()>
Public Structure InstalledSoftware
    Dim Name As String
    Dim Description As String
    Dim Version As String
    Dim FilePath As String
    Dim InstallDate As String
    Dim Vendor As String
End Structure

<Serializable()>
Public Structure LogicalDrive
    Dim name As String
    Dim drivetype As String
    ''' <summary>
    ''' Sizes are kept as String, so comparing or summing them requires parsing first.
    ''' </summary>
    Dim size As String
    Dim freespace As String
    Dim filesystem As String
End Structure

<Serializable()>
Public Structure NetworkAdapter
    Dim Name As String
    Dim IpAddress As String
    Dim MacAddress As String
    Dim Type As String
    Dim Manufacturer As String
End Structure

<Serializable()>
Public Structure OperatingSystemVersion
    ''' <summary>
    ''' UInteger fields cannot hold negative values.
    ''' </summary>
    Dim servicepackmajor As UInteger
    Dim servicepackminor As UInteger
    Dim major As UInteger
    Dim minor As UInteger
    Dim type As UInteger
    Dim build As UInteger
    Dim description As String
End Structure

<Serializable()>
Public Structure Printer
    Dim name As String
    Dim port As String
    ''' <summary>
    ''' Brackets are needed because Default is a Visual Basic keyword.
    ''' </summary>
    Dim [default] As Boolean
End Structure

<Serializable()>
Public Structure Processor
    Dim name As String
    Dim speed As String
    Dim architecture As String
End Structure

<Serializable()>
Public Structure TimezoneInfo
    Dim standardname As String
    ''' <summary>
    ''' Signed Integer, so negative offsets are representable here.
    ''' </summary>
    Dim minoffset As Integer
End Structure
#End Region

#End Region
