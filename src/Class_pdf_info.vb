Imports System.IO
Imports iTextSharp.text.pdf
''' <summary>
''' Status line, units, the image panel and the PDF jobs behind the form that PDF.vb does not hold:
''' image extraction, signature check, stamping (manipulate) and removing restrictions.
''' </summary>
Public Class Class_pdf_info

    Public sLastError As String = ""

    ''' <summary>
    ''' Shows xtext in the status line at once, in red when xerror is True; "" clears it.
    ''' </summary>
    Public Sub status(ByVal xtext As String, Optional ByVal xerror As Boolean = False)
        With Allgemein.f.Status
            .Text = xtext
            If xerror Then
                .ForeColor = Color.Red
            Else
                .ForeColor = SystemColors.ControlText
            End If
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Points to millimetres, rounded to xdecimals places.
    ''' </summary>
    Public Function dot_to_mm(ByVal xdots As Double, ByVal xdecimals As Integer) As Double
        Return Math.Round(PDF.pdf_dot_to_mm(xdots), xdecimals)
    End Function

    Public Function mm_to_dot(ByVal xmm As Double) As Double
        Return PDF.pdf_mm_to_dot(xmm)
    End Function

    ''' <summary>
    ''' Shows ximage with xtext in the panel over the tabs; a click on the panel hides it again.
    ''' </summary>
    Public Sub panel_show(ByVal xtext As String, ByVal ximage As Image)
        With Allgemein.f
            .Panel_label.Text = xtext
            .panel_PictureBox.Image = ximage
            .Panel.Visible = True
            .Panel.BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' The JPEG-coded (DCTDecode) images among the file's objects, so also those inside form
    ''' XObjects; an image that several pages share comes once. Filters before /DCTDecode in a
    ''' filter array are undone first.
    ''' </summary>
    Public Function ExtractImages(ByVal xdatei As String) As List(Of Image)
        Dim xbilder As New List(Of Image)
        sLastError = ""
        Try
            Dim reader As New PdfReader(xdatei)
            For i As Integer = 1 To reader.XrefSize - 1
                Dim xstream As PrStream = TryCast(reader.GetPdfObject(i), PrStream)
                If IsNothing(xstream) OrElse Not PdfName.Image.Equals(xstream.Get(PdfName.Subtype)) Then Continue For
                Dim xfilter As PdfObject = PdfReader.GetPdfObject(xstream.Get(PdfName.Filter))
                Dim xfilter_liste As List(Of PdfObject) = If(TypeOf xfilter Is PdfArray, DirectCast(xfilter, PdfArray).ArrayList, New List(Of PdfObject) From {xfilter})
                If Not PdfName.Dctdecode.Equals(xfilter_liste.Last()) Then Continue For
                Dim xbytes() As Byte = PdfReader.GetStreamBytesRaw(xstream)
                For Each xname As PdfObject In xfilter_liste.Take(xfilter_liste.Count - 1)
                    If PdfName.Ascii85Decode.Equals(xname) Then xbytes = PdfReader.Ascii85Decode(xbytes)
                    If PdfName.Asciihexdecode.Equals(xname) Then xbytes = PdfReader.AsciiHexDecode(xbytes)
                    If PdfName.Flatedecode.Equals(xname) Then xbytes = PdfReader.FlateDecode(xbytes)
                Next
                xbilder.Add(Image.FromStream(New MemoryStream(xbytes)))
            Next
            reader.Close()
        Catch ex As Exception
            sLastError = ex.Message
        End Try
        Return xbilder
    End Function

    ''' <summary>
    ''' Checks each signature of the file and shows, in the status line, whether it verifies, whether
    ''' it covers the whole document, who signed and when. A file without a signature, a signature
    ''' that does not verify, or a failure sets sLastError.
    ''' </summary>
    Public Sub verifypdf(ByVal xdatei As String)
        sLastError = ""
        Try
            Dim reader As New PdfReader(xdatei)
            Dim xfelder As AcroFields = reader.AcroFields
            Dim xtext As String = ""
            If xfelder.GetSignatureNames().Count = 0 Then
                sLastError = "Die Datei '" & xdatei & "' enthält keine Signatur."
                Exit Sub
            End If
            For Each xname As String In xfelder.GetSignatureNames()
                Dim pk As PdfPkcs7 = xfelder.VerifySignature(xname)
                Dim xgueltig As Boolean = pk.Verify()
                xtext &= "Signatur '" & xname & "' " & If(xgueltig, "gültig", "ungültig") &
                    If(xfelder.SignatureCoversWholeDocument(xname), ", umfasst das ganze Dokument", ", umfasst nicht das ganze Dokument") &
                    ", signiert von " & pk.SigningCertificate.SubjectDN.ToString() & " am " & Format(pk.SignDate, "dd.MM.yyyy HH:mm:ss") & ". "
                If Not xgueltig Then sLastError = xtext
            Next
            reader.Close()
            status(Trim(xtext))
        Catch ex As Exception
            sLastError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Writes a copy of the file in "datei" with the image, the text and the rectangle of the
    ''' Manipulieren tab on all pages or on the pages listed in stamp_page, over or under the
    ''' content. Positions and sizes are in mm from the page's lower left corner. The output is
    ''' vdatei_ausgabe in batch mode, otherwise "&lt;name&gt;_manipulate.pdf" beside the source.
    ''' </summary>
    Public Function pdf_manipulate() As Boolean
        Dim xdatei As String = Allgemein.f.datei.Text
        Dim xausgabe As FileStream = Nothing
        Dim stamper As PdfStamper = Nothing
        status("", True)
        Try
            If Not File.Exists(xdatei) Then
                status("Es wurde keine Datei gewählt.", True)
                Return False
            End If
            If Allgemein.f.stamp_pages_ckb.Checked AndAlso Len(Allgemein.f.stamp_page.Text) = 0 Then
                status("Es wurden keine Seiten gewählt.", True)
                Return False
            End If

            Dim xdatei_ausgabe As String
            If vbatch_modus Then
                xdatei_ausgabe = vdatei_ausgabe
            Else
                xdatei_ausgabe = class_h_file.directory_get(xdatei) & class_h_file.filename_without_extension_get(xdatei) & "_manipulate.pdf"
            End If

            Dim xbild As iTextSharp.text.Image = Nothing
            If Len(Allgemein.f.stamp_image.Text) > 0 Then
                xbild = iTextSharp.text.Image.GetInstance(Allgemein.f.stamp_image.Text)
                xbild.ScalePercent(CSng(Class_h_form_controls.textbox_nz(Allgemein.f.stamp_image_x_ScalePercent, 100)), CSng(Class_h_form_controls.textbox_nz(Allgemein.f.stamp_image_y_ScalePercent, 100)))
                xbild.SetAbsolutePosition(CSng(mm_to_dot(Class_h_form_controls.textbox_nz(Allgemein.f.stamp_image_x, 0))), CSng(mm_to_dot(Class_h_form_controls.textbox_nz(Allgemein.f.stamp_image_y, 0))))
            End If
            Dim xschrift As BaseFont = Nothing
            If Len(Allgemein.f.stamper_text.Text) > 0 Then
                xschrift = BaseFont.CreateFont(Environment.GetEnvironmentVariable("windir") & "\fonts\" & Allgemein.f.stamper_text_font.Text, BaseFont.CP1252, BaseFont.EMBEDDED)
            End If

            Dim reader As New PdfReader(xdatei)
            xausgabe = New FileStream(xdatei_ausgabe, FileMode.Create, FileAccess.Write)
            stamper = New PdfStamper(reader, xausgabe)
            Dim xseiten As String = ";" & Replace(Allgemein.f.stamp_page.Text, " ", "") & ";"
            For i As Integer = 1 To reader.NumberOfPages
                If Allgemein.f.stamp_pages_ckb.Checked AndAlso InStr(xseiten, ";" & i & ";") = 0 Then Continue For
                Dim cb As PdfContentByte
                If Allgemein.f.stamper_under.Checked Then
                    cb = stamper.GetUnderContent(i)
                Else
                    cb = stamper.GetOverContent(i)
                End If
                If Allgemein.f.stamper_rectangle.Checked Then
                    cb.SaveState()
                    cb.SetColorFill(New iTextSharp.text.BaseColor(Allgemein.f.stamper_rectangle_color.BackColor))
                    cb.Rectangle(CSng(mm_to_dot(Class_h_form_controls.textbox_nz(Allgemein.f.stamper_rectangle_x, 0))), CSng(mm_to_dot(Class_h_form_controls.textbox_nz(Allgemein.f.stamper_rectangle_y, 0))),
                                 CSng(mm_to_dot(Class_h_form_controls.textbox_nz(Allgemein.f.stamper_rectangle_width, 0))), CSng(mm_to_dot(Class_h_form_controls.textbox_nz(Allgemein.f.stamper_rectangle_height, 0))))
                    cb.Fill()
                    cb.RestoreState()
                End If
                If Not IsNothing(xbild) Then
                    cb.AddImage(xbild)
                End If
                If Not IsNothing(xschrift) Then
                    cb.SaveState()
                    cb.BeginText()
                    cb.SetFontAndSize(xschrift, CSng(Allgemein.f.stamper_text_size.Value))
                    cb.SetColorFill(New iTextSharp.text.BaseColor(Allgemein.f.stamper_text_color.BackColor))
                    cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, Allgemein.f.stamper_text.Text, CSng(mm_to_dot(Class_h_form_controls.textbox_nz(Allgemein.f.stamper_text_x, 0))), CSng(mm_to_dot(Class_h_form_controls.textbox_nz(Allgemein.f.stamper_text_y, 0))), 0)
                    cb.EndText()
                    cb.RestoreState()
                End If
            Next
            stamper.Close()
            stamper = Nothing
            status("Die Datei '" & xdatei_ausgabe & "' wurde erstellt.", False)
            If Not vbatch_modus Then Call Class_h.shell_run(xdatei_ausgabe, False, "")
            Return True
        Catch ex As Exception
            status(Err.Description, True)
            Return False
        Finally
            Try
                If Not IsNothing(stamper) Then stamper.Close()
            Catch ex As Exception
            End Try
            If Not IsNothing(xausgabe) Then xausgabe.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes "&lt;name&gt;_entsperrt.pdf" beside the file in "datei": the same pages, without
    ''' encryption and so without the owner password's restrictions. A file with a user password
    ''' cannot be opened here.
    ''' </summary>
    Public Function pdf_beschränkungen_aufheben() As Boolean
        Dim xdatei As String = Allgemein.f.datei.Text
        Dim doc As iTextSharp.text.Document = Nothing
        status("", True)
        Try
            If Not File.Exists(xdatei) Then
                status("Es wurde keine Datei gewählt.", True)
                Return False
            End If
            Dim xdatei_ausgabe As String = class_h_file.directory_get(xdatei) & class_h_file.filename_without_extension_get(xdatei) & "_entsperrt.pdf"
            ' Without this the library refuses to import pages of a file opened without the owner
            ' password.
            PdfReader.AllowOpenWithFullPermissions = True
            Dim reader As New PdfReader(xdatei)
            doc = New iTextSharp.text.Document(reader.GetPageSizeWithRotation(1))
            Dim copy As New PdfCopy(doc, New FileStream(xdatei_ausgabe, FileMode.Create))
            doc.Open()
            For i As Integer = 1 To reader.NumberOfPages
                copy.AddPage(copy.GetImportedPage(reader, i))
            Next
            doc.Close()
            doc = Nothing
            status("Die Datei '" & xdatei_ausgabe & "' wurde ohne Beschränkungen erstellt.", False)
            Call Class_h.shell_run(xdatei_ausgabe, False, "")
            Return True
        Catch ex As Exception
            status(Err.Description, True)
            Return False
        Finally
            PdfReader.AllowOpenWithFullPermissions = False
            Try
                If Not IsNothing(doc) Then doc.Close()
            Catch ex As Exception
            End Try
        End Try
    End Function

End Class
