' Maintains the shared equipment list in Collection.Equipment, keyed by name with case ignored.
' Equipment_Get is the lookup the other methods use to find their target or detect a name clash.
' Each successful add, edit or remove calls ChangeNotSaved afterwards. Outcomes come back as
' TheRequestResponse codes, and any exception is reported as Error_Processing_Data.
Imports System.Collections.Generic
Imports FendeTix.DranoTro.Organization.modOrganization
Namespace DranoTro.Components
Public Class EquipmentManagement
    ''' <summary>
    ''' The match ignores case. A Nothing name matches only an item that has no name.
    ''' </summary>
    Public Shared Function Equipment_Get(ByVal Name As String) As Equipment
        Try
            For Each TheEquipment As Equipment In Collection.Equipment
                If String.Compare(TheEquipment.Equipment_Name, Name, True) = 0 Then Return TheEquipment
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function Equipment_Add(ByVal Equipment As Equipment) As TheRequestResponse
        Try
            ' This is checked first because Equipment_Get(Nothing) would match an unnamed item, so
            ' a missing name is treated as bad data rather than as a duplicate.
            If Equipment.Equipment_Name Is Nothing Then Return TheRequestResponse.Error_Processing_Data
            If Equipment_Get(Equipment.Equipment_Name) Is Nothing Then
                Collection.Equipment.Add(Equipment)
                ChangeNotSaved()
                Return TheRequestResponse.[True]
            Else
                Return TheRequestResponse.Object_Already_Exsists
            End If
        Catch ex As Exception
            Return TheRequestResponse.Error_Processing_Data
        End Try
    End Function

    Public Shared Function Equipment_Edit(ByVal OldName As String, ByVal Equipment As Equipment) As TheRequestResponse
        Try
            Dim TheTarget As Equipment = Equipment_Get(OldName)
            If TheTarget IsNot Nothing Then
                ' The new name passes if no item has it, or if it equals the old name apart from
                ' case. Renaming "Drill" to "drill" finds the target itself, so the second test is
                ' what allows it. Or evaluates both sides, so a Nothing new name throws and ends
                ' as Error_Processing_Data.
                If Equipment_Get(Equipment.Equipment_Name) Is Nothing Or Equipment.Equipment_Name.ToLower = OldName.ToLower Then
                    ' Fields are copied onto the stored object instead of replacing it, so its
                    ' place in the list and any references to it stay the same.
                    TheTarget.Equipment_Name = Equipment.Equipment_Name
                    TheTarget.Equipment_Owner = Equipment.Equipment_Owner
                    TheTarget.Equipment_Description = Equipment.Equipment_Description
                    TheTarget.Equipment_Price = Equipment.Equipment_Price
                    TheTarget.Equipment_Vender = Equipment.Equipment_Vender
                    TheTarget.Equipment_Serial = Equipment.Equipment_Serial
                    ChangeNotSaved()
                    Return TheRequestResponse.[True]
                Else
                    Return TheRequestResponse.Object_Already_Exsists
                End If
            Else
                Return TheRequestResponse.Object_Not_Found
            End If
        Catch ex As Exception
            Return TheRequestResponse.Error_Processing_Data
        End Try
    End Function

    Public Shared Function Equipment_Remove(ByVal Name As String) As TheRequestResponse
        Try
            Dim TheTarget As Equipment = Equipment_Get(Name)
            If TheTarget IsNot Nothing Then
                Collection.Equipment.Remove(TheTarget)
                ChangeNotSaved()
                Return TheRequestResponse.[True]
            Else
                Return TheRequestResponse.Object_Not_Found
            End If
        Catch ex As Exception
            Return TheRequestResponse.Error_Processing_Data
        End Try
    End Function

    Public Shared Function Equipment_GetAll() As Object()
        Try
            Dim RetVal As New ArrayList
            For Each TheEQuipment As Equipment In Collection.Equipment
                ' Each item contributes its GenerateCollectionArray result in list order. Nothing
                ' comes back only if an exception occurs.
                RetVal.Add(TheEQuipment.GenerateCollectionArray)
            Next
            Return RetVal.ToArray
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
End Namespace
