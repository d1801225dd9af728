''' <summary>
''' The main window's events: each control hands its job to the PDF module or to Class_pdf_info.
''' </summary>
Partial Class start

    Private cl_pdf_info As New Class_pdf_info

    ''' <summary>
    ''' The file chosen in an OpenFileDialog with filter xfilter, or "" when none was chosen.
    ''' </summary>
    Private Function datei_wählen(ByVal xfilter As String) As String
        Using xdialog As New OpenFileDialog
            xdialog.Filter = xfilter
            If xdialog.ShowDialog() = DialogResult.OK Then Return xdialog.FileName
        End Using
        Return ""
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim xdatei As String = datei_wählen("PDF-Dateien (*.pdf)|*.pdf")
        If xdatei = "" Then Exit Sub
        datei.Text = xdatei
        PDF.pdf_einlesen(xdatei)
    End Sub

    Private Sub datei_Leave(sender As Object, e As EventArgs) Handles datei.Leave
        If class_h_file.exists(datei.Text) Then PDF.pdf_einlesen(datei.Text)
    End Sub

    Private Sub seite_ValueChanged(sender As Object, e As EventArgs) Handles seite.ValueChanged
        PDF.pdf_seite_einlesen(datei.Text, seite.Value)
    End Sub

    ' The designer checks seiten_format_alle before the window exists; the grid is filled only
    ' once it does.
    Private Sub seiten_format_CheckedChanged(sender As Object, e As EventArgs) Handles seiten_format_alle.CheckedChanged, seiten_formate_einzeln.CheckedChanged, seiten_formate_combo.SelectedIndexChanged
        If IsHandleCreated Then PDF.pdf_seiten_gridview_füllen()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        PDF.pdf_cut(datei.Text)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        PDF.pdf_split(datei.Text)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        PDF.pdf_resize(datei.Text)
    End Sub

    Private Sub btn_drehen_Click(sender As Object, e As EventArgs) Handles btn_drehen.Click
        PDF.pdf_rotate(datei.Text)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        PDF.pdf_merge()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        PDF.pdf_extract_images()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        PDF.pdf_verify()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PDF.pdf_signieren()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        cl_pdf_info.pdf_manipulate()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cl_pdf_info.pdf_beschränkungen_aufheben()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim xdatei As String = datei_wählen("JPEG-Bilder (*.jpg)|*.jpg")
        If xdatei <> "" Then PDF.pdf_from_image(xdatei)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim xdatei As String = datei_wählen("Zertifikate (*.pfx)|*.pfx")
        If xdatei <> "" Then cert_pfx.Text = xdatei
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim xdatei As String = datei_wählen("Bilder|*.jpg;*.jpeg;*.png;*.gif;*.bmp")
        If xdatei <> "" Then cert_image.Text = xdatei
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim xdatei As String = datei_wählen("Bilder|*.jpg;*.jpeg;*.png;*.gif;*.bmp")
        If xdatei <> "" Then stamp_image.Text = xdatei
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Using xdialog As New OpenFileDialog
            xdialog.Filter = "PDF-Dateien (*.pdf)|*.pdf"
            xdialog.Multiselect = True
            If xdialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            For Each xdatei As String In xdialog.FileNames
                Dim r As DataRow = dt_pdf_merge.NewRow
                r.Item("Dateiname") = xdatei
                dt_pdf_merge.Rows.Add(r)
            Next
        End Using
        pdf_merge_DataGridView1.AutoGenerateColumns = False
        pdf_merge_DataGridView1.DataSource = dt_pdf_merge
    End Sub

    Private Sub pdf_merge_DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles pdf_merge_DataGridView1.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex <> Entfernen.Index Then Exit Sub
        dt_pdf_merge.Rows.Remove(CType(pdf_merge_DataGridView1.Rows(e.RowIndex).DataBoundItem, DataRowView).Row)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Using xdialog As New SaveFileDialog
            xdialog.Filter = "PDF-Dateien (*.pdf)|*.pdf"
            If xdialog.ShowDialog() = DialogResult.OK Then merge_ausgabe.Text = xdialog.FileName
        End Using
    End Sub

    Private Sub stamper_color_btn_Click(sender As Object, e As EventArgs) Handles stamper_text_color_btn.Click, stamper_rectangle_color_btn.Click
        Dim xfarbe As Panel = If(sender Is stamper_text_color_btn, stamper_text_color, stamper_rectangle_color)
        Using xdialog As New ColorDialog
            xdialog.Color = xfarbe.BackColor
            If xdialog.ShowDialog() = DialogResult.OK Then xfarbe.BackColor = xdialog.Color
        End Using
    End Sub

    ' Binding the list in start_05 raises this before ValueMember is set, with a row in place of the
    ' degree value; only a degree value goes into the rows.
    Private Sub Drehen_alle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Drehen_alle.SelectedIndexChanged
        If Not TypeOf Drehen_alle.SelectedValue Is Integer Then Exit Sub
        For Each r As DataRow In dt_pdf_pages_drehen.Rows
            r.Item("Drehen") = Drehen_alle.SelectedValue
        Next
    End Sub

    ' pdf_resize takes the orientation from ReSize_hoch for the custom format too.
    Private Sub resize_Format_Leave(sender As Object, e As EventArgs) Handles resize_Format_x.Leave, resize_Format_y.Leave
        If Not IsNumeric(resize_Format_x.Text) OrElse Not IsNumeric(resize_Format_y.Text) Then Exit Sub
        If CDbl(resize_Format_x.Text) > CDbl(resize_Format_y.Text) Then
            reSize_quer.Checked = True
        Else
            ReSize_hoch.Checked = True
        End If
    End Sub

    Private Sub Panel_Click(sender As Object, e As EventArgs) Handles Panel.Click, panel_PictureBox.Click
        Panel.Visible = False
    End Sub

End Class
