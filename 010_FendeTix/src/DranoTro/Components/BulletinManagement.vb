''' <summary>
''' Bulletin Management.
''' </summary>
Namespace DranoTro.Components
''' <summary>
''' Each object-management call here catches any exception and returns an Unknown response instead
''' of throwing. Callers therefore check Response rather than handling errors.
''' </summary>
Public Class BulletinManagement : Inherits Data.DataManagement

#Region " Object Management "
    Public Shared Function Bulletin_Retrieve(ByVal Identifier As Integer) As Response
        Try
            ' Looks a bulletin up by its Identifier field through the generic object layer.
            Return ObjectManagement.Objects_RetrieveObject(New Fields.Field("Identifier", Identifier), TheObjectType.Bulletin)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    Public Shared Function Bulletin_Create(ByVal Bulletin As Bulletin) As Response
        Try
            ' Every new bulletin is filed under the "\Bulletins" path, whatever path the caller
            ' had set.
            Bulletin.Path = "\Bulletins"
            Return ObjectManagement.Objects_Create(Bulletin, TheObjectType.Bulletin)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    Public Shared Function Bulletin_Edit(ByVal Bulletin As Bulletin) As Response
        Try
            ' The save targets the stored bulletin whose Identifier equals the one on the passed
            ' object.
            Return ObjectManagement.Objects_Save(Bulletin, New Fields.Field("Identifier", Bulletin.Identifier), TheObjectType.Bulletin)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    Public Shared Function Bulletin_Delete(ByVal Identifier As Integer) As Response
        Try
            Return ObjectManagement.Objects_Delete(New Fields.Field("Identifier", Identifier), TheObjectType.Bulletin)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    Public Shared Function Bulletin_RetrieveCollectionArray() As Response
        Try
            ' Bulletin_PopulateDraderelListBox reads the rows of this call's ReturnObject2 as
            ' Object arrays.
            Return ObjectManagement.Objects_RetrieveCollectionArray(New String() {}, TheObjectType.Bulletin, Nothing)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function

    ''' <summary>
    ''' Builds the list of bulletins a given user should see. A bulletin qualifies if it names no
    ''' users, names the user case-insensitively, or names the category string for the user's type.
    ''' The result goes in ReturnObject2 with Response True. In web service mode the remote service
    ''' does the filtering.
    ''' </summary>
    Public Shared Function Bulletin_GetAllSpecific(ByVal Username As String) As Response
        Dim TempResponse As New Response(TheRequestResponse.Unknown)
        Dim TempCategory As String

        Try
            Select Case CurrentDataMode
                Case TheDataMode.Database
                    ' User_Retrieve_CaseInSensitive finds the user regardless of casing. If no
                    ' user is found, the code drops to the Return below with the Unknown response.
                    Dim TempUser As User = UserManagement.User_Retrieve_CaseInSensitive(Username).ReturnObject
                    If Not TempUser Is Nothing Then
                        Dim TempArray As New ArrayList
                        ' The category text must match a bulletin username exactly. For example, a
                        ' Customer sees any bulletin targeted at "All Customers".
                        Select Case TempUser.User_Type
                            Case TheUserType.Administrator
                                TempCategory = "All Administrators"
                            Case TheUserType.Customer
                                TempCategory = "All Customers"
                            Case TheUserType.Staff
                                TempCategory = "All Staff Members"
                            Case TheUserType.Technician
                                TempCategory = "All Technicians"
                        End Select
                        For Each Bulletin As Bulletin In ObjectManagement.Objects_RetrieveCollection(TheObjectType.Bulletin, Nothing)
                            'Bulletin
                            Try
                                ' A bulletin with an empty target list is shown to every user.
                                If Bulletin.Bulletin_Usernames.Count = 0 Then TempArray.Add(Bulletin.GenerateContentListItem) : Continue For
                                'Bulletin_Users
                                For Each BulletinUser As BulletinUser In Bulletin.Bulletin_Usernames
                                    ' Exit For adds a bulletin only once, even when both the
                                    ' username and the category match.
                                    If BulletinUser.Username.ToLower = Username.ToLower Or BulletinUser.Username = TempCategory Then
                                        TempArray.Add(Bulletin.GenerateContentListItem)
                                        Exit For
                                    End If
                                Next
                            Catch ex As Exception

                            End Try
                        Next
                        ' Reverses the list, so items come out in the opposite order to the
                        ' collection retrieval.
                        TempArray.Reverse()
                        TempResponse.Response = TheRequestResponse.True
                        TempResponse.ReturnObject2 = TempArray.ToArray
                        Return TempResponse
                    End If
                    Return TempResponse
                Case TheDataMode.WebService
                    TempResponse.ReturnObject2 = WebServicesLayer.Services.Service.Bulletin_GetAllSpecific(Username)
                    ' The remote result counts as success only when it isn't Nothing; otherwise
                    ' the response stays Unknown.
                    If Not TempResponse.ReturnObject2 Is Nothing Then TempResponse.Response = TheRequestResponse.True
                    Return TempResponse
            End Select
        Catch ex As Exception
            Return TempResponse
        End Try
    End Function
#End Region

#Region " Bulletin Presentation "
    Public Class Presentation
        ''' <summary>
        ''' Clears and refills the list box between BeginUpdate and EndUpdate, so the control
        ''' redraws once. If the collection call fails, the box is left empty.
        ''' </summary>
        Public Shared Function Bulletin_PopulateDraderelListBox(ByVal MagnoListBox As MagnoListBox)
            MagnoListBox.BeginUpdate()
            MagnoListBox.Items.Clear()
            Dim Response As Response = BulletinManagement.Bulletin_RetrieveCollectionArray
            If Response.Response = TheRequestResponse.True Then
                If Not Response.ReturnObject2 Is Nothing Then
                    For Each Bulletin() As Object In Response.ReturnObject2
                        Bulletin_AddToListBox(MagnoListBox, Bulletin)
                    Next
                End If
            End If
            MagnoListBox.EndUpdate()
        End Function

        Public Shared Sub Bulletin_AddToListBox(ByVal MagnoListBox As MagnoListBox, ByVal Bulletin() As Object, Optional ByVal Selected As Boolean = False)
            Try
                Dim DraderelListBoxItem As New MagnoListBoxItem
                ' Bulletin_EditToListBox and Bulletin_DeleteToListBox compare the Tag against a
                ' bulletin Identifier to find this item.
                DraderelListBoxItem.Tag = Bulletin(0)
                If Not Bulletin(1) Is Nothing Then
                    ' Element 1 is the target-user text and element 2 the summary. A blank or
                    ' Nothing target list shows "Not Applicable", so the text reads "summary|For:
                    ' Not Applicable".
                    If Bulletin(1).ToString.Trim.Length = 0 Then
                        DraderelListBoxItem.Text = Bulletin(2) & "|For: Not Applicable"
                    Else
                        DraderelListBoxItem.Text = Bulletin(2) & "|For: " & Bulletin(1)
                    End If
                Else
                    DraderelListBoxItem.Text = Bulletin(2) & "|For: Not Applicable"
                End If
                MagnoListBox.Items.Add(DraderelListBoxItem)
                ' A row that throws, such as one with too few elements, is skipped without being
                ' added.
                If Selected Then MagnoListBox.SelectedItem = DraderelListBoxItem
            Catch ex As Exception

            End Try
        End Sub

        Public Shared Sub Bulletin_EditToListBox(ByVal MagnoListBox As MagnoListBox, ByVal Bulletin As Bulletin)
            For Each DraderelListBoxItem As MagnoListBoxItem In MagnoListBox.Items
                ' Every item whose Tag matches gets its text rebuilt in the same "summary|For:
                ' users" form that Bulletin_AddToListBox uses.
                If DraderelListBoxItem.Tag = Bulletin.Identifier Then
                    If Bulletin.Bulletin_Usernames.Count = 0 Then
                        DraderelListBoxItem.Text = Bulletin.Bulletin_Summary & "|For: Not Applicable"
                    Else
                        DraderelListBoxItem.Text = Bulletin.Bulletin_Summary & "|For: " & Bulletin.GenerateUserString(True)
                    End If
                End If
            Next
            MagnoListBox.Refresh()
        End Sub

        Public Shared Sub Bulletin_DeleteToListBox(ByVal MagnoListBox As MagnoListBox, ByVal Identifier As Integer)
            For Each DraderelListBoxItem As MagnoListBoxItem In MagnoListBox.Items
                If DraderelListBoxItem.Tag = Identifier Then
                    ' Only the first matching item is removed. Leaving right after Remove stops
                    ' the loop from continuing over the changed item list.
                    MagnoListBox.Items.Remove(DraderelListBoxItem)
                    MagnoListBox.Refresh()
                    Exit Sub
                End If
            Next
            MagnoListBox.Refresh()
        End Sub
    End Class
#End Region

End Class
End Namespace
