Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.Data
Namespace DranoTro.Components

    ''' <summary>
    ''' Static wrappers over ObjectManagement for company records, all using TheObjectType.Company.
    ''' Every method catches all exceptions and returns TheRequestResponse.Unknown in their place,
    ''' so callers must inspect the Response rather than rely on exceptions.
    ''' </summary>
    Public Class CompanyManagement
        Inherits DataManagement

        ''' <summary>
        ''' Creates an Company Record in the Data Store using the specified Company Info Object.
        ''' </summary>
        ''' <param name="Company">
        ''' Company Object
        ''' </param>
        ''' <returns>
        ''' Response Object (Captured as Integer, represents New Record Identifier in Data Store)
        ''' </returns>
        Public Overloads Shared Function Company_Create(ByVal Company As Company) As Response

            ' Any exception raised while creating the record is returned as
            ' TheRequestResponse.Unknown, and the exception detail is not kept.
            Try
                Return ObjectManagement.Objects_Create(Company, TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function


        ''' <summary>
        ''' Creates an Company Record in the Data Store using the specified Company Info Object.
        ''' </summary>
        ''' <param name="Username">
        ''' Username
        ''' </param>
        ''' <param name="Password">
        ''' Password
        ''' </param>
        ''' <param name="Company">
        ''' Company Object
        ''' </param>
        ''' <returns>
        ''' Response Object (Captured as Integer, represents New Record Identifier in Data Store)
        ''' </returns>
        Public Overloads Shared Function Company_Create(ByVal Username As String, ByVal Password As String, ByVal Company As Company) As Response
            Try
                ' The credentials go to ObjectManagement unchanged, and no check is made here
                ' before the create.
                Return ObjectManagement.Objects_Create(Username, Password, Company, TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function


        ''' <summary>
        ''' Retrieves a Company Info Object from the Data Store Matching the Specified Identifier (Which Relates to the Record ID from the Data Store)
        ''' </summary>
        ''' <param name="Identifier">
        ''' Identifier
        ''' </param>
        ''' <returns>
        ''' Response (Captured as Company Object)
        ''' </returns>
        Public Overloads Shared Function Company_Retrieve(ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_RetrieveObject((New Field("Identifier", Identifier)), TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function


        ''' <summary>
        ''' Retrieves a Company Info Object from the Data Store Matching the Specified Company Name.
        ''' </summary>
        ''' <param name="CompanyName">
        ''' Company Name
        ''' </param>
        ''' <returns>
        ''' Response (Captured as Company Object)
        ''' </returns>
        Public Overloads Shared Function Company_Retrieve(ByVal CompanyName As String) As Response
            ' A String argument binds here, so the value is matched against the Company_Name field
            ' and not against the record identifier. This class has no credentialed lookup by
            ' name.
            Try
                Return ObjectManagement.Objects_RetrieveObject((New Field("Company_Name", CompanyName)), TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function


        ''' <summary>
        ''' Retrieves a Company Info Object from the Data Store Matching the Specified Identifier (Which Relates to the Record ID from the Data Store)
        ''' </summary>
        ''' <param name="Username">
        ''' Username
        ''' </param>
        ''' <param name="Password">
        ''' Password
        ''' </param>
        ''' <param name="Identifier">
        ''' Identifier
        ''' </param>
        ''' <returns>
        ''' Response (Captured as Company Object)
        ''' </returns>
        Public Overloads Shared Function Company_Retrieve(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer) As Response
            ' The credentialed lookup is by identifier only, which pairs with the uncredentialed
            ' Integer overload above.
            Try
                Return ObjectManagement.Objects_RetrieveObject(Username, Password, (New Field("Identifier", Identifier)), TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function


        ''' <summary>
        ''' Deletes an Company Record from the Data Store.
        ''' </summary>
        ''' <param name="Identifier">
        ''' Identifier
        ''' </param>
        ''' <returns>
        ''' Response Object
        ''' </returns>
        Public Overloads Shared Function Company_Delete(ByVal Identifier As Integer) As Response
            ' The delete is keyed only by identifier and has no form that matches by company name.
            Try
                Return ObjectManagement.Objects_Delete((New Field("Identifier", Identifier)), TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function

        ''' <summary>
        ''' Deletes an Company Record from the Data Store
        ''' </summary>
        ''' <param name="Username">
        ''' Username
        ''' </param>
        ''' <param name="Password">
        ''' Password
        ''' </param>
        ''' <param name="Identifier">
        ''' Identifier
        ''' </param>
        ''' <returns>
        ''' Response Object
        ''' </returns>
        Public Overloads Shared Function Company_Delete(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_Delete(Username, Password, (New Field("Identifier", Identifier)), TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Updates an Company Record Matching the specified Identifier (Record ID) with the Specified Company Info Object.
        ''' </summary>
        ''' <param name="Username">
        ''' Username
        ''' </param>
        ''' <param name="Password">
        ''' Password
        ''' </param>
        ''' <param name="Identifier">
        ''' Identifier
        ''' </param>
        ''' <param name="Company">
        ''' Company Object
        ''' </param>
        ''' <returns>
        ''' Response Object
        ''' </returns>
        Public Overloads Shared Function Company_Edit(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer, ByVal Company As Company) As Response
            ' The Identifier argument chooses the record to update and is passed as an Identifier
            ' match field alongside the company object.
            Try
                Return ObjectManagement.Objects_Save(Username, Password, Company, (New Field("Identifier", Identifier)), TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function


        ''' <summary>
        ''' Updates an Company Record Matching the specified Identifier (Record ID) with the Specified Company Info Object
        ''' </summary>
        ''' <param name="Identifier">
        ''' Identifier
        ''' </param>
        ''' <param name="Company">
        ''' Company Object
        ''' </param>
        ''' <returns>
        ''' Response Object
        ''' </returns>
        Public Overloads Shared Function Company_Edit(ByVal Identifier As Integer, ByVal Company As Company) As Response
            ' This is the same update without credentials. As in the credentialed form, the
            ' identifier comes before the company in the argument list.
            Try
                Return ObjectManagement.Objects_Save(Company, (New Field("Identifier", Identifier)), TheObjectType.Company)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function


    End Class


End Namespace
