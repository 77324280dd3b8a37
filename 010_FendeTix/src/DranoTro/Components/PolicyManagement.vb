Namespace DranoTro.Components
''' <summary>
''' User security policy data management. This allows for support for both
''' DataMode modes (Database or WebService)
''' 
''' If you use this component, you can add the line
''' Imports FendeTix.DranoTro.Components.PolicyManagement
''' to your file to avoid referencing this component by name everytime
''' 
''' </summary>
Public Class PolicyManagement
    Inherits Data.DataManagement

    ''' <summary>
    ''' Retrieves a policy from the database based on its name
    ''' </summary>
    Public Shared Function Policy_Retrieve(ByVal PolicyName As String) As UserSecurityPolicy
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Policy_Retrieve(PolicyName)
            Case TheDataMode.WebService
                Return WebServiceAccess.Policy_Retrieve(PolicyName)
        End Select
    End Function

    ''' <summary>
    ''' Retrieves all policies from the database
    ''' </summary>
    Public Shared Function Policy_RetrieveAllPolicies() As ArrayList
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Policy_RetrieveAllPolicies
            Case TheDataMode.WebService
                Return WebServiceAccess.Policy_RetrieveAllPolicies()
        End Select
    End Function

    ''' <summary>
    ''' Removes a policy from the database
    ''' </summary>
    Public Shared Function Policy_Remove(ByVal PolicyName As String) As Boolean
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Policy_Remove(PolicyName)
            Case TheDataMode.WebService
                Return WebServiceAccess.Policy_Remove(PolicyName)
        End Select
    End Function

    ''' <summary>
    ''' Adds a new policy 
    ''' </summary>
    Public Shared Function Policy_Add(ByVal Policy As UserSecurityPolicy) As Boolean
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Policy_Add(Policy)
            Case TheDataMode.WebService
                Return WebServiceAccess.Policy_Add(Policy)
        End Select
    End Function
    ''' <summary>
    ''' Updates a policy, by its name
    ''' </summary>
    Public Shared Function Policy_Update(ByVal PolicyName As String, ByVal Policy As UserSecurityPolicy) As Boolean
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Policy_Update(PolicyName, Policy)
            Case TheDataMode.WebService
                Return WebServiceAccess.Policy_Update(PolicyName, Policy)
        End Select
    End Function

    ''' <summary>
    ''' Applies the settings defined by a policy to a specific client
    ''' </summary>
    Public Shared Function Policy_Apply(ByVal PolicyName As String) As Boolean
        Try
            Dim frmPolicyAppy As New PolicyApplyDialog()
            frmPolicyAppy.CurrentPolicyName = PolicyName
            Select Case frmPolicyAppy.ShowDialog
                Case System.Windows.Forms.DialogResult.Abort, System.Windows.Forms.DialogResult.OK
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception

            Return False
        End Try
    End Function
    ''' <summary>
    ''' Policies Database table name
    ''' </summary>
    Public Shared Function Policy_TableName() As String
        Return "group_policies"
    End Function

    ''' <summary>
    ''' This function will generate a field collection with field names and values from a UserSecurityPolicy
    ''' class. This function is required to perform inserts and edits of user policies in the database.
    ''' </summary>
    Public Shared Function Policy_GenerateFieldsFromPolicy(ByVal Policy As UserSecurityPolicy) As Fields.Field()
        Dim FieldList As New ArrayList
        FieldList.Add(New Fields.Field("Policy_Name", Policy.PolicyName))
        FieldList.Add(New Fields.Field("Policy_Data", dtFunctions.GetSerializedClass(Policy, Policy.GetType)))

        Return FieldList.ToArray(GetType(Fields.Field))
    End Function


    ''' <summary>
    ''' Database access layer specific to policy management
    ''' </summary>
    Public Class DatabaseAccess
        Inherits Data.DataManagement

        ''' <summary>
        ''' Retrieves a policy from the database based on its name
        ''' </summary>
        Public Shared Function Policy_Retrieve(ByVal PolicyName As String) As UserSecurityPolicy
            Dim ThisPolicy As UserSecurityPolicy
            Dim ReferenceID As String = Guid.NewGuid.ToString
            Dim dal As Data.DataAccessLayer = DAL_Open("Retrieving policy [" & PolicyName & "]", ReferenceID)
            Try
                Dim q As New Data.DataQuery("Policy_Name=" & Chr(34) & PolicyName & Chr(34))
                Dim dSet As DataSet = dal.ExecuteDataSet("SELECT * FROM " & Policy_TableName() & " WHERE " & q.FormattedQueryStatement(), CommandType.Text, q.Parameters())
                If dSet IsNot Nothing Then
                    For Each row As DataRow In dSet.Tables(0).Rows
                        ThisPolicy = New UserSecurityPolicy
                        ThisPolicy = dtFunctions.GetDeserializedClass(row("Policy_Data").ToString, GetType(UserSecurityPolicy))
                    Next
                Else
                    ThisPolicy = Nothing
                End If
            Catch ex As Exception
            Finally
                DAL_Close(dal, ReferenceID)
            End Try

            Return ThisPolicy
        End Function


        ''' <summary>
        ''' Retrieves all policies from the database
        ''' </summary>
        Public Shared Function Policy_RetrieveAllPolicies() As ArrayList
            Dim Policies As ArrayList
            Dim ReferenceID As String = Guid.NewGuid.ToString
            Dim dal As Data.DataAccessLayer = DAL_Open("Retrieving all policies", ReferenceID)
            Try
                Dim strTableName As String = Policy_TableName()
                If strTableName <> "" Then
                    Dim dSet As DataSet = dal.ExecuteDataSet("SELECT * FROM " & strTableName, CommandType.Text, Nothing)
                    If dSet IsNot Nothing Then
                        Policies = New ArrayList
                        For Each row As DataRow In dSet.Tables(0).Rows
                            Try
                                Policies.Add(dtFunctions.GetDeserializedClass(row("Policy_Data").ToString, GetType(UserSecurityPolicy)))
                            Catch ex As Exception

                            End Try
                        Next
                    Else
                        Policies = Nothing
                    End If
                End If
            Catch ex As Exception
            Finally
                DAL_Close(dal, ReferenceID)
            End Try
            If Policies Is Nothing Then Policies = New ArrayList
            Return Policies

        End Function

        ''' <summary>
        ''' Removes a policy from the database
        ''' </summary>
        Public Shared Function Policy_Remove(ByVal PolicyName As String) As Boolean

            Dim ReferenceID As String = Guid.NewGuid.ToString
            Dim dal As Data.DataAccessLayer = DAL_Open("Removing policy [" & PolicyName & "]", ReferenceID)

            Try
                Dim q As New Data.DataQuery("Policy_Name=" & Chr(34) & PolicyName & Chr(34))

                If dal.ExecuteCommand("DELETE FROM " & Policy_TableName() & " WHERE " & q.FormattedQueryStatement(), CommandType.Text, q.Parameters()) > 0 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            Finally
                DAL_Close(dal, ReferenceID)
            End Try
        End Function

        ''' <summary>
        ''' Adds a new policy 
        ''' </summary>
        Public Shared Function Policy_Add(ByVal Policy As UserSecurityPolicy) As Boolean
            If Policy_Retrieve(Policy.PolicyName) Is Nothing Then
                Dim ReferenceID As String = Guid.NewGuid.ToString
                Dim dal As Data.DataAccessLayer = DAL_Open("Adding policy", ReferenceID)
                Try
                    If dal.Data_Record_Create(Policy_TableName(), Policy_GenerateFieldsFromPolicy(Policy)) > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                Finally
                    DAL_Close(dal, ReferenceID)
                End Try
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Updates a policy, by its name
        ''' </summary>
        Public Shared Function Policy_Update(ByVal PolicyName As String, ByVal Policy As UserSecurityPolicy) As Boolean
            Dim locPolicy As UserSecurityPolicy = Policy_Retrieve(PolicyName)
            If locPolicy IsNot Nothing Then
                If locPolicy.PolicyName <> PolicyName Then Return False
            End If

            Dim ReferenceID As String = Guid.NewGuid.ToString
            Dim dal As Data.DataAccessLayer = DAL_Open("Updating policy [" & PolicyName & "]", ReferenceID)
            Try
                If dal.Data_Record_Edit(Policy_TableName(), Policy_GenerateFieldsFromPolicy(Policy), "Policy_Name=" & Chr(34) & PolicyName & Chr(34)) > 0 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            Finally
                DAL_Close(dal, ReferenceID)
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Web Services access layer specific to policy management
    ''' </summary>
    Public Class WebServiceAccess
        Inherits Data.DataManagement

        ''' <summary>
        ''' Retrieves a policy from the database based on its name
        ''' </summary>
        Public Shared Function Policy_Retrieve(ByVal PolicyName As String) As UserSecurityPolicy
            Dim ThisPolicy As UserSecurityPolicy

            Try
                ThisPolicy = dtFunctions.GetDeserializedClass(WebServicesLayer.Services.Service.Policy_Retrieve(PolicyName), GetType(UserSecurityPolicy))
            Catch ex As Exception
                ThisPolicy = Nothing
            End Try

            Return ThisPolicy
        End Function
        ''' <summary>
        ''' Retrieves all policies from the database
        ''' </summary>
        Public Shared Function Policy_RetrieveAllPolicies() As ArrayList

            Try
                Dim SPolicies() As Object = WebServicesLayer.Services.Service.Policy_RetrieveAllPolicies
                If SPolicies IsNot Nothing Then
                    Dim Policies As New ArrayList
                    For Each SPolicy As String In SPolicies
                        Try
                            Policies.Add(dtFunctions.GetDeserializedClass(SPolicy, GetType(UserSecurityPolicy)))
                        Catch ex As Exception
                        End Try
                    Next
                    Return Policies
                Else
                    Return Nothing
                End If
            Catch ex As Exception

            End Try
            Return Nothing

        End Function

        ''' <summary>
        ''' Removes a policy from the database
        ''' </summary>
        Public Shared Function Policy_Remove(ByVal PolicyName As String) As Boolean
            Try
                Return WebServicesLayer.Services.Service.Policy_Remove(PolicyName)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Adds a new policy 
        ''' </summary>
        Public Shared Function Policy_Add(ByVal Policy As UserSecurityPolicy) As Boolean
            Try
                Return WebServicesLayer.Services.Service.Policy_Add(dtFunctions.GetSerializedClass(Policy, Policy.GetType))
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Updates a policy, by its name
        ''' </summary>
        Public Shared Function Policy_Update(ByVal PolicyName As String, ByVal Policy As UserSecurityPolicy) As Boolean
            Try
                Return WebServicesLayer.Services.Service.Policy_Update(PolicyName, dtFunctions.GetSerializedClass(Policy, Policy.GetType))
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class
End Class
End Namespace
