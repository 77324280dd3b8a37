Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Configurations
Imports FendeTix.DranoTro.Components.Users

Namespace DranoTro.Components

    ''' <summary>
    ''' Static wrappers over ObjectManagement for asset records. Every call passes
    ''' TheObjectType.Asset, so the shared helpers act on the asset store. No method here lets an
    ''' exception escape: any failure comes back as a Response, so callers must check the response
    ''' code rather than catch.
    ''' </summary>
    Public Class AssetManagement
        Inherits DataManagement

        ''' <summary>
        ''' Creates an Asset Record in the Data Store using the specified Asset Info Object.
        ''' </summary>
        ''' <param name="Asset">
        ''' Asset Object
        ''' </param>
        ''' <returns>
        ''' Response Object (Captured as Integer, represents New Record Identifier in Data Store)
        ''' </returns>
        Public Overloads Shared Function Asset_Create(ByVal Asset As Asset) As Response
            ' Any exception thrown during the create is returned as TheRequestResponse.Unknown,
            ' and the exception itself is discarded.
            Try
                Return ObjectManagement.Objects_Create(Asset, TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Creates an Asset Record in the Data Store using the specified Asset Info Object.
        ''' </summary>
        ''' <param name="Username">
        ''' Username
        ''' </param>
        ''' <param name="Password">
        ''' Password
        ''' </param>
        ''' <param name="Asset">
        ''' Asset Object
        ''' </param>
        ''' <returns>
        ''' Response Object (Captured as Integer, represents New Record Identifier in Data Store)
        ''' </returns>
        Public Overloads Shared Function Asset_Create(ByVal Username As String, ByVal Password As String, ByVal Asset As Asset) As Response
            ' Username and Password go to ObjectManagement unchanged, and this method does no
            ' checking of its own.
            Try
                Return ObjectManagement.Objects_Create(Username, Password, Asset, TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Retrieves an Asset Object from the Data Store Matching the Specified Identifier (Which relates to the Record ID from the Data Store)
        ''' </summary>
        ''' <param name="Identifier">
        ''' Identifier
        ''' </param>
        ''' <returns>
        ''' Response (Captured as Asset Object)
        ''' </returns>
        Public Overloads Shared Function Asset_Retrieve(ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_RetrieveObject((New Field("Identifier", Identifier)), TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Retrieves an Asset Object from the Data Store Matching the Specified Hostname
        ''' </summary>
        Public Overloads Shared Function Asset_Retrieve(ByVal Hostname As String) As Response
            ' A String argument binds to this overload, so the value is matched against the
            ' Asset_Host field and never against the record identifier. Pass an Integer to look up
            ' by identifier.
            Try
                Return ObjectManagement.Objects_RetrieveObject((New Field("Asset_Host", Hostname)), TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Retrieves a Asset Info Object from the Data Store Matching the Specified Identifier (Which relates to the Record ID from the Data Store)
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
        ''' Response (Captured as Asset Object)
        ''' </returns>
        Public Overloads Shared Function Asset_Retrieve(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_RetrieveObject(Username, Password, (New Field("Identifier", Identifier)), TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Matches on the Map field, and only this credentialed form looks up by Map. With two
        ''' String credentials, a String third argument lands here and an Integer lands on the
        ''' identifier overload.
        ''' </summary>
        Public Overloads Shared Function Asset_Retrieve(ByVal Username As String, ByVal Password As String, ByVal Map As String) As Response
            Try
                Return ObjectManagement.Objects_RetrieveObject(Username, Password, (New Field("Map", Map)), TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Edits a Asset Info Record and Submits the Edited Record to the Data Store for Update
        ''' </summary>
        ''' <param name="Identifier">
        ''' Record Identifier
        ''' </param>
        ''' <param name="Asset">
        ''' Asset Object
        ''' </param>
        ''' <returns>
        ''' Response
        ''' </returns>
        Public Overloads Shared Function Asset_Edit(ByVal Identifier As Integer, ByVal Asset As Asset) As Response
            ' The record to update is chosen by the Identifier argument, which is sent as a match
            ' field alongside the asset object.
            Try
                Return ObjectManagement.Objects_Save(Asset, (New Field("Identifier", Identifier)), TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        ''' <summary>
        ''' Edits a Asset Info Record and Submits the Edited Record to the Data Store for Update
        ''' </summary>
        ''' <param name="Username">
        ''' Username
        ''' </param>
        ''' <param name="Password">
        ''' Password
        ''' </param>
        ''' <param name="Identifier">
        ''' Record Identifier
        ''' </param>
        ''' <param name="Asset">
        ''' Asset Object
        ''' </param>
        ''' <returns>
        ''' Response
        ''' </returns>
        Public Overloads Shared Function Asset_Edit(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer, ByVal Asset As Asset) As Response
            Try
                Return ObjectManagement.Objects_Save(Username, Password, Asset, (New Field("Identifier", Identifier)), TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try

        End Function


        ''' <summary>
        ''' Deletes a Asset Info Record from the Data Store using the Specified Identifier (Which Relates to the Record ID in the Datastore).
        ''' </summary>
        Public Overloads Shared Function Asset_Delete(ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_Delete((New Field("Identifier", Identifier)), TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Deletes a Asset Info Record from the Data Store using the Specified Identifier (Which Relates to the Record ID in the Datastore).
        ''' </summary>
        Public Overloads Shared Function Asset_Delete(ByVal Username As String, ByVal Password As String, ByVal Identifier As Integer) As Response
            Try
                Return ObjectManagement.Objects_Delete(Username, Password, (New Field("Identifier", Identifier)), TheObjectType.Asset)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Runs the plugin's SpecialMethod1 against the host and hands the resulting asset back in
        ''' the Response. Nothing is written to the data store here, so a caller that wants a record
        ''' must pass the result to Asset_Create.
        ''' </summary>
        Public Overloads Shared Function Asset_Audit(ByVal Host As String, ByVal Username As String, ByVal Password As String, ByVal AuditPlugin As Plugin) As Response
            Try
                ' This reads as (AuditPlugin Is Nothing) = False, meaning a plugin was supplied.
                If AuditPlugin Is Nothing = False Then
                    ' CType throws if SpecialMethod1 returns something other than an Asset, and
                    ' the Catch below turns that into the same failure code.
                    Dim AuditResult As Asset = CType(AuditPlugin.SpecialMethod1(New Object() {Host, Username, Password}), Asset)
                    If AuditResult Is Nothing = False Then
                        ' On success the audited Asset is carried as the payload of the response.
                        Return New Response(TheRequestResponse.True, 0, Nothing, AuditResult)
                    Else
                        Return New Response(TheRequestResponse.WmiAudit_Failure_RpcUnavailable)
                    End If
                End If
                ' A missing plugin, a Nothing result from the plugin and any exception all return
                ' WmiAudit_Failure_RpcUnavailable. That code alone does not show which of these
                ' happened.
                Return New Response(TheRequestResponse.WmiAudit_Failure_RpcUnavailable)
            Catch ex As Exception
                Return New Response(TheRequestResponse.WmiAudit_Failure_RpcUnavailable)
            End Try
        End Function


    End Class

End Namespace
