Public Class Test_signieren

    Private Function signieren(xdatei As String, xpasswort As String, Optional xpfx As String = "test.pfx") As Boolean
        Dim f As start = starten()
        f.datei.Text = xdatei
        f.cert_pfx.Text = Class_h.programm_verzeichnis & xpfx
        f.cert_pwd.Text = xpasswort
        Return PDF.pdf_signieren()
    End Function

    <Fact>
    Public Sub signieren_schreibt_eine_gültige_signatur()
        Dim xordner As String = ordner()
        Allgemein.vlog_file_name = xordner & "pdfinfo.log"
        Assert.True(signieren(pdf_erstellen(xordner & "brief.pdf", {A4()}), "geheim"))
        Assert.Contains(";Info;Digitale Signatur;pdf_signieren();", File.ReadAllText(xordner & "pdfinfo.log"))
        Dim reader As New PdfReader(xordner & "brief_signed.pdf")
        Dim xname As String = reader.AcroFields.GetSignatureNames()(0)
        Dim pk As PdfPkcs7 = reader.AcroFields.VerifySignature(xname)
        Assert.True(pk.Verify())
        Assert.Contains("CN=PDF Info Test", pk.SigningCertificate.SubjectDN.ToString())
    End Sub

    <Fact>
    Public Sub signieren_ohne_passwort_oder_mit_falschem_schreibt_nichts()
        Dim xordner As String = ordner()
        Assert.False(signieren(pdf_erstellen(xordner & "brief.pdf", {A4()}), ""))
        Assert.Equal("Es wurde kein Passwort eingegeben.", Allgemein.f.Status.Text)
        Assert.False(File.Exists(xordner & "brief_signed.pdf"))
        Assert.False(signieren(xordner & "brief.pdf", "falsch"))
        Assert.StartsWith("Zertifikat ", Allgemein.f.Status.Text)
        ' An EC key loads, but the signature cannot be computed with it.
        Assert.False(signieren(xordner & "brief.pdf", "geheim", "test_ec.pfx"))
        Assert.Equal(Color.Red, Allgemein.f.Status.ForeColor)
    End Sub

    <Fact>
    Public Sub signatur_anzeigen_nennt_den_unterzeichner()
        Dim xordner As String = ordner()
        Assert.True(signieren(pdf_erstellen(xordner & "brief.pdf", {A4()}), "geheim"))
        Dim f As start = starten()
        f.datei.Text = xordner & "brief_signed.pdf"
        klicken(f.TabPage1, f.Button6)
        Assert.Contains("gültig", f.Status.Text)
        Assert.Contains("CN=PDF Info Test", f.Status.Text)
        Assert.Equal(SystemColors.ControlText, f.Status.ForeColor)
        f.datei.Text = xordner & "brief.pdf"
        klicken(f.TabPage1, f.Button6)
        Assert.Contains("keine Signatur", f.Status.Text)
        Assert.Equal(Color.Red, f.Status.ForeColor)
    End Sub

    <Fact>
    Public Sub batch_signieren_als_eigener_prozess()
        Dim xordner As String = ordner()
        pdf_erstellen(xordner & "ein.pdf", {A4()})
        Dim xprogramm As String = ordner()
        Dim xrc As Integer = programm(xprogramm, "cert_pfx=test.pfx" & vbCrLf & "cert_pwd=geheim" & vbCrLf & "cert_visible=0" & vbCrLf,
                                      "-s=" & xordner & "ein.pdf -d=" & xordner & "aus.pdf -c")
        Assert.Equal(0, xrc)
        Dim reader As New PdfReader(xordner & "aus.pdf")
        Assert.True(reader.AcroFields.VerifySignature(reader.AcroFields.GetSignatureNames()(0)).Verify())
        Assert.Contains(";Info;Digitale Signatur;pdf_signieren();" & xordner & "aus.pdf erstellt.;", File.ReadAllText(xprogramm & "pdfinfo.log"))
    End Sub

End Class
