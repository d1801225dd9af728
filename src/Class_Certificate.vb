Imports System.IO
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Pkcs
Imports Org.BouncyCastle.X509
''' <summary>
''' A certificate with its private key, read from a PKCS#12 (.pfx) file, in the form that
''' PdfSignatureAppearance.SetCrypto takes. Failures are reported only through sLastError.
''' </summary>
Public Class Class_Certificate

    Public akp As AsymmetricKeyParameter = Nothing
    Public chain As X509Certificate() = Nothing
    Public sLastError As String = ""

    ''' <summary>
    ''' Takes the first entry of the file that holds a private key, and its certificate chain.
    ''' </summary>
    Public Sub LoadCertificate(ByVal xdatei As String, ByVal xpasswort As String)
        sLastError = ""
        Try
            If Not File.Exists(xdatei) Then
                sLastError = "Zertifikat " + xdatei + " nicht vorhanden."
                Exit Sub
            End If
            Dim store As Pkcs12Store = New Pkcs12StoreBuilder().Build()
            Using xstream As New FileStream(xdatei, FileMode.Open, FileAccess.Read)
                store.Load(xstream, xpasswort.ToCharArray())
            End Using
            For Each xalias As String In store.Aliases
                If store.IsKeyEntry(xalias) Then
                    akp = store.GetKey(xalias).Key
                    chain = store.GetCertificateChain(xalias).Select(Function(x) x.Certificate).ToArray()
                    Exit Sub
                End If
            Next
            sLastError = "Zertifikat " + xdatei + " enthält keinen privaten Schlüssel."
        Catch ex As Exception
            sLastError = "Zertifikat " + xdatei + " laden: " + ex.Message
        End Try
    End Sub

End Class
