' Backs up the whole database to an XML file and restores it, with Windows Forms entry points and
' an automatic rotating backup. Backup reads every table named by
' DatabaseManagement.GenerateTableNames into one DataSet and writes it together with its schema.
' Restore reads such a file back and hands the DataSet to Restore_DataSet, which empties each
' table and reinserts its rows through a provider-specific data adapter bound to the connection's
' transaction. Backup_Automatic picks an unused numbered file name, runs Backup, then deletes the
' oldest XML files beyond the configured count. Progress is reported through the shared
' BackupEvent.
Imports FendeTix.DranoTro.Components.Data
Imports System.Data.Odbc
Imports System.IO
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Namespace DranoTro.Components
Public Class BackupManagement
    Inherits DataManagement

    ''' <summary>
    ''' Raised with progress text by Backup, by Restore and by Restore_DataSet for each table; every
    ''' raise in this class passes False for IsError.
    ''' </summary>
    Public Shared Event BackupEvent(ByVal StatusMessage As String, ByVal IsError As Boolean)

#Region "   Backup  "

    ''' <summary>
    ''' Returns True only when the loop finishes over every table of DataSet. A failed DELETE, a
    ''' rejected table name or an unexpected exception rolls back the connection's transaction and
    ''' returns False. A failure in one table's adapter update is only appended to Errors and does
    ''' not stop the loop. Before anything changes, ExistingDataSet receives a fresh read of the
    ''' current tables.
    ''' </summary>
    Public Shared Function Restore_DataSet(ByVal DataSet As DataSet, Optional ByRef ExistingDataSet As DataSet = Nothing) As Boolean
        Dim Errors As String
        Dim ActionID As String = Guid.NewGuid.ToString
        ' The same ActionID is passed to DAL_Close in Finally, so the open and the close are
        ' matched on every exit path.
        Dim Dal As DataAccessLayer = DAL_Open("Restoring data set", ActionID)

        Try
            'backup each table
            'For each table in the DataSet, delete all of the records in the existing database
            Dim DatabaseMgmt As New DatabaseManagement
            Dim TableNames As String() = DatabaseMgmt.GenerateTableNames()

            'now back them up to the new DataSet
            ExistingDataSet = Dal.ExecuteDataSet(TableNames, CommandType.Text, "")

            ' If the snapshot read returns Nothing, the block is skipped and the function falls
            ' through to its default return value, False.
            If (Not ExistingDataSet Is Nothing) Then


                'get the data adapter
                Dim Adapter As IDbDataAdapter = Factories.ProviderFactory.GenerateAdapter(Dal.ConnectionProvider)

                Dim I As Integer
                For I = 0 To DataSet.Tables.Count - 1
                    Try
                        Dim TableName As String = DataSet.Tables(I).TableName
                        Dim Table As DataTable = DataSet.Tables(I)

                        RaiseEvent BackupEvent("Restoring " & TableName & " table...", False)

                        'if it is work_orders_fields_data, the hard way!
                        If (TableName = "work_orders_fields_data") Then

                            ' This table is restored row by row as ObjectBase records marked as
                            ' sub objects, not by the delete-and-insert path below; no DELETE is
                            ' issued for it first.
                            For Each Row As DataRow In Table.Rows
                                Dim ob As ObjectBase = New ObjectBase(Row)
                                ob.ObjectBaseType = TheObjectBaseType.SubObject
                                If (Dal.Data_Record_Create(ob.ObjectTable, ob.ObjectFieldCollection.ConvertToArray(False)) > 0) Then

                                End If
                            Next

                        ElseIf Not Regex.IsMatch(TableName, "^\w+$") Then
                            'refuse table names that are not plain identifiers
                            Dal.ConnectionTransaction.Rollback()
                            ' Table names are concatenated directly into the DELETE and INSERT
                            ' text below, so a name containing anything other than word characters
                            ' aborts the whole restore after a rollback.
                            Return False

                        Else

                            'try to delete from the database
                            If Dal.ExecuteCommand("DELETE FROM " & TableName, CommandType.Text, Nothing) > -1 Then 'check for -1 error code
                                'insert all items in table
                                Dim Query As String = "INSERT INTO " & TableName & " " & Dal.GetFormattedParameterString(Table.Columns)

                                ' The command text is INSERT INTO plus the list built by
                                ' GetFormattedParameterString from Table.Columns; the parameters
                                ' added below are named by GenerateParameterSymbol from the same
                                ' columns, in the same order.
                                Dim Command As IDbCommand = Factories.ProviderFactory.GenerateCommand(Query, CommandType.Text, Nothing, Dal.ConnectionProvider)
                                ' Binding the command to the open connection and its transaction
                                ' puts the inserts inside the transaction that this method's
                                ' Rollback calls undo.
                                Command.Connection = Dal.Connection
                                Command.Transaction = Dal.ConnectionTransaction

                                'add the parameters
                                Dim J As Integer
                                For J = 0 To Table.Columns.Count - 1
                                    Dim ColumnName As String = Table.Columns(J).ColumnName
                                    Dim ColumnType As Type = Table.Columns(J).DataType
                                    Dim TypeCode As TypeCode = Type.GetTypeCode(ColumnType)
                                    ' A column type that GetDatabaseTypeFromTypeCode does not list
                                    ' gets DbType value 0, which is AnsiString.
                                    Dim DataType As System.Data.DbType = GetDatabaseTypeFromTypeCode(TypeCode)
                                    'Create a new parameter
                                    Dim DbDParam As IDbDataParameter = Factories.ProviderFactory.GenerateParameter(Dal.ConnectionProvider)
                                    'assign values e.g.: "@FieldID, TokenField, 0, Decimal, 8, New Guid
                                    DbDParam.ParameterName = Dal.GenerateParameterSymbol(ColumnName)
                                    ' SourceColumn tells the adapter which column of each row
                                    ' supplies this parameter's value when Update runs.
                                    DbDParam.SourceColumn = ColumnName
                                    DbDParam.DbType = DataType

                                    Command.Parameters.Add(DbDParam)
                                Next

                                Adapter.InsertCommand = Command

                                'execute update
                                Try
                                    ' The Update overload that takes a table name is declared on
                                    ' the concrete adapter classes, not on IDbDataAdapter, so the
                                    ' adapter is cast for each provider. For any other provider no
                                    ' rows are inserted and no error is recorded.
                                    Select Case Dal.ConnectionProvider
                                        Case DbProvider.MySql
                                            CType(Adapter, MySql.Data.MySqlClient.MySqlDataAdapter).Update(DataSet, TableName)
                                        Case DbProvider.ODBC
                                            CType(Adapter, OdbcDataAdapter).Update(DataSet, TableName)
                                        Case DbProvider.OLEDB
                                            CType(Adapter, OleDbDataAdapter).Update(DataSet, TableName)
                                        Case DbProvider.SqlServer
                                            CType(Adapter, SqlDataAdapter).Update(DataSet, TableName)
                                    End Select
                                Catch ex As Exception
                                    ' Errors starts as Nothing, and & treats Nothing as an empty
                                    ' string, so the first failure yields only that table's text.
                                    ' Finally stores the collected text in
                                    ' Session.Settings_UpgradeErrors.
                                    Errors &= "TABLE: " & TableName & vbNewLine & ex.Message & " " & ex.Source & " " & ex.StackTrace & vbNewLine & vbNewLine
                                End Try
                            Else
                                ' ExecuteCommand returning -1 is taken as a failed DELETE and
                                ' aborts the restore.
                                Dal.ConnectionTransaction.Rollback()
                                Return False
                            End If

                        End If
                    Catch ex As Exception
                        Dal.ConnectionTransaction.Rollback()
                        Return False
                    End Try

                Next

                Return True
            End If


        Catch ex As Exception
            Dal.ConnectionTransaction.Rollback()
            Return False
        Finally
            DataManagement.DAL_Close(Dal, ActionID)
            DataManagement.Session.Settings_UpgradeErrors = Errors
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when Restore_DataSet succeeds; read and parse errors are swallowed and
    ''' give False. "Restore complete." is raised whether or not the restore worked.
    ''' </summary>
    Public Shared Function Restore(ByVal Path As String) As Boolean
        RaiseEvent BackupEvent("Restoring backup file...", False)

        Dim Result As Boolean = False


        Dim SR As StreamReader
        Try
            SR = New StreamReader(Path)
            Dim Text As String = SR.ReadToEnd

            Dim StrReader As StringReader = Nothing
            Dim SaveString As String
            ' The extension comparison is case-sensitive. .xml text is used as it is, and .dtbx
            ' text first goes through dtFunctions.Encode with the literal second argument. Any
            ' other extension leaves SaveString as Nothing; the StringReader constructor then
            ' throws, and the Catch returns False.
            If New FileInfo(Path).Extension = ".xml" Then
                SaveString = Text
            ElseIf New FileInfo(Path).Extension = ".dtbx" Then
                SaveString = dtFunctions.Encode(Text, "ewvzs422xzxz12345")
            End If

            StrReader = New StringReader(SaveString)
            Dim Ds As New DataSet("DranoTro")
            ' The schema written by Backup with WriteSchema is read back here, so the column types
            ' in Ds follow the backed-up tables.
            Ds.ReadXml(StrReader)
            StrReader.Close()

            ' On success the session and settings are cleared. The error text gathered by
            ' Restore_DataSet is read before the reset and written back after it, so it outlives
            ' the reset.
            If (Restore_DataSet(Ds)) Then
                'completed successfully; close the session and restart it
                Dim Errors As String = Data.DataManagement.Session.Settings_UpgradeErrors

                DataManagement.Session = Nothing
                SettingsManagement.Settings_Clear()

                Data.DataManagement.Session.Settings_UpgradeErrors = Errors

                Result = True
            Else
                Result = False
            End If
        Catch ex As Exception
            Result = False
        Finally
            ' SR may still be Nothing if the StreamReader constructor threw, hence the check
            ' before closing.
            If (SR IsNot Nothing) Then
                SR.Close()
                SR = Nothing
            End If
        End Try


        RaiseEvent BackupEvent("Restore complete.", False)

        Return Result
    End Function

    ''' <summary>
    ''' Returns True once the XML text has been written; a Nothing DataSet or any exception gives
    ''' False. The whole document is built in a StringWriter first, and the target file is opened
    ''' for overwrite only afterwards.
    ''' </summary>
    Public Shared Function Backup(ByVal Path As String) As Boolean
        RaiseEvent BackupEvent("Beginning backup...", False)
        Dim ActionID As String = Guid.NewGuid.ToString
        Dim Dal As DataAccessLayer = DAL_Open("Backing up to " & Path, ActionID)

        Dim Result As Boolean = False
        Dim SW As StreamWriter

        Try
            RaiseEvent BackupEvent("Backing up database...", False)

            Dim TableNames As String() = New DatabaseManagement().GenerateTableNames
            Dim Ds As DataSet = Dal.ExecuteDataSet(TableNames, CommandType.Text, "")

            If (Not Ds Is Nothing) Then
                RaiseEvent BackupEvent("Generating backup file...", False)
                Dim StrWriter As New StringWriter
                ' WriteSchema embeds column definitions so that Restore's ReadXml can rebuild
                ' typed columns.
                Ds.WriteXml(StrWriter, XmlWriteMode.WriteSchema)
                StrWriter.Close()

                SW = New StreamWriter(Path, False)
                SW.Write(StrWriter.ToString())
                Result = True
            Else
                Result = False
            End If
        Catch ex As Exception
            Result = False
        Finally
            DataManagement.DAL_Close(Dal, ActionID)

            If (Not SW Is Nothing) Then
                SW.Close()
                SW = Nothing
            End If
        End Try

        RaiseEvent BackupEvent("Backup complete.", False)

        Return Result
    End Function

    ''' <summary>
    ''' The path chosen in the save dialog goes to frmBackupRestore as CurrentPath with the Backup
    ''' operation; this method does not call Backup itself. Cancelling the dialog just resets the
    ''' cursor.
    ''' </summary>
    Public Shared Sub Backup_WithInterface()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim SaveFileDialog As New Windows.Forms.SaveFileDialog
        With SaveFileDialog
            .Filter = "DranoTro Backup Files|*.xml"
            .Title = "Create Backup"

            Dim Result As Windows.Forms.DialogResult = SaveFileDialog.ShowDialog()
            If (Result = Windows.Forms.DialogResult.OK) Then
                'open wizard
                Dim BackupRestore As New frmBackupRestore
                With BackupRestore
                    .CurrentOperation = frmBackupRestore.BackupRestoreOperation.Backup
                    .CurrentPath = SaveFileDialog.FileName
                    Dim Dr As DialogResult = BackupRestore.ShowDialog()
                    If (Dr = Windows.Forms.DialogResult.OK) Then
                        'everything is completed
                    End If
                End With
            End If
        End With

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True when the restore form closes with OK; every other path reaches End Function and
    ''' returns the default, False. The filter offers both extensions that Restore accepts.
    ''' </summary>
    Public Shared Function Restore_WithInterface() As Boolean
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim SaveFileDialog As New Windows.Forms.OpenFileDialog
        With SaveFileDialog
            .Filter = "DranoTro Backup Files|*.xml|DranoTro DTBX Backup File|*.dtbx"
            .Title = "Restore Backup"

            Dim Result As Windows.Forms.DialogResult = SaveFileDialog.ShowDialog()
            If (Result = Windows.Forms.DialogResult.OK) Then
                'open wizard
                Dim BackupRestore As New frmBackupRestore
                With BackupRestore
                    .CurrentOperation = frmBackupRestore.BackupRestoreOperation.Restore
                    .CurrentPath = SaveFileDialog.FileName
                    Dim Dr As DialogResult = BackupRestore.ShowDialog()
                    If (Dr = Windows.Forms.DialogResult.OK) Then
                        'everything is completed
                        Return True
                    End If
                End With
            End If
        End With
        Windows.Forms.Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Runs unattended. The new file goes into Settings_AutoBackupPath, and pruning and the log
    ''' entry happen only after Backup returns True. Any exception is written to the system log
    ''' rather than thrown.
    ''' </summary>
    Public Shared Sub Backup_Automatic()
        Try

            Dim BackupPath As String = DataManagement.Session.Settings_AutoBackupPath
            Dim Iteration As Integer = 1
            Dim BackupName As String = BackupPath & "\" & GenerateBackupName(BackupPath, Iteration)

            If (Backup(BackupName)) Then
                'completed; remove every other backup file
                GenerateBackupRemoval(BackupPath)

                LogManagement.Log_CreateEntry("Automatic backup created at " & BackupName, "System")
            End If
        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the first iteration number not already used in any .xml file name in Path. Each time a
    ''' name contains _[n]_, Iteration is increased and the scan starts again. For example, with
    ''' Backup_[1]_ and Backup_[2]_ present and a start of 1, it returns a [3] name and leaves the
    ''' caller's Iteration at 3. Only .xml files are checked.
    ''' </summary>
    Private Shared Function GenerateBackupName(ByVal Path As String, ByRef Iteration As Integer) As String
        'SAMPLE: Backup_[iteration]_(YYYY-DD-MM dd-mm-ss).xml
        Dim NewBackupName As String = "Backup_[" & Iteration & "]_(" & FormatDateFileSystem(Now) & ").xml"

        Dim Dir As New DirectoryInfo(Path)

        Dim Files As FileInfo() = Dir.GetFiles("*.xml")

        Dim Fi As FileInfo
        For Each Fi In Files
            Dim Name As String = Fi.Name
            Dim Contains As Integer = (Name.IndexOf("_[" & Iteration & "]_"))
            If (Contains > -1) Then
                'UH OH!
                Iteration += 1
                Return GenerateBackupName(Path, Iteration)
            End If
        Next

        ' This covers an exact clash of the full name. The retry passes Iteration + 1 as a value,
        ' so on this path the caller's variable is not updated.
        If (Not File.Exists(Path & "\" & NewBackupName)) Then
            Return NewBackupName
        Else
            Return GenerateBackupName(Path, Iteration + 1)
        End If

    End Function

    ''' <summary>
    ''' Keeps at most Settings_AutoBackupMaxCount .xml files in Path by deleting those with the
    ''' oldest creation times. Every .xml file in the folder counts, not only automatic backups.
    ''' Errors are swallowed, and a failed delete still lets the next file be tried.
    ''' </summary>
    Private Shared Sub GenerateBackupRemoval(ByVal Path As String)
        Dim Dir As DirectoryInfo
        Dim Files As FileInfo()

        Try

            Dir = New DirectoryInfo(Path)

            Files = Dir.GetFiles("*.xml")

            If (Files.Length > Session.Settings_AutoBackupMaxCount) Then
                'get the oldest (We only care about the ones that are selected)
                Array.Sort(Files, New DateTimeSorter)

                'kill the oldest X files (X = total - selected)
                Dim Overflow As Integer = Files.Length - Session.Settings_AutoBackupMaxCount

                Dim I As Integer
                ' Example: 7 files with a maximum of 5 gives an Overflow of 2, so indices 0 and 1,
                ' the two oldest after sorting, are deleted.
                For I = 0 To Overflow - 1
                    Try
                        Dim Fi As FileInfo = Files(I)
                        If (Not Fi Is Nothing) Then
                            Fi.Delete()
                        End If
                    Catch ex As Exception

                    End Try
                Next

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the current culture's default DateTime text, so the result varies by culture. Slashes
    ''' and colons become hyphens so the text can sit in a file name, while spaces stay. Any
    ''' exception gives an empty string.
    ''' </summary>
    Public Shared Function FormatDateFileSystem(ByVal DateToFormat As DateTime) As String
        Try

            Return (DateToFormat.ToString.Replace("/", "-").Replace(":", "-"))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Maps column type codes to DbType for the restore parameters. Only String, Boolean, DateTime,
    ''' Double, Int32, Int16 and Int64 are mapped. Every other code, such as Decimal, Single, Byte,
    ''' or Object as used by Guid, returns the DbType default, AnsiString.
    ''' </summary>
    Public Shared Function GetDatabaseTypeFromTypeCode(ByVal ColumnTypeCode As TypeCode) As System.Data.DbType
        Dim Result As System.Data.DbType

        Select Case ColumnTypeCode
            Case TypeCode.String
                Result = System.Data.DbType.String
            Case TypeCode.Boolean
                Result = System.Data.DbType.Boolean
            Case TypeCode.DateTime
                Result = System.Data.DbType.DateTime
            Case TypeCode.Double
                Result = System.Data.DbType.Double
            Case TypeCode.Int32
                Result = System.Data.DbType.Int32
            Case TypeCode.Int16
                Result = System.Data.DbType.Int16
            Case TypeCode.Int64
                Result = System.Data.DbType.Int64
        End Select

        Return Result
    End Function

    ''' <summary>
    ''' Orders FileInfo objects by ascending CreationTime, so after Array.Sort the oldest file comes
    ''' first. A non-FileInfo argument makes CType throw.
    ''' </summary>
    Public Class DateTimeSorter
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim File1 As FileInfo = CType(x, FileInfo)
            Dim File2 As FileInfo = CType(y, FileInfo)

            Return DateTime.Compare(File1.CreationTime, File2.CreationTime)
        End Function

    End Class

#End Region

End Class
End Namespace
