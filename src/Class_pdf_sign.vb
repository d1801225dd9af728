' Signs a PDF file with iTextSharp using a certificate that is either supplied or loaded at
' construction. Public fields set the certification level, the reason, contact and location, an
' optional image and a visible rectangle. SignPdf opens the input and creates a signature stamper
' on a new output file, then copies those fields into the stamper's appearance. The Finally block
' closes the stamper, which is when the signed file is written. Failures are not thrown to the
' caller: SignPdf returns False and leaves a message in sLastError.
Imports System.IO
Imports Org.BouncyCastle.Pkcs
Imports Org.BouncyCastle.X509
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Public Class Class_pdf_sign
    Protected certificate As Class_Certificate

    ''' <summary>
    ''' Only ever assigned here, never reset, so a reused object keeps an older message, which also
    ''' stops the Finally block from recording a close error.
    ''' </summary>
    Public sLastError As String = ""
    ''' <summary>
    ''' True opens the stamper in append mode, which keeps signatures already in the file intact.
    ''' </summary>
    Public bMultipleSignatures As Boolean = False

    Public Enum enumCertification
        NOT_CERTIFIED = 0
        CERTIFIED_NO_CHANGES_ALLOWED = 1
        CERTIFIED_FORM_FILLING = 2
        CERTIFIED_FORM_FILLING_AND_ANNOTATIONS = 3
    End Enum
    ''' <summary>
    ''' Assigned straight to the appearance's CertificationLevel, so each value is read as iText's
    ''' numeric level 0 to 3.
    ''' </summary>
    Public Certification As enumCertification = enumCertification.CERTIFIED_NO_CHANGES_ALLOWED

    Public cert_visible As Boolean = False
    Public cert_image As String = ""
    Public cert_reason As String
    Public cert_location As String
    Public cert_contact As String
    ''' <summary>
    ''' Lower-left corner on page 1; width and height extend it, e.g. x=50, y=100, w=200, h=50 gives
    ''' 50,100 to 250,150.
    ''' </summary>
    Public cert_x As Double
    Public cert_y As Double
    Public cert_width As Double
    Public cert_height As Double
    Public Sub New(ByVal certificate As Class_Certificate, Optional ByVal sPassword As String = "")
        Me.certificate = certificate
    End Sub
    ''' <summary>
    ''' A load failure is not raised here; it stays in certificate.sLastError, which SignPdf checks
    ''' before signing.
    ''' </summary>
    Public Sub New(ByVal sCertificateFile As String, Optional ByVal sPassword As String = "")
        MyBase.New()
        certificate = New Class_Certificate()
        certificate.LoadCertificate(sCertificateFile, sPassword)
    End Sub
    Public Function SignPdf(ByVal sInFile As String,
                     ByVal sOutFile As String) As Boolean
        Dim stamper As PdfStamper = Nothing
        Dim outputStream As FileStream = Nothing
        Try
            If Not File.Exists(sInFile) Then
                sLastError = "Quelldatei " + sInFile + " nicht vorhanden."
                Return False
            End If
            Dim reader As New PdfReader(sInFile)
            outputStream = New FileStream(sOutFile, FileMode.Create, FileAccess.Write)
            If bMultipleSignatures Then
                ' vbNullChar keeps the input's PDF version; Nothing means no temp file and True
                ' means append.
                stamper = PdfStamper.CreateSignature(reader, outputStream, vbNullChar, Nothing, True)
            Else
                stamper = PdfStamper.CreateSignature(reader, outputStream, vbNullChar)
            End If
            Dim appearance As PdfSignatureAppearance
            appearance = stamper.SignatureAppearance

            appearance.CertificationLevel = Certification
            ' The stamper is already assigned, so these early returns still reach stamper.Close in
            ' Finally.
            If certificate.sLastError <> "" Then
                sLastError = certificate.sLastError
                reader.Close()
                Return False
            End If
            ' No CRL list is passed; WincerSigned selects the signature filter.
            appearance.SetCrypto(certificate.akp, certificate.chain, Nothing, PdfSignatureAppearance.WincerSigned)
            If certificate.sLastError <> "" Then
                sLastError = certificate.sLastError
                reader.Close()
                Return False
            End If
            appearance.Reason = cert_reason
            appearance.Contact = cert_contact
            appearance.Location = cert_location
            If cert_image <> "" Then
                If Not File.Exists(cert_image) Then
                    sLastError = "Image " + cert_image + " nicht vorhanden."
                    ' Nothing is signed: the stamper is not closed below.
                    stamper = Nothing
                    Return False
                End If
                ' A failed image load only records a message; signing goes on without the image
                ' and can still return True.
                Try
                    appearance.Image = iTextSharp.text.Image.GetInstance(cert_image)
                Catch ex As Exception
                    sLastError = "Image " + cert_image + " laden: " + Err.Description
                End Try
            End If
            If cert_visible Then
                ' Nothing lets iText name the signature field.
                appearance.SetVisibleSignature(New Rectangle(CSng(cert_x), CSng(cert_y), CSng(cert_x + cert_width), CSng(cert_y + cert_height)), 1, Nothing)
            End If
            Return True
        Catch ex As Exception
            sLastError = ex.Message
            Return False
        Finally
            Try
                If Not IsNothing(stamper) Then
                    ' The signature is computed and the output written only when the stamper
                    ' closes, after Return True has been evaluated; a failure here turns the
                    ' result into False.
                    stamper.Close()
                End If
            Catch ex As Exception
                If sLastError = "" Then sLastError = ex.Message
                SignPdf = False
            End Try
            ' Closed after the stamper, which writes into this stream.
            If Not IsNothing(outputStream) Then outputStream.Close()
        End Try
    End Function
End Class
