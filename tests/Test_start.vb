Public Class Test_start

    <Fact>
    Public Sub start_bindet_drehen_alle_an_die_vier_drehungen()
        Dim f As start = starten()
        Assert.Equal(4, f.Drehen_alle.Items.Count)
        Assert.Equal(0, f.Drehen_alle.SelectedValue)
        Assert.Equal("nicht drehen", f.Drehen_alle.Text)
        Assert.Equal("arial.ttf", f.stamper_text_font.Text)
    End Sub

    <Fact>
    Public Sub start_01_übernimmt_die_ini_datei()
        Dim f As start = starten()
        Dim xini As String = Class_h.programm_verzeichnis & "pdfinfo.ini"
        Dim xalt As String = File.ReadAllText(xini)
        Try
            File.WriteAllText(xini, "cert_pfx=test.pfx" & vbCrLf & "cert_pwd=geheim" & vbCrLf & "cert_reason=Freigabe" & vbCrLf &
                              "cert_visible=1" & vbCrLf & "manipulate_image_x=25" & vbCrLf & "manipulate_image_background=1" & vbCrLf)
            Assert.True(Allgemein.start_01())
            Assert.Equal(Class_h.programm_verzeichnis & "test.pfx", f.cert_pfx.Text)
            Assert.Equal("geheim", f.cert_pwd.Text)
            Assert.Equal("Freigabe", f.cert_reason.Text)
            Assert.Equal("", f.Cert_contact.Text)
            Assert.True(f.cert_visible.Checked)
            Assert.Equal("25", f.stamp_image_x.Text)
            Assert.True(f.stamper_under.Checked)
            File.WriteAllText(xini, "cert_reason=Freigabe" & vbCrLf)
            Assert.True(Allgemein.start_01())
            Assert.False(f.cert_visible.Checked)
        Finally
            File.WriteAllText(xini, xalt)
            Assert.True(Allgemein.start_01())
            f.stamper_over.Checked = True
        End Try
        Assert.False(f.cert_visible.Checked)
    End Sub

End Class
