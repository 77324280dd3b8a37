' Writes activity entries to the log table and shows them in a WinForms ListView. Log_CreateEntry
' inserts one row built from the summary, the username and the current time, and on success raises
' the shared OnNewLogEntryCreated event so that listeners can pass those values to
' Presentation.Log_AddToListView. That method marshals onto the form's UI thread when needed
' before InvokeLogUpdate places the row at the top of the list. Log_PopulateLogEntries refills the
' view from every stored entry through the same path.
Option Strict On

Imports System.Windows.Forms

Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Fields


Namespace DranoTro.Components

Public Class LogManagement
    Inherits DataManagement

    Public Shared Event OnNewLogEntryCreated(ByVal Summary As String, ByVal Username As String, ByVal DateTime As Date)

    ''' <summary>
    ''' Returns True only when the insert affects a row. Any exception from opening the connection,
    ''' inserting or closing is swallowed and reported as False, so a logging failure never
    ''' propagates to the caller.
    ''' </summary>
    Public Shared Function Log_CreateEntry(ByVal Summary As String, ByVal Username As String) As Boolean

        Try

            Dim Guid As String = System.Guid.NewGuid.ToString
            Dim DAL As DataAccessLayer = DAL_Open("Creating log entry [" & Summary & "]", Guid)
            Dim Result As Boolean

            Try

                ' This one array is passed both to GetFormattedParameterString and to
                ' GetParametersFromFields, so the column text and the parameter values come from
                ' the same source.
                Dim LogObjectFields() As Fields.Field = { _
                    New Fields.Field("Log_Summary", Summary), _
                    New Fields.Field("Log_Username", Username), _
                    New Fields.Field("Log_DateTime", Now()) _
                }

                Dim RowsEffected As Integer = CInt(DAL.ExecuteCommand_NoErrorLogEntry( _
                        "INSERT INTO " & Objects_GetTableName(TheObjectType.Log) & " " & DAL.GetFormattedParameterString(LogObjectFields), _
                        CommandType.Text, _
                        DAL.GetParametersFromFields(LogObjectFields, "") _
                    ))

                If RowsEffected > 0 Then

                    Result = True

                    ' The event is raised only after a row was written. Its DateTime argument is a
                    ' second Now() reading, so it can differ slightly from the stored
                    ' Log_DateTime.
                    RaiseEvent OnNewLogEntryCreated(Summary, Username, Now())

                Else
                    Result = False
                End If

            Catch ex As Exception
                Result = False
            Finally
                DAL_Close(DAL, Guid)
            End Try

            Return Result

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Shared Function Log_DeleteRemainder() As Boolean

    End Function

    ''' <summary>
    ''' Reports True whenever the delete command completes without an exception, however many rows
    ''' it removed. This differs from the list removal methods, which check the row count.
    ''' </summary>
    Public Shared Function Log_ClearAll() As Boolean

        Try

            Dim Guid As String = System.Guid.NewGuid.ToString
            Dim DAL As DataAccessLayer = DAL_Open("Clearing log", Guid)
            Dim Result As Boolean

            Try

                DAL.ExecuteCommand(
                    "DELETE FROM " & Objects_GetTableName(TheObjectType.Log), CommandType.Text, Nothing)

                Result = True

            Catch ex As Exception
                Result = False
            Finally
                DAL_Close(DAL, Guid)
            End Try

            Return Result

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Class Presentation

        Public Delegate Sub del_InvokeUpdate(ByVal ListView As ListView, ByVal Summary As String, ByVal Username As String, ByVal DateTime As Date)


        ''' <summary>
        ''' Inserts at index 0 so the newest entry appears first. The date is shown through CStr, so
        ''' its format follows the current culture.
        ''' </summary>
        Public Shared Sub InvokeLogUpdate(ByVal ListView As ListView, ByVal Summary As String, ByVal Username As String, ByVal DateTime As Date)

            Dim NewItem As New ListViewItem
            NewItem.Text = Summary
            NewItem.SubItems.Add(Username)
            NewItem.SubItems.Add(CStr(DateTime))

            ListView.Items.Insert(0, NewItem)

            NewItem = Nothing

        End Sub

        ''' <summary>
        ''' The ListView may only be changed on the UI thread. When this is called from another
        ''' thread it runs InvokeLogUpdate synchronously through the owning form's Invoke. A
        ''' ListView that is not yet placed on a form is silently skipped.
        ''' </summary>
        Public Shared Sub Log_AddToListView(ByVal ListView As ListView, ByVal Summary As String, ByVal Username As String, ByVal DateTime As Date)

            If Not ListView.FindForm Is Nothing Then

                If ListView.FindForm.InvokeRequired = True Then
                    Dim af As Form = ListView.FindForm
                    af.Invoke(New del_InvokeUpdate(AddressOf InvokeLogUpdate), New Object() {ListView, Summary, Username, DateTime})
                Else
                    InvokeLogUpdate(ListView, Summary, Username, DateTime)
                End If

            End If

        End Sub

        ''' <summary>
        ''' Each entry is inserted at the top, so the view ends in reverse retrieval order: entries
        ''' retrieved as A, B, C are displayed as C, B, A. Any exception, including a failed CDate
        ''' on a stored value, ends the fill silently.
        ''' </summary>
        Public Shared Sub Log_PopulateLogEntries(ByVal ListView As ListView)

            Try

                Dim LogTable As String = Objects_GetTableName(TheObjectType.Log)
                Dim LogEntries As ObjectBaseCollection = Objects_Retrieve(LogTable, "")

                ' BeginUpdate suppresses repainting while the list is cleared and refilled. The
                ' matching EndUpdate is reached only after the loop completes.
                ListView.BeginUpdate()
                ListView.Items.Clear()

                For Each LogItem As ObjectBase In LogEntries

                    Log_AddToListView( _
                        ListView, _
                        CStr(LogItem.GetFieldByReference("Log_Summary").Field_Value), _
                        CStr(LogItem.GetFieldByReference("Log_Username").Field_Value), _
                        CDate(LogItem.GetFieldByReference("Log_DateTime").Field_Value))

                Next

                ListView.EndUpdate()

            Catch ex As Exception
            End Try

        End Sub

    End Class

End Class

End Namespace
