' Stands in for the System.Management (WMI) members that 010's AssetAudit calls: WMI cannot be had on
' Linux. The scope answers for this machine alone, from what Linux shows (/proc, /etc/os-release, the
' mounted drives, the network interfaces, the printers and dpkg's package list), and refuses every other
' host as WMI does when a machine cannot be reached: the RPC server is unavailable.
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation

Namespace System.Management

    Public Class ConnectionOptions
        Public Property Username As String
        Public Property Password As String
    End Class

    Public Class ObjectGetOptions
    End Class

    Public Class ManagementPath
        Public Property Path As String
        Public Sub New(ByVal Path As String)
            Me.Path = Path
        End Sub
    End Class

    Public Class ObjectQuery
        Public Property QueryString As String
        Public Sub New(ByVal Query As String)
            QueryString = Query
        End Sub
    End Class

    Public Class ManagementException
        Inherits SystemException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    Public Class ManagementScope
        Public Property Path As ManagementPath
        Public Property Options As ConnectionOptions

        Public Sub New(ByVal Path As ManagementPath, ByVal Options As ConnectionOptions)
            Me.Path = Path
            Me.Options = Options
        End Sub

        ''' <summary>
        ''' "\\host\root\cimv2": only ".", "localhost", this machine's name or one of its addresses
        ''' (127.0.0.0/8 included) connect.
        ''' </summary>
        Public Sub Connect()
            Dim varHost As String = Path.Path.TrimStart("\"c).Split("\"c)(0)
            Dim varAddress As IPAddress = Nothing
            If varHost = "." OrElse String.Equals(varHost, "localhost", StringComparison.OrdinalIgnoreCase) _
                OrElse String.Equals(varHost, Dns.GetHostName, StringComparison.OrdinalIgnoreCase) Then Return
            If IPAddress.TryParse(varHost, varAddress) AndAlso (IPAddress.IsLoopback(varAddress) OrElse LocalMachine.Addresses.Contains(varAddress)) Then Return
            Throw New Runtime.InteropServices.COMException("The RPC server is unavailable. (Exception from HRESULT: 0x800706BA)", &H800706BA)
        End Sub
    End Class

    Public Class ManagementBaseObject
        Friend ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' As in WMI, a property the class does not hold throws "Not found".
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal PropertyName As String) As Object
            Get
                If Not Properties.ContainsKey(PropertyName) Then Throw New ManagementException("Not found")
                Return Properties(PropertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject
    End Class

    Public Class ManagementClass
        Inherits ManagementObject
        Private varScope As ManagementScope
        Private varPath As ManagementPath

        Public Sub New(ByVal Scope As ManagementScope, ByVal Path As ManagementPath, ByVal Options As ObjectGetOptions)
            varScope = Scope
            varPath = Path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            varScope.Connect()
            Return New ManagementObjectCollection(LocalMachine.Instances(varPath.Path))
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Inherits ComponentModel.Component
        Private varScope As ManagementScope
        Private varQuery As ObjectQuery

        Public Sub New(ByVal Scope As ManagementScope, ByVal Query As ObjectQuery)
            varScope = Scope
            varQuery = Query
        End Sub

        ''' <summary>
        ''' Reads the class after FROM; every property of it is returned, whatever the SELECT lists.
        ''' </summary>
        Public Function [Get]() As ManagementObjectCollection
            varScope.Connect()
            Dim varClass As String = Text.RegularExpressions.Regex.Match(varQuery.QueryString, "\bFROM\s+(\w+)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            Return New ManagementObjectCollection(LocalMachine.Instances(varClass))
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements ICollection, IDisposable
        Private varItems As List(Of ManagementObject)

        Friend Sub New(ByVal Items As List(Of ManagementObject))
            varItems = Items
        End Sub

        Public ReadOnly Property Count As Integer Implements ICollection.Count
            Get
                Return varItems.Count
            End Get
        End Property

        Public ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
            Get
                Return Me
            End Get
        End Property

        Public Sub CopyTo(ByVal Array As Array, ByVal Index As Integer) Implements ICollection.CopyTo
            CType(varItems, ICollection).CopyTo(Array, Index)
        End Sub

        Public Function GetEnumerator() As ManagementObjectEnumerator
            Return New ManagementObjectEnumerator(varItems)
        End Function

        Private Function GetEnumerator_Untyped() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Class ManagementObjectEnumerator
            Implements IEnumerator, IDisposable
            Private varItems As List(Of ManagementObject)
            Private varIndex As Integer = -1

            Friend Sub New(ByVal Items As List(Of ManagementObject))
                varItems = Items
            End Sub

            Public ReadOnly Property Current As ManagementBaseObject
                Get
                    Return varItems(varIndex)
                End Get
            End Property

            Private ReadOnly Property Current_Untyped As Object Implements IEnumerator.Current
                Get
                    Return Current
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                varIndex += 1
                Return varIndex < varItems.Count
            End Function

            Public Sub Reset() Implements IEnumerator.Reset
                varIndex = -1
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class
    End Class

End Namespace
