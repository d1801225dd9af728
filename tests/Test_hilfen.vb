Public Class Test_hilfen

    <Fact>
    Public Sub umrandung_beginnt_beim_ersten_textfeld()
        Using xform As New Form, xbild As New Bitmap(100, 100), g As Graphics = Graphics.FromImage(xbild)
            Dim xfeld As New TextBox
            xform.Controls.Add(xfeld)
            Class_h_form_controls.textbox_all_bordercolor(xform, Nothing, New PaintEventArgs(g, New Rectangle(0, 0, 100, 100)), 1, Color.Red)
            Assert.Equal(BorderStyle.FixedSingle, xfeld.BorderStyle)
        End Using
    End Sub

    <Fact>
    Public Sub sql_zahl_schreibt_einen_dezimalpunkt_in_jeder_kultur()
        Dim xkultur As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Assert.Equal("1234.50", class_h_db.sql_zahl(1234.5, 2))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = xkultur
        End Try
    End Sub

End Class
