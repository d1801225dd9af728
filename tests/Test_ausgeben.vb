Public Class Test_ausgeben

    <Fact>
    Public Sub beschneiden_gibt_jede_seite_in_cropbox_grösse_aus()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        einlesen(pdf_erstellen(xordner & "crop.pdf", {A4(), A4()}, New iTextSharp.text.Rectangle(20, 30, 575, 812)))
        klicken(f.TabPage2, f.Button9)
        Assert.Equal({"555x782", "555x782"}, seitenformate(xordner & "crop_beschnitten.pdf"))
    End Sub

    <Fact>
    Public Sub teilen_gibt_die_gewählten_seiten_aus()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        einlesen(pdf_erstellen(xordner & "drei.pdf", {A4(), A3(), A4()}))
        f.Split_pages.Text = "1;3"
        klicken(f.TabPage5, f.Button14)
        Assert.Equal({"595x842", "595x842"}, seitenformate(xordner & "drei_split.pdf"))
        File.Delete(xordner & "drei_split.pdf")
        f.Split_pages.Text = "9"
        klicken(f.TabPage5, f.Button14)
        Assert.StartsWith("Ungültige Seitenangabe, max. 3 Seiten", f.Status.Text)
        Assert.False(File.Exists(xordner & "drei_split.pdf"))
        ' A page turned by 270 degrees is shifted by its crop box's own Left (10), as in the cut copy.
        einlesen(quer_270(xordner))
        f.Split_pages.Text = "1"
        klicken(f.TabPage5, f.Button14)
        Assert.Contains("q 0 1 -1 0 800 -10 cm", Text.Encoding.ASCII.GetString(New PdfReader(xordner & "quer_split.pdf").GetPageContent(1)))
    End Sub

    Private Function quer_270(xordner As String) As String
        Return pdf_erstellen(xordner & "quer.pdf", {A4().Rotate().Rotate().Rotate()}, New iTextSharp.text.Rectangle(10, 30, 500, 800))
    End Function

    <Fact>
    Public Sub format_ändern_auf_a4_hoch()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        einlesen(pdf_erstellen(xordner & "a3.pdf", {A3(), A3(), A3()}))
        f.ReSize_A4.Checked = True
        f.ReSize_hoch.Checked = True
        f.border_mm.Text = "x"
        klicken(f.TabPage4, f.Button8)
        Assert.Equal("Ungültiger Wert (Rand mm)", f.Status.Text)
        f.border_mm.Text = ""
        klicken(f.TabPage4, f.Button8)
        Assert.Equal({"595x842", "595x842", "595x842"}, seitenformate(xordner & "a3_A4_hoch.pdf"))
        File.Delete(xordner & "a3_A4_hoch.pdf")
        f.border_mm.Text = "10"
        klicken(f.TabPage4, f.Button8)
        f.border_mm.Text = ""
        Dim reader As New PdfReader(xordner & "a3_A4_hoch.pdf")
        Assert.Equal(3, reader.NumberOfPages)
        Assert.Equal("595x842", seitenformate(xordner & "a3_A4_hoch.pdf")(0))
        Dim xfaktor As Double = Math.Round((595 - 2 * PDF.pdf_mm_to_dot(10)) / 842, 5)
        Assert.Contains("q " & xfaktor.ToString(Globalization.CultureInfo.InvariantCulture) & " 0 0 ", Text.Encoding.ASCII.GetString(reader.GetPageContent(1)))
        ' A page as wide as A4 but less high already fills the width and is not enlarged.
        einlesen(pdf_erstellen(xordner & "schmal.pdf", {New iTextSharp.text.Rectangle(595, 700)}))
        klicken(f.TabPage4, f.Button8)
        Assert.Contains("q 1 0 0 1 0 0 cm", Text.Encoding.ASCII.GetString(New PdfReader(xordner & "schmal_A4_hoch.pdf").GetPageContent(1)))
    End Sub

    <Fact>
    Public Sub drehen_dreht_die_gewählte_seite()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        einlesen(pdf_erstellen(xordner & "drei.pdf", {A4(), A4(), A4()}))
        klicken(f.TabPage8, f.btn_drehen)
        Assert.Equal("Es wurde bei keiner Seite eine Drehung gewählt. ", f.Status.Text)
        f.DataGridView_drehen.Rows(1).Cells("drehen").Value = 90
        klicken(f.TabPage8, f.btn_drehen)
        Assert.Equal({"595x842", "842x595", "595x842"}, seitenformate(xordner & "drei_rotate.pdf"))
        einlesen(pdf_erstellen(xordner & "crop.pdf", {A4()}, New iTextSharp.text.Rectangle(20, 30, 575, 812)))
        f.DataGridView_drehen.Rows(0).Cells("drehen").Value = 90
        klicken(f.TabPage8, f.btn_drehen)
        Assert.Equal("PDF ist beschnitten  (Cropbox, Seite 1).", f.Status.Text)
        Using New FileStream(xordner & "crop_rotate.pdf", FileMode.Open, FileAccess.ReadWrite, FileShare.None)
        End Using
    End Sub

    <Fact>
    Public Sub zusammenführen_hängt_die_dateien_an()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        dt_pdf_merge.Clear()
        For Each xdatei As String In {pdf_erstellen(xordner & "a.pdf", {A4(), A4()}), pdf_erstellen(xordner & "b.pdf", {A3()}), pdf_erstellen(xordner & "c.pdf", {A3()})}
            dt_pdf_merge.Rows.Add(Nothing, xdatei)
        Next
        f.pdf_merge_DataGridView1.AutoGenerateColumns = False
        f.pdf_merge_DataGridView1.DataSource = dt_pdf_merge
        f.merge_ausgabe.Text = xordner & "alle.pdf"
        f.TabControl1.SelectedTab = f.TabPage6
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.pdf_merge_DataGridView1, {New DataGridViewCellEventArgs(f.Entfernen.Index, 2)})
        File.WriteAllText(xordner & "kaputt.pdf", "kein PDF")
        dt_pdf_merge.Rows.Add(Nothing, xordner & "kaputt.pdf")
        klicken(f.TabPage6, f.Button11)
        Assert.Equal(Color.Red, f.Status.ForeColor)
        dt_pdf_merge.Rows.RemoveAt(2)
        klicken(f.TabPage6, f.Button11)
        Assert.Equal({"595x842", "595x842", "842x1191"}, seitenformate(xordner & "alle.pdf"))
        dt_pdf_merge.Rows.Add(Nothing, quer_270(xordner))
        f.merge_ausgabe.Text = xordner & "mit_quer.pdf"
        klicken(f.TabPage6, f.Button11)
        Assert.Contains("q 0 1 -1 0 800 -10 cm", Text.Encoding.ASCII.GetString(New PdfReader(xordner & "mit_quer.pdf").GetPageContent(4)))
        dt_pdf_merge.Rows.RemoveAt(2)
        dt_pdf_merge.Rows.RemoveAt(1)
        klicken(f.TabPage6, f.Button11)
        Assert.Equal("Es wurde nur eine Datei gewählt.", f.Status.Text)
    End Sub

    <Fact>
    Public Sub pdf_aus_bild_und_bilder_extrahieren()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        PDF.pdf_from_image(jpeg_erstellen(xordner & "foto.jpg", 300, 150, 150))
        Assert.Equal(xordner & "foto.pdf", f.datei.Text)
        Assert.Equal({"144x72"}, seitenformate(xordner & "foto.pdf"))
        klicken(f.TabPage1, f.Button7)
        Assert.Equal("1 Bild wurde extrahiert.", f.Status.Text)
        Using xbild As Image = Image.FromFile(xordner & "foto_0.jpg")
            Assert.Equal(New Size(300, 150), xbild.Size)
        End Using
        Assert.True(f.Panel.Visible)
        f.Panel.Visible = False
        ' The cut copy holds the image inside an imported page (a form XObject).
        einlesen(xordner & "foto.pdf")
        klicken(f.TabPage2, f.Button9)
        einlesen(xordner & "foto_beschnitten.pdf")
        klicken(f.TabPage1, f.Button7)
        Assert.Equal("1 Bild wurde extrahiert.", f.Status.Text)
        Assert.True(File.Exists(xordner & "foto_beschnitten_0.jpg"))
        f.Panel.Visible = False
        ' The same image under the filter array [/ASCIIHexDecode /DCTDecode].
        Dim reader As New PdfReader(xordner & "foto.pdf")
        Dim xobjects As PdfDictionary = reader.GetPageN(1).GetAsDict(PdfName.Resources).GetAsDict(PdfName.Xobject)
        Dim xstream As PrStream = CType(PdfReader.GetPdfObject(xobjects.Get(xobjects.Keys.First())), PrStream)
        xstream.SetData(Text.Encoding.ASCII.GetBytes(BitConverter.ToString(PdfReader.GetStreamBytesRaw(xstream)).Replace("-", "") & ">"), False)
        xstream.Put(PdfName.Filter, New PdfArray(New List(Of PdfObject) From {PdfName.Asciihexdecode, PdfName.Dctdecode}))
        Dim stamper As New PdfStamper(reader, New FileStream(xordner & "hex.pdf", FileMode.Create))
        stamper.Close()
        einlesen(xordner & "hex.pdf")
        klicken(f.TabPage1, f.Button7)
        Assert.Equal("1 Bild wurde extrahiert.", f.Status.Text)
        Using xbild_hex As Image = Image.FromFile(xordner & "hex_0.jpg")
            Assert.Equal(New Size(300, 150), xbild_hex.Size)
        End Using
        f.Panel.Visible = False
    End Sub

    <Fact>
    Public Sub grosse_endungen_überschreiben_die_quelle_nicht()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        PDF.pdf_from_image(jpeg_erstellen(xordner & "FOTO.JPG", 300, 150, 150))
        Assert.Equal({"144x72"}, seitenformate(xordner & "FOTO.pdf"))
        File.Move(xordner & "FOTO.pdf", xordner & "SCAN.PDF")
        f.datei.Text = xordner & "SCAN.PDF"
        klicken(f.TabPage1, f.Button7)
        Assert.Equal("1 Bild wurde extrahiert.", f.Status.Text)
        Assert.True(File.Exists(xordner & "SCAN_0.jpg"))
        Assert.Equal({"144x72"}, seitenformate(xordner & "SCAN.PDF"))
        f.Panel.Visible = False
    End Sub

    <Fact>
    Public Sub pdf_aus_bild_ohne_auflösung_nimmt_96_dpi()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        PDF.pdf_from_image(jpeg_erstellen(xordner & "ohne.jpg", 300, 200, 1, 0))
        Assert.Equal({"225x150"}, seitenformate(xordner & "ohne.pdf"))
    End Sub

    <Fact>
    Public Sub eigenes_format_quer_wählt_quer()
        Dim f As start = starten()
        f.ReSize_hoch.Checked = True
        f.resize_Format_x.Text = "297"
        f.resize_Format_y.Text = "210"
        verlassen(f.resize_Format_y)
        Assert.True(f.reSize_quer.Checked)
        f.ReSize_hoch.Checked = True
    End Sub

End Class
