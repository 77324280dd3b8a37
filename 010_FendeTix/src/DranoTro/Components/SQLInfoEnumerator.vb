''' <summary>
''' Lists the SQL Server instances that answer on the local network, as "server" or
''' "server\instance"; Nothing when none answer.
''' </summary>
Public Class SQLInfoEnumerator

    Public Function EnumerateSQLServers() As String()
        Dim Servers As New List(Of String)
        For Each Row As DataRow In System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources.Rows
            Dim Name As String = CStr(Row("ServerName"))
            If Not IsDBNull(Row("InstanceName")) AndAlso CStr(Row("InstanceName")) <> "" Then Name &= "\" & CStr(Row("InstanceName"))
            Servers.Add(Name)
        Next
        If Servers.Count = 0 Then Return Nothing
        Return Servers.ToArray
    End Function

End Class
