''' <summary>
''' Builds the policy entry of one field under an operation, in the form that
''' UserSecurityPolicy.IsRestrictedField looks up: operation name, "_", field reference name.
''' </summary>
Public Module SecurityOperationExtender

    <System.Runtime.CompilerServices.Extension()> _
    Public Function FormatPolicyString(ByVal Operation As TheSecurityOperation, ByVal FieldReferenceName As String) As String
        Return Operation.ToString & "_" & FieldReferenceName
    End Function

End Module
