Public Class Test_manipulieren

    Private Function inhalt(xdatei As String, xseite As Integer) As String
        Dim reader As New PdfReader(xdatei)
        Dim xinhalt As String = Text.Encoding.GetEncoding(1252).GetString(reader.GetPageContent(xseite))
        reader.Close()
        Return xinhalt
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub manipulieren_nur_auf_seite_2(xhintergrund As Boolean)
        Dim f As start = starten()
        Dim xordner As String = ordner()
        Dim xdatei As String = pdf_erstellen(xordner & "drei.pdf", {A4(), A4(), A4()})
        einlesen(xdatei)
        f.stamp_image.Text = jpeg_erstellen(xordner & "logo.jpg", 40, 20, 72)
        f.stamp_image_x.Text = "10"
        f.stamp_image_y.Text = "20"
        f.stamper_text.Text = "Geprüft"
        f.stamper_rectangle.Checked = True
        f.stamper_rectangle_width.Text = "50"
        f.stamper_rectangle_height.Text = "10"
        f.stamp_pages_ckb.Checked = True
        f.stamp_page.Text = "2"
        f.stamper_under.Checked = xhintergrund
        f.stamper_over.Checked = Not xhintergrund
        klicken(f.TabPage7, f.Button15)
        f.stamp_all_pages.Checked = True
        f.stamper_over.Checked = True

        Dim xausgabe As String = xordner & "drei_manipulate.pdf"
        Assert.EndsWith("drei_manipulate.pdf' wurde erstellt.", f.Status.Text)
        Assert.Equal(inhalt(xdatei, 1), inhalt(xausgabe, 1))
        Assert.Equal(inhalt(xdatei, 3), inhalt(xausgabe, 3))
        Dim xseite2 As String = inhalt(xausgabe, 2)
        Dim xbild As Integer = xseite2.IndexOf(" Do")
        Dim xtext As Integer = xseite2.IndexOf("Gepr")
        Dim xoriginal As Integer = xseite2.IndexOf("(Seite 2)")
        Assert.True(xbild >= 0 And xtext >= 0 And xoriginal >= 0, xseite2)
        Assert.Contains(Math.Round(PDF.pdf_mm_to_dot(50), 2).ToString(Globalization.CultureInfo.InvariantCulture), xseite2)
        Assert.Equal(xhintergrund, xbild < xoriginal And xtext < xoriginal)
        Assert.Equal(Not xhintergrund, xbild > xoriginal And xtext > xoriginal)
    End Sub

    <Fact>
    Public Sub batch_manipulieren_mit_bild_aus_der_ini()
        Dim xordner As String = ordner()
        Dim xprogramm As String = ordner()
        pdf_erstellen(xordner & "ein.pdf", {A4(), A4()})
        jpeg_erstellen(xprogramm & "logo.jpg", 40, 20, 72)
        Dim xrc As Integer = programm(xprogramm, "cert_visible=0" & vbCrLf & "manipulate_image=" & xprogramm & "logo.jpg" & vbCrLf &
                                      "manipulate_image_x=10" & vbCrLf & "manipulate_image_y=10" & vbCrLf,
                                      "-s=" & xordner & "ein.pdf -d=" & xordner & "aus.pdf -m")
        Assert.Equal(0, xrc)
        Assert.Contains(" Do", inhalt(xordner & "aus.pdf", 1))
        Assert.Contains(" Do", inhalt(xordner & "aus.pdf", 2))
    End Sub

    <Fact>
    Public Sub beschränkungen_aufheben()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        Dim xquelle As String = pdf_erstellen(xordner & "offen.pdf", {A4(), A3()})
        Using xausgabe As New FileStream(xordner & "gesperrt.pdf", FileMode.Create)
            PdfEncryptor.Encrypt(New PdfReader(xquelle), xausgabe, Nothing, Text.Encoding.ASCII.GetBytes("eigentümer"), PdfWriter.AllowScreenReaders, True)
        End Using
        einlesen(xordner & "gesperrt.pdf")
        Assert.True(f.Ckb_encrypted.Checked)
        Assert.False(f.chk_FullPermissions.Checked)
        klicken(f.TabPage1, f.Button2)
        Dim reader As New PdfReader(xordner & "gesperrt_entsperrt.pdf")
        Assert.False(reader.IsEncrypted())
        Assert.True(reader.IsOpenedWithFullPermissions)
        Assert.Equal({"595x842", "842x1191"}, seitenformate(xordner & "gesperrt_entsperrt.pdf"))
    End Sub

End Class
