Public Class Test_seiten

    <Fact>
    Public Sub datei_verlassen_liest_die_datei_ein()
        Dim f As start = starten()
        einlesen(pdf_erstellen(ordner() & "drei.pdf", {A4(), A4(), A4()}))
        Assert.Equal("3", f.seiten.Text)
        Assert.Equal("4", f.version.Text)
        Assert.Equal("Testdatei", f.meta_title.Text)
        Assert.Equal("Tester", f.meta_author.Text)
        Assert.False(f.format_unterschiedlich.Checked)
        Assert.Equal(1, f.seite.Value)
        Assert.Equal("595", f.page_width.Text)
        Assert.Equal("842", f.page_height.Text)
        Assert.Equal(3, f.DataGridView_seiten.Rows.Count)
        Assert.Equal(3, f.DataGridView_drehen.Rows.Count)
    End Sub

    <Fact>
    Public Sub seite_wählen_zeigt_format_cropbox_und_ränder()
        Dim f As start = starten()
        einlesen(pdf_erstellen(ordner() & "crop.pdf", {A4(), A3()}, New iTextSharp.text.Rectangle(20, 30, 575, 812)))
        f.seite.Value = 2
        Assert.Equal("842", f.page_width.Text)
        Assert.Equal("1191", f.page_height.Text)
        Assert.Equal(PDF.pdf_dot_to_mm(842).ToString("0.00") & " x " & PDF.pdf_dot_to_mm(1191).ToString("0.00") & " mm", f.format.Text)
        Assert.Equal("555", f.crop_width.Text)
        Assert.Equal("782", f.crop_height.Text)
        Assert.Equal(Math.Round(PDF.pdf_dot_to_mm(1191 - 812), 3) & " mm", f.crop_oben_mm.Text)
        Assert.Equal(Math.Round(PDF.pdf_dot_to_mm(30), 3) & " mm", f.crop_unten_mm.Text)
        Assert.Equal(Math.Round(PDF.pdf_dot_to_mm(20), 3) & " mm", f.crop_links_mm.Text)
        Assert.Equal(Math.Round(PDF.pdf_dot_to_mm(842 - 575), 3) & " mm", f.crop_rechts_mm.Text)
    End Sub

    <Fact>
    Public Sub ein_format_wählen_zeigt_nur_seine_seiten()
        Dim f As start = starten()
        einlesen(pdf_erstellen(ordner() & "gemischt.pdf", {A4(), A3(), A4()}))
        f.TabControl1.SelectedTab = f.TabPage5
        f.seiten_formate_einzeln.Checked = True
        f.seiten_formate_combo.SelectedIndex = 1
        Assert.Equal(1, f.DataGridView_seiten.Rows.Count)
        Assert.Equal(2, f.DataGridView_seiten.Rows(0).Cells("Seite").Value)
        f.seiten_format_alle.Checked = True
        Assert.Equal(3, f.DataGridView_seiten.Rows.Count)
    End Sub

    <Fact>
    Public Sub seiten_nach_einem_anderen_format_bleiben_in_den_listen()
        Dim f As start = starten()
        Dim xordner As String = ordner()
        einlesen(pdf_erstellen(xordner & "gemischt.pdf", {A4(), A3(), A4()}))
        Assert.True(f.format_unterschiedlich.Checked)
        Assert.Equal(3, dt_pdf_pages.Rows.Count)
        Assert.Equal(2, f.seiten_formate_combo.Items.Count)
        Assert.Equal(3, dt_pdf_pages_drehen.Rows.Count)
        f.TabControl1.SelectedTab = f.TabPage8
        f.Drehen_alle.SelectedValue = 90
        klicken(f.TabPage8, f.btn_drehen)
        Assert.Equal({"842x595", "1191x842", "842x595"}, seitenformate(xordner & "gemischt_rotate.pdf"))

        einlesen(pdf_erstellen(xordner & "zwei.pdf", {A3(), A3()}))
        Assert.Equal(2, dt_pdf_pages_drehen.Rows.Count)
        Assert.Equal(1, f.seiten_formate_combo.Items.Count)
        Assert.Equal(0, dt_pdf_pages_drehen.Rows(0).Item("Drehen"))
    End Sub

End Class
