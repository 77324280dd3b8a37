Imports FendeTix.DranoTro.Components
Imports Xunit

Public Class CoreTests

    ' The database configuration file keeps its password through Encryption; what is written must read back.
    <Fact>
    Public Sub EncryptedPasswordReadsBack()
        Dim Stored As String = Encryption.Encrypt("s3cret Pa55", "ENCRYPTION_KEY_PLACEHOLDER")
        Assert.NotEqual("s3cret Pa55", Stored)
        Assert.Equal("s3cret Pa55", Encryption.Decrypt(Stored, "ENCRYPTION_KEY_PLACEHOLDER"))
    End Sub

End Class
