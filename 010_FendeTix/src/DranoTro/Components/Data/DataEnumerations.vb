Option Compare Binary
Option Explicit On

Namespace DranoTro.Components.Data

    ''' <summary>
    ''' The ADO.NET provider family that ProviderFactory hands out.
    ''' </summary>
    Public Enum DbProvider
        OLEDB
        ODBC
        SqlServer
        MySql
        SQLitePlatform
    End Enum

    ''' <summary>
    ''' The kind of database server that holds the data.
    ''' </summary>
    Public Enum DbType
        Access
        SqlServer
        MySql
        Other
    End Enum

End Namespace
