' Handles follow-ups in Collection.FollowUps: allocating an unused numeric ID, appending, listing
' summary data and finding one by ID.
Imports FendeTix.DranoTro.Organization.modOrganization
Namespace DranoTro.Components
Public Class FollowUpManagement
    ''' <summary>
    ''' Starting at 50, each call scans the whole list and recurses with the next number on a hit.
    ''' With IDs 50 and 51 taken, it returns 52.
    ''' </summary>
    Public Shared Function FollowUp_GenerateNewID(Optional ByVal Iteration As Integer = 50) As Integer
        For Each TheFollowUp As FollowUp In Collection.FollowUps
            If TheFollowUp.FollowUp_ID = Iteration Then Return FollowUp_GenerateNewID(Iteration + 1)
        Next
        Return Iteration
    End Function
    Public Shared Function FollowUp_Add(ByVal FollowUp As FollowUp)
        Collection.FollowUps.Add(FollowUp)
    End Function

    Public Shared Function FollowUp_GetCollection() As Object()
        Dim RetVal As New ArrayList
        Try
            For Each FollowUp As FollowUp In Collection.FollowUps
                Try
                    ' An item whose data cannot be generated is skipped, so the result may hold
                    ' fewer entries than the list.
                    RetVal.Add(FollowUp.GenerateCollectionData)
                Catch ex As Exception

                End Try
            Next
            Return RetVal.ToArray
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the first follow-up with a matching ID, or Nothing when none matches.
    ''' </summary>
    Public Shared Function FollowUp_GetDetails(ByVal ID As Integer) As FollowUp
        For Each TheFollowUp As FollowUp In Collection.FollowUps
            Try
                If TheFollowUp.FollowUp_ID = ID Then
                    Return TheFollowUp
                End If
            Catch ex As Exception

            End Try
        Next
    End Function
End Class
End Namespace
