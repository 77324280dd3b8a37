' Holds licence details as a serializable class and checks a licence file by reading it as text,
' decrypting it with a fixed key and deserializing the result back into this class.
' ValidateLicense returns True only when deserialization produces an object. Any exception while
' reading, decrypting or deserializing returns False.
Imports FendeTix.DranoTro.Components
Imports System.io
Namespace DranoTro.Components
<Serializable()> Public Class LicenseFile

    Public Customer_FullName As String
    Public Customer_Company As String
    Public License_Product As String
    Public License_Date As String

    Public Shared Function ValidateLicense(ByVal Path As String) As Boolean

        Dim sr As StreamReader
        Try
            Try

                '--Read it in
                sr = New StreamReader(Path)

                Dim sLicense As String = sr.ReadToEnd

                sLicense = Encryption.Decrypt(sLicense, "LICENSE_KEY_PLACEHOLDER")

                Dim MyLicense As LicenseFile = CType(dtFunctions.GetDeserializedClass(sLicense, GetType(LicenseFile)), LicenseFile)


                '--Validate license information
                If Not MyLicense Is Nothing Then
                    ValidateLicense = True
                Else
                    ValidateLicense = False
                End If

                sr.Close()
                sr = Nothing

            Catch ex As Exception
                Return False

            Finally
                ' The Finally closes the reader when an exception skipped the Close above; on
                ' success sr is already Nothing, so it is not closed twice.
                If Not sr Is Nothing Then
                    sr.Close()
                    sr = Nothing
                End If

            End Try

        Catch ex As Exception
            Return False
        End Try


    End Function


End Class


End Namespace
