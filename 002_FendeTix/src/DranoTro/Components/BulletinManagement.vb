' Keeps the shared bulletin list in Collection.Bulletins, offering ID assignment, lookup by ID,
' add, in-place edit, removal and export as arrays. Add and Edit can send notifications when the
' NBN setting is on, using the stored mail settings and the generated users list. Each successful
' change calls ChangeNotSaved. Errors are swallowed and reported as Nothing, 0 or False.
Imports FendeTix.DranoTro.Organization.modOrganization
Namespace DranoTro.Components
Public Class BulletinManagement


#Region "Bulletins -> Users"
    ''' <summary>
    ''' Rescans the whole list from the start with Iteration + 1 on any match, so it returns the
    ''' smallest unused ID from 1 up. For IDs 1, 2 and 4 it returns 3. Recursion depth grows with
    ''' each consecutive used ID.
    ''' </summary>
    Public Shared Function Bulletin_GenerateNewID(Optional ByVal Iteration As Integer = 1) As Integer
        For Each conn As Bulletin In Collection.Bulletins
            Try
                If conn.Bulletin_ID = Iteration Then Return Bulletin_GenerateNewID(Iteration + 1)
            Catch ex As Exception
                Return Bulletin_GenerateNewID(Iteration + 1)
            End Try
        Next
        Return Iteration
    End Function
    ''' <summary>
    ''' Returns the first bulletin with a matching ID, or Nothing when none matches or the scan
    ''' fails.
    ''' </summary>
    Public Shared Function Bulletin_Get(ByVal ID As Integer) As Bulletin
        Try
            For Each Bulletin As Bulletin In Collection.Bulletins
                If Bulletin.Bulletin_ID = ID Then
                    Return Bulletin
                End If
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function Bulletin_Add(ByVal Bulletin As Bulletin) As Integer
        Try
            ' Any ID the caller set is overwritten.
            Bulletin.Bulletin_ID = Bulletin_GenerateNewID()
            Collection.Bulletins.Add(Bulletin)
            If (Collection.Settings_NBN_Enable = True) And (Bulletin.Bulletin_Notify = True) Then Bulletin.SendNotifications(Collection.Settings_OEN_SMTP, Collection.Settings_OEN_Email, Collection.Settings_NBN_Summary, Collection.Settings_NBN_Body, FendeTix.DranoTro.Components.UserManagement.User_GenerateUsersList)
            Call ChangeNotSaved()
            Return Bulletin.Bulletin_ID
        Catch ex As Exception
            ' Nothing in an Integer function yields 0, which can never be a valid ID because
            ' generated IDs start at 1.
            Return Nothing
        End Try
    End Function
    Public Shared Function Bulletin_Edit(ByVal ID As Integer, ByVal Bulletin As Bulletin) As Boolean
        Try
            ' Fields are copied onto the stored object, so existing references see the edit and
            ' the ID stays unchanged.
            Dim ref As Bulletin = Bulletin_Get(ID)
            If Not (ref Is Nothing) Then
                ref.Bulletin_Summary = Bulletin.Bulletin_Summary
                ref.Bulletin_Users = Bulletin.Bulletin_Users
                ref.Bulletin_ExpirationDate = Bulletin.Bulletin_ExpirationDate
                ref.Bulletin_Description = Bulletin.Bulletin_Description
                ref.Bulletin_DatePosted = Bulletin.Bulletin_DatePosted
                If (Collection.Settings_NBN_Enable = True) And Not (ref.Bulletin_Notify = True) And (Bulletin.Bulletin_Notify = True) Then Bulletin.SendNotifications(Collection.Settings_OEN_SMTP, Collection.Settings_OEN_Email, Collection.Settings_NBN_Summary, Collection.Settings_NBN_Body, FendeTix.DranoTro.Components.UserManagement.User_GenerateUsersList)
                ref.Bulletin_Notify = Bulletin.Bulletin_Notify
                Call ChangeNotSaved()
                Return True
            Else : Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Function Bulletin_Remove(ByVal ID As Integer) As Boolean
        Try
            Dim ref As Bulletin = Bulletin_Get(ID)
            If Not (ref Is Nothing) Then
                Collection.Bulletins.Remove(ref)
                Call ChangeNotSaved()
                Return True
            Else : Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Function Bulletin_GetAll() As Object()
        Try
            Dim BulletinArrays As New ArrayList
            For Each bulletin As Bulletin In Collection.Bulletins
                ' A bulletin whose conversion fails is skipped, so the result can be shorter than
                ' the list.
                Try : BulletinArrays.Add(CType(bulletin.GenerateCollectionArray(), Object()))
                Catch ex As Exception : End Try
            Next
            Return BulletinArrays.ToArray
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

End Class
End Namespace
