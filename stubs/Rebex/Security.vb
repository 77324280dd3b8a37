' Stands in for Rebex.Security.Certificates (paid, not to be used): the server's certificate chain
' as the plug-in's certificate verifier receives it, from the system's own TLS check.
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Namespace Rebex.Security.Certificates
    Public Class CertificateChain
        Friend ReadOnly Certificate As X509Certificate
        Friend ReadOnly Chain As X509Chain
        ''' <summary>What the system found wrong with the chain or the server's name; None when it is trusted.</summary>
        Friend ReadOnly PolicyErrors As SslPolicyErrors

        Friend Sub New(ByVal Certificate As X509Certificate, ByVal Chain As X509Chain, ByVal PolicyErrors As SslPolicyErrors)
            Me.Certificate = Certificate
            Me.Chain = Chain
            Me.PolicyErrors = PolicyErrors
        End Sub
    End Class
End Namespace
