' Web stand-in: the test certificate authority. At start it loads DIR/ca.pem and DIR/ca-key.pem
' from the keep folder, or makes them, and signs one server certificate per https host the
' clients CONNECT to. Mono trusts the CA once a run has done `cert-sync --user DIR/ca.pem` (README).

Imports System.Collections.Concurrent
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Public Module Certificados
    Private ca As X509Certificate2
    Private ReadOnly porHost As New ConcurrentDictionary(Of String, X509Certificate2)(StringComparer.OrdinalIgnoreCase)

    Public Sub Iniciar(guardaDir As String)
        Dim rutaCert = Path.Combine(guardaDir, "ca.pem")
        Dim rutaClave = Path.Combine(guardaDir, "ca-key.pem")
        If File.Exists(rutaCert) AndAlso File.Exists(rutaClave) Then
            ca = X509Certificate2.CreateFromPemFile(rutaCert, rutaClave)
            If ca.NotAfter > DateTime.Now.AddDays(30) Then Return
        End If
        Using claves = RSA.Create(2048)
            Dim peticion As New CertificateRequest("CN=WebStandIn test CA, O=ObnoVo test runs", claves, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
            peticion.CertificateExtensions.Add(New X509BasicConstraintsExtension(True, False, 0, True))
            peticion.CertificateExtensions.Add(New X509KeyUsageExtension(X509KeyUsageFlags.KeyCertSign Or X509KeyUsageFlags.CrlSign, True))
            peticion.CertificateExtensions.Add(New X509SubjectKeyIdentifierExtension(peticion.PublicKey, False))
            ca = peticion.CreateSelfSigned(DateTimeOffset.UtcNow.AddDays(-1), DateTimeOffset.UtcNow.AddYears(5))
            File.WriteAllText(rutaCert, ca.ExportCertificatePem() & vbLf)
            File.WriteAllText(rutaClave, claves.ExportPkcs8PrivateKeyPem() & vbLf)
        End Using
    End Sub

    ''' <summary>A server certificate for host, signed by the CA, with its private key.</summary>
    Public Function ParaHost(host As String) As X509Certificate2
        Return porHost.GetOrAdd(host, AddressOf Crear)
    End Function

    Private Function Crear(host As String) As X509Certificate2
        Using claves = RSA.Create(2048)
            Dim peticion As New CertificateRequest("CN=" & host, claves, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
            Dim nombres As New SubjectAlternativeNameBuilder()
            nombres.AddDnsName(host)
            peticion.CertificateExtensions.Add(nombres.Build())
            peticion.CertificateExtensions.Add(New X509BasicConstraintsExtension(False, False, 0, False))
            peticion.CertificateExtensions.Add(New X509KeyUsageExtension(X509KeyUsageFlags.DigitalSignature Or X509KeyUsageFlags.KeyEncipherment, True))
            peticion.CertificateExtensions.Add(New X509EnhancedKeyUsageExtension(New OidCollection From {New Oid("1.3.6.1.5.5.7.3.1")}, False))
            peticion.CertificateExtensions.Add(X509AuthorityKeyIdentifierExtension.CreateFromCertificate(ca, True, False))
            Dim serie(15) As Byte
            RandomNumberGenerator.Fill(serie)
            serie(0) = serie(0) And &H7F
            Dim desde = DateTimeOffset.UtcNow.AddDays(-1)
            Dim hasta = DateTimeOffset.UtcNow.AddYears(1)
            If hasta > ca.NotAfter Then hasta = ca.NotAfter
            Using firmado = peticion.Create(ca, desde, hasta, serie)
                Using conClave = firmado.CopyWithPrivateKey(claves)
                    ' a PKCS#12 round trip gives a certificate whose key SslStream can use on every platform
                    Return X509CertificateLoader.LoadPkcs12(conClave.Export(X509ContentType.Pkcs12), Nothing)
                End Using
            End Using
        End Using
    End Function
End Module
