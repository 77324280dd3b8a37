' Persists a Session as rows of a settings table, keyed by a Setting name with the value held in a
' Data column. Session_Retrieve reads the whole table into a DataSet and builds a Session from it.
' Session_Save walks the session's fields and passes each storable one to Session_UpdateValue, all
' sharing a single connection that Session_Save opens and closes. Session_UpdateValue performs an
' update-or-insert: it edits the row for the setting when one exists and creates the row
' otherwise.
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Fields

Namespace DranoTro.Components

Public Class SessionManagement
    Inherits DataManagement

    ''' <summary>
    ''' Returns Unknown for a Nothing session or an unexpected error, False if any field failed to
    ''' save, and True only when every attempted field succeeded. A failing field does not stop the
    ''' loop, so later fields are still written.
    ''' </summary>
    Public Shared Function Session_Save(ByVal Session As Session) As TheRequestResponse
        Dim Guid As String = System.Guid.NewGuid.ToString
        Dim DAL As DataAccessLayer = DAL_Open("Saving session", Guid)
        Dim Success As TheRequestResponse = TheRequestResponse.False

        Try

            If Not Session Is Nothing Then

                Dim Failed As Boolean = False

                For Each SFld As Field In Session.ObjectFieldCollection

                    Try

                        ' Fields holding an ObjectBaseCollection, ListCollection or RuleCollection
                        ' are never written. Other fields are saved only when their value does not
                        ' compare equal to Nothing.
                        Dim Condition As Boolean = True

                        If TypeOf (SFld.Field_Value) Is ObjectBaseCollection Then
                            Condition = False
                        End If

                        If TypeOf (SFld.Field_Value) Is ListCollection Then
                            Condition = False
                        End If

                        If TypeOf (SFld.Field_Value) Is RuleCollection Then
                            Condition = False
                        End If

                        If Condition = True Then
                            If Not SFld.Field_Value = Nothing Then
                                If Session_UpdateValue(SFld.Field_ReferenceName, SFld.Field_Value, DAL) <> TheRequestResponse.True Then
                                    Failed = True
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        'error was thrown. changes were not saved
                        Failed = True
                    End Try

                Next

                If Failed Then
                    Success = TheRequestResponse.False
                Else
                    Success = TheRequestResponse.True
                End If

            Else
                Success = TheRequestResponse.Unknown
            End If

        Catch ex As Exception
            Success = TheRequestResponse.Unknown
        Finally
            DAL_Close(DAL, Guid)
        End Try

        Return Success

    End Function

    ''' <summary>
    ''' Uses the caller's connection and leaves it open, so the caller is responsible for closing
    ''' it. Returns True when the edit or insert affects a row, False when it affects none, and
    ''' Unknown on an exception.
    ''' </summary>
    Public Shared Function Session_UpdateValue(ByVal Setting As String, ByVal Value As String, ByVal DAL As DataAccessLayer) As TheRequestResponse

        Dim Success As TheRequestResponse = TheRequestResponse.False

        Try

            Dim QUE As DataQuery
            Dim SQL_VAL As New DataQuery("Data=""" & Value & """")
            QUE = New DataQuery("Setting=""" & Setting & """")
            Dim Query As String = "SELECT * FROM settings WHERE " & QUE.FormattedQueryStatement
            Dim DataReader As IDataReader = DAL.ExecuteDataReader(Query, QUE.Parameters())
            Dim Result As Boolean = False
            If Not DataReader Is Nothing Then

                ' Reading through the rows only detects whether at least one row matches. The
                ' reader is then closed before the edit or insert runs on the same connection.
                Do While DataReader.Read
                    Result = True
                Loop

                DataReader.Close()

            End If

            If Result = True Then

                ' Both fields are rewritten, with Setting set to its existing value. The WHERE
                ' text matches every row that has this setting name.
                If DAL.Data_Record_Edit("settings", _
                        New Field() _
                        { _
                            New Field("Setting", Setting), _
                            New Field("Data", Value) _
                        }, _
                        "Setting=""" & Setting & """") > 0 Then
                    Success = TheRequestResponse.True
                Else
                    Success = TheRequestResponse.False
                End If

            Else

                If DAL.Data_Record_Create("settings", _
                       New Field() _
                       { _
                           New Field("Setting", Setting), _
                           New Field("Data", Value) _
                       }) > 0 Then
                    Success = TheRequestResponse.True
                Else
                    Success = TheRequestResponse.False
                End If

            End If

        Catch ex As Exception
            Success = TheRequestResponse.Unknown
        End Try

        Return Success

    End Function

    ''' <summary>
    ''' Returns Nothing when the connection or the query fails, because errors are swallowed here.
    ''' Callers must check for Nothing rather than catch exceptions.
    ''' </summary>
    Public Shared Function Session_Retrieve() As Session
        Dim Guid As String = System.Guid.NewGuid.ToString
        Dim DAL As DataAccessLayer = DAL_Open("Retrieving session", Guid)
        Dim ASession As Session = Nothing

        Try

            If Not DAL Is Nothing Then

                Dim Set_Session As DataSet = DAL.ExecuteDataSet("SELECT * FROM settings", CommandType.Text, Nothing)

                If Not Set_Session Is Nothing Then
                    ASession = New Session(Set_Session)
                Else
                    ASession = Nothing
                End If

            End If

        Catch ex As Exception

        Finally
            DAL_Close(DAL, Guid)
        End Try

        Return ASession

    End Function

End Class

End Namespace
