''' <summary>
''' Reads, inspects and rewrites PDF files with iTextSharp, driving one form reached through
''' Allgemein.f. pdf_einlesen opens a file, fills the form's metadata fields and three shared
''' DataTables (per-page formats, distinct formats and per-page rotation choices), binds the two
''' grids and loads page 1 through pdf_seite_einlesen, which also renders a preview via
''' pdf_seitenvorschau. The cut, merge, split, resize and rotate operations each read the source
''' with a fresh PdfReader and stamp imported pages onto a new Document with AddTemplate. Each then
''' closes the document and opens the result. pdf_rotate depends on dt_pdf_pages_drehen having been
''' filled by pdf_einlesen for the same file and then edited in the rotation grid. Errors and
''' results are reported through the status method of Class_pdf_info rather than thrown to the
''' caller.
''' </summary>
Module PDF
    ''' <summary>
    ''' Module-wide Class_pdf_info instance that most methods here use for status messages, and that
    ''' pdf_resize also uses for its mm_to_dot conversion. pdf_signieren and pdf_verify declare a
    ''' local of the same name, so inside them the local instance is used instead. Other methods
    ''' create a separate cl_info for conversions or extraction.
    ''' </summary>
    Dim cl_pdf As New Class_pdf_info

    ''' <summary>
    ''' Loads a PDF's summary into the form. Everything is reset first; then the page count,
    ''' encryption and permission flags, metadata and PDF version are read, and the three module
    ''' tables are rebuilt from each page's crop box and rotation. It must run before pdf_rotate for
    ''' the same file, because pdf_rotate looks up every page in the rotation table filled here. It
    ''' ends by binding both grids and reading page 1 in detail, which opens the file a second time.
    ''' </summary>
    Public Sub pdf_einlesen(xdatei As String)
        ' Resetting before the reader is opened means an unreadable file leaves empty fields
        ' rather than the values of the previously loaded document.
        pdf_rücksetzen()
        ' This local instance is used here only for dot_to_mm; status output still goes through
        ' the module's cl_pdf.
        Dim cl_info As New Class_pdf_info


        Dim PDFFile As iTextSharp.text.pdf.PdfReader = Nothing

        Try
            PDFFile = New iTextSharp.text.pdf.PdfReader(xdatei)
        Catch ex As Exception
            ' Any failure of the reader constructor ends the load here with the exception text,
            ' before any field or table is filled.
            cl_pdf.status(Err.Description, True)
            Exit Sub
        End Try
        'anzahl seiten
        Dim pages_no As Integer = PDFFile.NumberOfPages

        Dim xformat As String

        With Allgemein.f
            ' The spinner's Minimum is raised to 1 before Maximum and Value are set, so assigning
            ' Value = 1 falls inside the range; a NumericUpDown throws when Value is set outside
            ' Minimum..Maximum. For a 12-page file the spinner then allows 1 to 12.
            .seiten.Text = pages_no
            .seite.Minimum = 1
            .seite.Maximum = pages_no
            .seite.Value = 1

            .Ckb_encrypted.Checked = PDFFile.IsEncrypted()
            .chk_FullPermissions.Checked = PDFFile.IsOpenedWithFullPermissions

            Try
                ' Each metadata key has its own empty Try. A document whose info dictionary lacks
                ' a key makes that lookup throw, which leaves only that field blank, as
                ' pdf_rücksetzen left it, instead of aborting the whole load.
                .meta_Creator.Text = PDFFile.Info.Item("Creator").ToString
            Catch ex As Exception
            End Try
            Try
                .meta_producer.Text = PDFFile.Info.Item("Producer").ToString
            Catch ex As Exception
            End Try
            Try
                .meta_author.Text = PDFFile.Info.Item("Author").ToString
            Catch ex As Exception
            End Try
            Try
                .meta_subject.Text = PDFFile.Info.Item("Subject").ToString
            Catch ex As Exception
            End Try
            Try
                .meta_keywords.Text = PDFFile.Info.Item("Keywords").ToString
            Catch ex As Exception
            End Try

            Try
                .meta_title.Text = PDFFile.Info.Item("Title").ToString
            Catch ex As Exception
            End Try

            .version.Text = PDFFile.PdfVersion.ToString

            ' The three tables are shared module state and are emptied here, so a reload never
            ' appends to a previous document's rows; the format combo and the differing-formats
            ' box are reset along with them.
            dt_pdf_pages.Clear()
            dt_pdf_pages_gruppiert.Clear()
            dt_pdf_pages_drehen.Clear()
            .seiten_formate_combo.Items.Clear()
            .format_unterschiedlich.Checked = False
            .format_unterschiedlich.Enabled = False
            ' The crop box of page 1 is the reference size. Any page whose crop width or height
            ' differs from it marks the document as having different formats. Rotation is not
            ' compared, so pages of equal size with different rotation do not set the flag.
            Dim page_height As Single = PDFFile.GetCropBox(1).Height
            Dim page_width As Single = PDFFile.GetCropBox(1).Width
            Dim format_unterschiedlich As Boolean = False
            For i As Integer = 1 To pages_no
                Dim dr As DataRow
                dr = dt_pdf_pages.NewRow
                dr("Seite") = i
                ' Crop sizes are stored both in points and, with three decimals, in mm; the page
                ' grid hides the point columns and shows the mm ones.
                dr("crop_width") = PDFFile.GetCropBox(i).Width
                dr("crop_height") = PDFFile.GetCropBox(i).Height
                dr("Rotation") = PDFFile.GetPageRotation(i)
                dr("crop_width_mm") = cl_info.dot_to_mm(PDFFile.GetCropBox(i).Width, 3)
                dr("crop_height_mm") = cl_info.dot_to_mm(PDFFile.GetCropBox(i).Height, 3)

                ' The format key combines the mm size with the page rotation, so two pages of the
                ' same size but with rotations 0 and 90 get different keys. The same string serves
                ' as the group key below, as the combo entry, and as the value that
                ' pdf_seiten_gridview_füllen filters on.
                xformat = cl_info.dot_to_mm(PDFFile.GetCropBox(i).Width, 3) & "x" & cl_info.dot_to_mm(PDFFile.GetCropBox(i).Height, 3) & " / " & PDFFile.GetPageRotation(i) & "°"
                dr("Format") = xformat
                dt_pdf_pages.Rows.Add(dr)

                Dim xview As New DataView
                xview.Table = dt_pdf_pages_gruppiert
                ' A view over the distinct-format table checks whether this key is already
                ' present. Only the first page with a given key adds a row, so the combo lists
                ' each format once, in the order of its first page.
                xview.RowFilter = "Format = '" & xformat & "'"

                If xview.Count = 0 Then
                    dr = dt_pdf_pages_gruppiert.NewRow
                    dr("Format") = xformat
                    dt_pdf_pages_gruppiert.Rows.Add(dr)
                End If


                'unterschiedliche Seitenformate
                If page_width <> PDFFile.GetCropBox(i).Width Then
                    format_unterschiedlich = True
                End If

                If page_height <> PDFFile.GetCropBox(i).Height Then
                    format_unterschiedlich = True
                End If

                'Drehüberwachung
                Dim dr_drehen As DataRow
                ' Each page gets a rotation row with drehen 0, meaning unchanged. Seite_drehen
                ' carries the page number that pdf_rotate filters on, and the grid's combo column
                ' edits drehen.
                dr_drehen = dt_pdf_pages_drehen.NewRow
                dr_drehen("Seite_drehen") = i
                dr_drehen("Format_drehen") = xformat
                dr_drehen("drehen") = 0
                dt_pdf_pages_drehen.Rows.Add(dr_drehen)

            Next
            ' Assigned after the loop so the box reflects all pages; it stays disabled, as set
            ' above, and serves only as an indicator.
            .format_unterschiedlich.Checked = format_unterschiedlich
            For i As Integer = 0 To dt_pdf_pages_gruppiert.Rows.Count - 1
                .seiten_formate_combo.Items.Add(dt_pdf_pages_gruppiert.Rows(i).Item("Format"))
            Next
        End With

        ' The grids are bound only after the tables are complete; page 1 is then loaded for the
        ' detail fields and the preview.
        pdf_seiten_gridview_füllen()
        pdf_drehen_gridview_füllen()
        pdf_seite_einlesen(xdatei, 1)

    End Sub
    ''' <summary>
    ''' Binds the page grid either to the whole page table or to a DataView filtered on the format
    ''' picked in the combo. The unfiltered table is used when the 'all formats' option is checked
    ''' or the combo text is empty, so an empty selection never hides every row.
    ''' </summary>
    Public Sub pdf_seiten_gridview_füllen()
        With Allgemein.f.DataGridView_seiten
            .BackgroundColor = Color.White
            .ReadOnly = True
            .AutoGenerateColumns = True
            .AllowDrop = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False


            If Allgemein.f.seiten_format_alle.Checked = True Then
                .DataSource = dt_pdf_pages
            Else
                If Len(Allgemein.f.seiten_formate_combo.Text) = 0 Then
                    .DataSource = dt_pdf_pages
                Else
                    Dim xview As New DataView
                    xview.Table = dt_pdf_pages
                    ' Quotes in the combo text are doubled, as string literals in a DataView row
                    ' filter require; a text a'b becomes the literal 'a''b'. The combo holds the
                    ' same keys stored in the Format column, so a picked entry matches exactly its
                    ' pages.
                    xview.RowFilter = "Format = '" & Replace(Allgemein.f.seiten_formate_combo.Text, "'", "''") & "'"
                    .DataSource = xview

                End If
            End If
        End With
        ' Column settings are applied after each binding, so they act on the columns generated for
        ' the data source just set.
        pdf_seiten_gridview_view()
    End Sub
    Public Sub pdf_seiten_gridview_view()

        ' Hides the row key, the format key and the raw point sizes. Looking up a column name the
        ' bound table does not have returns Nothing, and the property access then throws.
        Allgemein.f.DataGridView_seiten.Columns("ID").Visible = False
        Allgemein.f.DataGridView_seiten.Columns("Format").Visible = False

        Allgemein.f.DataGridView_seiten.Columns("crop_width").Visible = False
        Allgemein.f.DataGridView_seiten.Columns("crop_height").Visible = False


        ' The mm columns show two decimals, right-aligned; a stored value of 209.906 displays as
        ' 209.91 while the table keeps the full value.
        With Allgemein.f.DataGridView_seiten.Columns("crop_width_mm")
            .Width = 150
            .DefaultCellStyle.Format = "0.00"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Allgemein.f.DataGridView_seiten.Columns("crop_height_mm")
            .Width = 150
            .DefaultCellStyle.Format = "0.00"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    ''' <summary>
    ''' Binds the rotation grid to dt_pdf_pages_drehen with AutoGenerateColumns off, so the grid
    ''' must already contain columns named ID_drehen, Seite_drehen, Format_drehen and drehen. The
    ''' drehen column is a combo whose list comes from dt_combo_drehen; it stores drehen_grad and
    ''' shows drehen_text.
    ''' </summary>
    Public Sub pdf_drehen_gridview_füllen()
        Dim xview As New DataView

        xview.Table = dt_combo_drehen

        Dim cbo As DataGridViewComboBoxColumn = Allgemein.f.DataGridView_drehen.Columns("drehen")
        ' The combo's list is attached before the rows are bound, so each cell's drehen value (0
        ' after pdf_einlesen) can be looked up among the drehen_grad values when the cells are
        ' first shown. A value with no matching entry makes the grid raise DataError.
        cbo.DataSource = xview
        cbo.ValueMember = "drehen_grad"
        cbo.DisplayMember = "drehen_text"

        With Allgemein.f.DataGridView_drehen
            .BackgroundColor = Color.White
            .AutoGenerateColumns = False
            .AllowDrop = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .DataSource = dt_pdf_pages_drehen
            ' The 'rotate all' combo and its label are shown only while the rotation table has
            ' rows, that is, after a document with pages was loaded.
            If dt_pdf_pages_drehen.Rows.Count > 0 Then
                Allgemein.f.Drehen_alle.Visible = True
                Allgemein.f.Drehen_alle_text.Visible = True
            Else
                Allgemein.f.Drehen_alle.Visible = False
                Allgemein.f.Drehen_alle_text.Visible = False
            End If
        End With
        pdf_drehen_seiten_gridview_view()
    End Sub
    Public Sub pdf_drehen_seiten_gridview_view()
        ' Page number and format cells are read-only, so only the drehen choice can be edited;
        ' pdf_rotate reads just Seite_drehen and drehen from this table.
        Allgemein.f.DataGridView_drehen.Columns("ID_drehen").Visible = False

        With Allgemein.f.DataGridView_drehen.Columns("Seite_drehen")
            .Visible = True
            .ReadOnly = True
        End With


        With Allgemein.f.DataGridView_drehen.Columns("Format_drehen")
            .Visible = True
            .ReadOnly = True
            .Width = 250
        End With

        With Allgemein.f.DataGridView_drehen.Columns("drehen")
            .Visible = True
            .Width = 150
        End With
    End Sub
    ''' <summary>
    ''' Writes '&lt;name&gt;_beschnitten.pdf' next to the source with every page sized to its crop
    ''' box, so content outside the crop box is no longer part of the page. Each page is imported as
    ''' a template and placed so that the crop box lands at the new page's origin. Pages with
    ''' rotation 90 or 270 get swapped dimensions and a rotating transform instead of a rotation
    ''' entry.
    ''' </summary>
    Public Sub pdf_cut(xdatei As String)
        Dim PDFFile As iTextSharp.text.pdf.PdfReader = Nothing
        Dim doc As iTextSharp.text.Document = Nothing
        Dim writer As iTextSharp.text.pdf.PdfWriter = Nothing
        Dim page As iTextSharp.text.pdf.PdfImportedPage = Nothing
        Dim cb As iTextSharp.text.pdf.PdfContentByte = Nothing

        ' The status is cleared first so a message left by an earlier operation does not stand
        ' next to this run's result.
        cl_pdf.status("", True)
        Try


            If System.IO.File.Exists(xdatei) = False Then
                cl_pdf.status("Es wurden keine Datei gewählt. ", True)
                Exit Sub
            End If


            Dim filename As String = class_h_file.filename_without_extension_get(xdatei)
            Dim directory As String = class_h_file.directory_get(xdatei)

            ' For C:\docs\plan.pdf the output is plan_beschnitten.pdf in the folder returned by
            ' directory_get. FileMode.Create below overwrites an existing file of that name.
            filename &= "_beschnitten.pdf"
            '*****************************************************************************************

            Try
                PDFFile = New iTextSharp.text.pdf.PdfReader(xdatei)
            Catch ex As Exception
                cl_pdf.status(Err.Description, True)
                Exit Sub
            End Try

            'anzahl seiten
            Dim pages_no As Integer = PDFFile.NumberOfPages

            doc = New iTextSharp.text.Document()
            writer = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New System.IO.FileStream(directory & filename, System.IO.FileMode.Create))

            ' Author, creator and subject are set to empty strings and only the creation date is
            ' filled, all before Open starts the document; page size and margins are then set per
            ' page.
            With doc
                .AddAuthor("")
                .AddCreationDate()
                .AddCreator("")
                .AddSubject("")
                .Open()

            End With

            ' Templates are drawn on the writer's direct content, which belongs to the page most
            ' recently started by NewPage; the document's margins and layout flow play no part in
            ' where they land.
            cb = writer.DirectContent

            For i As Integer = 1 To pages_no
                page = writer.GetImportedPage(PDFFile, i)
                ' All four offsets stay 0 and both factors stay 1 in this method, so each new page
                ' is exactly the crop box and the transforms below do not scale. The formulas keep
                ' the same shape as in pdf_resize, where a border and a factor are filled in.
                Dim offsetx_cut_left As Single = 0
                Dim offsetx_cut_right As Single = 0
                Dim offsety_cut_top As Single = 0
                Dim offsety_cut_bottom As Single = 0

                Dim faktor_y As Double = 1
                Dim faktor_x As Double = 1


                Dim page_rotation As Integer = PDFFile.GetPageRotation(i)

                Dim cropbox_width As Single = PDFFile.GetCropBox(i).Width
                Dim cropbox_height As Single = PDFFile.GetCropBox(i).Height
                Dim cropbox_x As Single = PDFFile.GetCropBox(i).Left
                Dim cropbox_y As Single = PDFFile.GetCropBox(i).Bottom

                Dim cropbox_x_real As Single
                Dim cropbox_y_real As Single

                'unterschieldlich, da PDF gedreht ist. Nicht immer die selben Werte. Mit dem Drucker getestet.
                Select Case page_rotation
                    ' For rotation 90 the crop box's Left and Bottom swap roles and change sign:
                    ' Left 20 and Bottom 30 give x_real -30 and y_real -20. Rotation 270 and 0
                    ' take Left and Bottom as they are.
                    Case 90
                        cropbox_x_real = cropbox_y * -1
                        cropbox_y_real = cropbox_x * -1

                    Case 270
                        cropbox_x_real = cropbox_x
                        cropbox_y_real = cropbox_y
                    Case Else
                        cropbox_x_real = cropbox_x
                        cropbox_y_real = cropbox_y
                End Select


                Dim page_width As Single = cropbox_width + offsetx_cut_left + offsetx_cut_right
                Dim page_height As Single = cropbox_height + offsety_cut_top + offsety_cut_bottom

                ' A page shown with rotation 90 or 270 is the crop box turned on its side, so
                ' width and height swap: a 595 x 842 crop box becomes an 842 x 595 page.
                If page_rotation = 90 Or page_rotation = 270 Then
                    Dim page_width_temp As Single = page_width
                    page_width = page_height
                    page_height = page_width_temp
                End If

                ' Size and zero margins must be set before NewPage, because iTextSharp applies
                ' them to the page that NewPage starts, not to the page already open.
                Dim recht As New iTextSharp.text.Rectangle(page_width, page_height)
                doc.SetPageSize(recht)
                doc.SetMargins(0, 0, 0, 0)
                doc.NewPage()


                page = writer.GetImportedPage(PDFFile, i)
                Select Case page_rotation
                    Case 90
                        ' The matrix 0, -1, 1, 0 turns the content a quarter turn clockwise (x' =
                        ' y + e, y' = -x + f). With a crop box at Left 20, Bottom 30, size 595 x
                        ' 842, e = -30 and f = 595 + 20 = 615. The corner (20, 30) then lands at
                        ' (0, 595) and (615, 872) at (842, 0), exactly filling the 842 x 595 page.
                        cb.AddTemplate(page, 0, faktor_y * -1, faktor_x, 0, cropbox_x_real + offsetx_cut_left, cropbox_width * faktor_y - cropbox_y_real + offsety_cut_top)
                    Case 270
                        ' The matrix 0, 1, -1, 0 turns the content a quarter turn counterclockwise
                        ' (x' = -y + e, y' = x + f). For a 595 x 842 crop box at 0, 0, e = 842 and
                        ' f = 0, so (0, 0) goes to (842, 0) and (595, 842) goes to (0, 595).
                        cb.AddTemplate(page, 0, faktor_y, faktor_x * -1, 0, cropbox_height * faktor_x + cropbox_y_real + offsetx_cut_left, -cropbox_x_real + offsety_cut_top)
                    Case 0
                        ' With no rotation this is a pure shift by minus Left and minus Bottom: a
                        ' crop box starting at (20, 30) moves to the origin, and everything left
                        ' of or below it falls outside the page.
                        cb.AddTemplate(page, faktor_y, 0, 0, faktor_x, -cropbox_x_real + offsetx_cut_left, -cropbox_y_real + offsety_cut_top)
                    Case Else
                        ' Any other rotation value, such as 180, gets a message box and no
                        ' template for that page; the loop then continues with the next page.
                        MsgBox("Ungültige Rotation: " & page_rotation)
                End Select

            Next
            ' Closing the document finishes the PDF and closes the output stream passed to
            ' GetInstance; only then is the file complete for shell_run to open.
            doc.Close()
            cl_pdf.status("Die Datei '" & filename & "' wurde erstellt.", False)
            Call class_h.shell_run(directory & filename, False, "")

        Catch ex As Exception
            cl_pdf.status(Err.Description, True)
        End Try
    End Sub


    ''' <summary>
    ''' Concatenates the files listed in dt_pdf_merge, in row order, into the path typed in
    ''' merge_ausgabe. An empty output path or fewer than two rows stops the run before the output
    ''' is created. Pages are placed exactly as in pdf_cut, so each output page keeps its source
    ''' page's crop size, with rotation 90 or 270 turned into the content. A source that cannot be
    ''' opened stops the run after the earlier files were written.
    ''' </summary>
    Public Sub pdf_merge()
        cl_pdf.status("", True)
        Dim PDFFile As iTextSharp.text.pdf.PdfReader = Nothing
        Dim doc As iTextSharp.text.Document = Nothing
        Dim writer As iTextSharp.text.pdf.PdfWriter = Nothing
        Dim page As iTextSharp.text.pdf.PdfImportedPage = Nothing
        Dim cb As iTextSharp.text.pdf.PdfContentByte = Nothing
        Dim xausgabe As System.IO.FileStream = Nothing
        Try
            If Len(Allgemein.f.merge_ausgabe.Text) = 0 Then
                cl_pdf.status("Es wurde keine Ausgabedatei gewählt.", True)
                Exit Sub
            End If

            If dt_pdf_merge.Rows.Count = 0 Then
                cl_pdf.status("Es wurden keine Dateien gewählt.", True)
                Exit Sub
            End If

            If dt_pdf_merge.Rows.Count = 1 Then
                cl_pdf.status("Es wurde nur eine Datei gewählt.", True)
                Exit Sub
            End If

            Dim xdatei_ausgabe As String = Allgemein.f.merge_ausgabe.Text

            doc = New iTextSharp.text.Document()
            ' The stream is held in xausgabe, unlike in pdf_cut, so the Finally block can close it
            ' after an error or an early Exit Sub; leaving a Try block with Exit Sub still runs
            ' Finally.
            xausgabe = New System.IO.FileStream(xdatei_ausgabe, System.IO.FileMode.Create)
            writer = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, xausgabe)

            With doc
                .AddAuthor("")
                .AddCreationDate()
                .AddCreator("")
                .AddSubject("")
                .Open()
            End With
            cb = writer.DirectContent


            For j As Integer = 0 To dt_pdf_merge.Rows.Count - 1
                ' Dateiname holds the path of one source file per row; the reader variable is
                ' reused for each file in turn.
                Dim xdatei_quelle As String = dt_pdf_merge.Rows(j).Item("Dateiname")
                Try
                    PDFFile = New iTextSharp.text.pdf.PdfReader(xdatei_quelle)
                Catch ex As Exception
                    cl_pdf.status(Err.Description, True)
                    Exit Sub
                End Try

                'anzahl seiten
                Dim pages_no As Integer = PDFFile.NumberOfPages


                For i As Integer = 1 To pages_no

                    page = writer.GetImportedPage(PDFFile, i)

                    ' As in pdf_cut, the offsets stay 0 and the factors stay 1, so each page keeps
                    ' its crop size.
                    Dim offsetx_mm_merge_links As Single = 0
                    Dim offsetx_mm_merge_right As Single = 0
                    Dim offsety_mm_merge_top As Single = 0
                    Dim offsety_mm_merge_bottom As Single = 0

                    Dim faktor_y As Double = 1
                    Dim faktor_x As Double = 1


                    Dim page_rotation As Integer = PDFFile.GetPageRotation(i)

                    Dim cropbox_width As Single = PDFFile.GetCropBox(i).Width
                    Dim cropbox_height As Single = PDFFile.GetCropBox(i).Height
                    Dim cropbox_x As Single = PDFFile.GetCropBox(i).Left
                    Dim cropbox_y As Single = PDFFile.GetCropBox(i).Bottom

                    Dim cropbox_x_real As Single
                    Dim cropbox_y_real As Single


                    ' This is the same corner mapping as in pdf_cut: for rotation 90, Left and
                    ' Bottom swap roles and change sign.
                    Select Case page_rotation
                        Case 90
                            cropbox_x_real = cropbox_y * -1
                            cropbox_y_real = cropbox_x * -1

                        Case 270
                            ' As in pdf_cut: the content is shifted down by the crop box's Left.
                            cropbox_x_real = cropbox_x
                            cropbox_y_real = cropbox_y
                        Case Else
                            cropbox_x_real = cropbox_x
                            cropbox_y_real = cropbox_y
                    End Select

                    Dim page_width As Single = cropbox_width + offsetx_mm_merge_links + offsetx_mm_merge_right
                    Dim page_height As Single = cropbox_height + offsety_mm_merge_top + offsety_mm_merge_bottom

                    ' Turned pages swap width and height; a 595 x 842 page at rotation 90 gives an
                    ' 842 x 595 page.
                    If page_rotation = 90 Or page_rotation = 270 Then
                        Dim page_width_temp As Single = page_width
                        page_width = page_height
                        page_height = page_width_temp
                    End If

                    Dim recht As New iTextSharp.text.Rectangle(page_width, page_height)
                    doc.SetPageSize(recht)
                    doc.SetMargins(0, 0, 0, 0)
                    doc.NewPage()


                    page = writer.GetImportedPage(PDFFile, i)
                    Select Case page_rotation
                        Case 90
                            ' The three transforms match pdf_cut's: a clockwise quarter turn for
                            ' 90, a counterclockwise one for 270, and a plain shift to the crop
                            ' box origin for 0. The worked numbers there hold here unchanged.
                            cb.AddTemplate(page, 0, faktor_y * -1, faktor_x, 0, cropbox_x_real + offsetx_mm_merge_links, cropbox_width * faktor_y - cropbox_y_real + offsety_mm_merge_top)
                        Case 270
                            cb.AddTemplate(page, 0, faktor_y, faktor_x * -1, 0, cropbox_height * faktor_x + cropbox_y_real + offsetx_mm_merge_links, -cropbox_x_real + offsety_mm_merge_top)
                        Case 0
                            cb.AddTemplate(page, faktor_y, 0, 0, faktor_x, -cropbox_x_real + offsetx_mm_merge_links, -cropbox_y_real + offsety_mm_merge_top)
                        Case Else
                            ' Other rotations show a message and leave that page without content;
                            ' the merge continues with the next page.
                            MsgBox("Ungültige Rotation: " & page_rotation)
                    End Select
                Next
            Next
            doc.Close()
            cl_pdf.status("Die Datei '" & xdatei_ausgabe & "' wurde erstellt.", False)
            Call class_h.shell_run(xdatei_ausgabe, False, "")

        Catch ex As Exception
            cl_pdf.status(Err.Description, True)
        Finally
            ' A run that stops early leaves the output incomplete, but the file is released.
            If Not IsNothing(xausgabe) Then xausgabe.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Turns an image file into a one-page PDF of the same physical size, written next to it with
    ''' the extension changed to .pdf, and then points the form's datei field at the new file. The
    ''' pixel size is divided by DPI / 72 to give points: 2480 x 3508 pixels at 300 DPI become 595.2
    ''' x 841.92 points.
    ''' </summary>
    Public Sub pdf_from_image(xdatei As String)
        Try
            Dim y, x, resolution_y, resolution_x As Single
            Dim image01 As Image = Image.FromFile(xdatei)
            y = image01.Height 'Höhe in Pixel
            x = image01.Width   'Breite in Pixel
            ' A resolution of 0 falls back to 96 DPI, because the division below would otherwise
            ' yield an infinite size; at 96 DPI one pixel is 0.75 points.
            resolution_x = If(image01.HorizontalResolution = 0, 96, image01.HorizontalResolution)  'Horziontale Auflöung Ausdehnung in DPI
            resolution_y = If(image01.VerticalResolution = 0, 96, image01.VerticalResolution)    'Vertikale Auflösung Ausdehnung in DPI
            ' The System.Drawing image is disposed as soon as its sizes are read. Image.FromFile
            ' keeps the file open until then, and iTextSharp reads the same file again below.
            image01.Dispose()

            'Ausdehnung in Punkt bei 72 DPI
            y = y / (resolution_y / 72)
            x = x / (resolution_x / 72)

            ' photo.png gives photo.pdf in the same folder; FileMode.Create overwrites an existing
            ' file of that name.
            Dim pdf As String = System.IO.Path.ChangeExtension(xdatei, ".pdf")
            Dim doc As New iTextSharp.text.Document
            Dim writer As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New System.IO.FileStream(pdf, System.IO.FileMode.Create))

            With doc
                .AddAuthor("")
                .AddCreationDate()
                .AddCreator("")
                .AddSubject("")
                .Open()
            End With

            ' The page has exactly the image's size and zero margins, so nothing surrounds the
            ' image.
            Dim rect As New iTextSharp.text.Rectangle(x, y)
            doc.SetPageSize(rect)
            doc.SetMargins(0, 0, 0, 0)
            doc.NewPage()


            Dim xbild As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(xdatei)
            ' ScaleToFit keeps the aspect ratio and scales the image to the page size computed
            ' above, so it fills the page whatever DPI iTextSharp reads from the file itself.
            xbild.ScaleToFit(x, y)
            doc.Add(xbild)

            doc.Close()
            ' Setting datei makes the new PDF the file that pdf_signieren, pdf_verify,
            ' pdf_extract_images and pdf_get_content work on next.
            Allgemein.f.datei.Text = pdf
            Call class_h.shell_run(pdf, False, "")

        Catch ex As Exception
            cl_pdf.status(Err.Description, True)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a subset of pages into '&lt;name&gt;_split.pdf' beside the source; Split_pages gives
    ''' them as ';'-separated page numbers or from-to ranges. The whole list is validated before the
    ''' output is created, so a rejected entry writes nothing. Pages come out in document order and
    ''' each at most once, whatever order or repetition the input has: '5;1-3;2' writes pages 1, 2,
    ''' 3 and 5.
    ''' </summary>
    Public Sub pdf_split(xdatei As String)
        Dim PDFFile As iTextSharp.text.pdf.PdfReader = Nothing
        Dim doc As iTextSharp.text.Document = Nothing
        Dim writer As iTextSharp.text.pdf.PdfWriter = Nothing
        Dim page As iTextSharp.text.pdf.PdfImportedPage = Nothing
        Dim cb As iTextSharp.text.pdf.PdfContentByte = Nothing

        cl_pdf.status("", True)
        Try

            If System.IO.File.Exists(xdatei) = False Then
                cl_pdf.status("Es wurden keine Datei gewählt. ", True)
                Exit Sub
            End If

            If Len(Allgemein.f.Split_pages.Text) = 0 Then
                cl_pdf.status("Es wurden keine Seiten gewählt. ", True)
                Exit Sub
            End If

            Dim pages As String = Allgemein.f.Split_pages.Text
            ' One trailing ';' is dropped so that Split does not return an empty last entry. An
            ' empty entry elsewhere, as in '1;;3', is neither numeric nor contains '-', so it is
            ' skipped without a message.
            If Right(pages, 1) = ";" Then
                pages = Left(pages, Len(pages) - 1)
            End If

            Dim seiten_angaben() As String = Split(pages, ";")
            ' xseiten starts with ';' and each page appends 'n;', giving for example ';1;2;3;'.
            ' The lookup below can therefore match ';' & i & ';' exactly, and page 2 never matches
            ' inside ';12;'.
            Dim xseiten As String = ";"
            'pagenumber;pagenumer;from-to


            Try
                'anzahl seiten
                PDFFile = New iTextSharp.text.pdf.PdfReader(xdatei)
            Catch ex As Exception
                cl_pdf.status(Err.Description, True)
                Exit Sub
            End Try



            ' pages_no is read before parsing so that each number and each range end can be
            ' checked against the real page count.
            Dim pages_no As Integer = PDFFile.NumberOfPages


            Try
                For i As Integer = 0 To UBound(seiten_angaben)
                    Dim page_nr As Integer = 0
                    ' A plain number must lie between 1 and the page count; 0 or a number above it
                    ' stops the split with a message naming the entry.
                    If IsNumeric(seiten_angaben(i)) = True Then
                        page_nr = CInt(seiten_angaben(i))
                        If page_nr = 0 Then
                            cl_pdf.status("Seite konnte nicht ermittelt werden (" & seiten_angaben(i) & "). ", True)
                            Exit Sub
                        End If

                        If page_nr > pages_no Then
                            cl_pdf.status("Ungültige Seitenangabe, max. " & pages_no & " Seiten (" & seiten_angaben(i) & "). ", True)
                            Exit Sub
                        End If
                        xseiten = xseiten & page_nr & ";"
                    Else
                        ' A range is split at its first '-', so '3-7' adds pages 3 to 7. A side
                        ' that is not a number makes CInt throw, and the surrounding Try turns
                        ' that into the 'could not be determined' message. A non-numeric entry
                        ' without '-' is ignored.
                        If InStr(seiten_angaben(i), "-") > 0 Then
                            Dim page_from As Integer
                            page_from = CInt(Left(seiten_angaben(i), InStr(seiten_angaben(i), "-") - 1))
                            Dim page_to As Integer
                            page_to = CInt(Mid(seiten_angaben(i), InStr(seiten_angaben(i), "-") + 1))
                            If page_from = 0 Or page_to = 0 Then
                                cl_pdf.status("Seite konnte nicht ermittelt werden (" & seiten_angaben(i) & "). ", True)
                                Exit Sub
                            End If
                            ' A reversed range such as '7-3' is rejected rather than swapped;
                            ' either end above the page count is rejected too.
                            If page_from > page_to Then
                                cl_pdf.status("Seite konnte nicht ermittelt werden (" & seiten_angaben(i) & "). ", True)
                                Exit Sub
                            End If
                            If page_from > pages_no Then
                                cl_pdf.status("Ungültige Seitenangabe, max. " & pages_no & " Seiten (" & seiten_angaben(i) & "). ", True)
                                Exit Sub
                            End If
                            If page_to > pages_no Then
                                cl_pdf.status("Ungültige Seitenangabe, max. " & pages_no & " Seiten (" & seiten_angaben(i) & "). ", True)
                                Exit Sub
                            End If
                            For j As Integer = page_from To page_to
                                xseiten = xseiten & j & ";"
                            Next
                        End If

                    End If

                Next

            Catch ex As Exception
                cl_pdf.status("Seiten konnte nicht ermittelt werden (" & Err.Description & "). ", True)
                Exit Sub
            End Try

            ' plan.pdf gives plan_split.pdf in the same folder, overwritten if it already exists.
            Dim filename As String = class_h_file.filename_without_extension_get(xdatei)

            filename &= "_split.pdf"
            Dim directory As String = class_h_file.directory_get(xdatei)


            doc = New iTextSharp.text.Document()
            writer = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New System.IO.FileStream(directory & filename, System.IO.FileMode.Create))

            With doc
                .AddAuthor("")
                .AddCreationDate()
                .AddCreator("")
                .AddSubject("")
                .Open()

            End With

            cb = writer.DirectContent

            For i As Integer = 1 To pages_no
                ' Only pages whose number occurs in xseiten are copied. Sizing and placement then
                ' follow pdf_cut exactly, so each copied page keeps its crop size and turned pages
                ' get the rotating transform.
                If InStr(xseiten, ";" & i & ";") > 0 Then
                    page = writer.GetImportedPage(PDFFile, i)
                    Dim offsetx_cut_left As Single = 0
                    Dim offsetx_cut_right As Single = 0
                    Dim offsety_cut_top As Single = 0
                    Dim offsety_cut_bottom As Single = 0

                    Dim faktor_y As Double = 1
                    Dim faktor_x As Double = 1


                    Dim page_rotation As Integer = PDFFile.GetPageRotation(i)

                    Dim cropbox_width As Single = PDFFile.GetCropBox(i).Width
                    Dim cropbox_height As Single = PDFFile.GetCropBox(i).Height
                    Dim cropbox_x As Single = PDFFile.GetCropBox(i).Left
                    Dim cropbox_y As Single = PDFFile.GetCropBox(i).Bottom

                    Dim cropbox_x_real As Single
                    Dim cropbox_y_real As Single


                    Select Case page_rotation
                        Case 90
                            cropbox_x_real = cropbox_y * -1
                            cropbox_y_real = cropbox_x * -1

                        Case 270
                            cropbox_x_real = cropbox_x
                            cropbox_y_real = cropbox_y
                        Case Else
                            cropbox_x_real = cropbox_x
                            cropbox_y_real = cropbox_y
                    End Select

                    Dim page_width As Single = cropbox_width + offsetx_cut_left + offsetx_cut_right
                    Dim page_height As Single = cropbox_height + offsety_cut_top + offsety_cut_bottom

                    If page_rotation = 90 Or page_rotation = 270 Then
                        Dim page_width_temp As Single = page_width
                        page_width = page_height
                        page_height = page_width_temp
                    End If

                    Dim recht As New iTextSharp.text.Rectangle(page_width, page_height)
                    doc.SetPageSize(recht)
                    doc.SetMargins(0, 0, 0, 0)
                    doc.NewPage()


                    page = writer.GetImportedPage(PDFFile, i)
                    Select Case page_rotation
                        Case 90
                            cb.AddTemplate(page, 0, faktor_y * -1, faktor_x, 0, cropbox_x_real + offsetx_cut_left, cropbox_width * faktor_y - cropbox_y_real + offsety_cut_top)
                        Case 270
                            cb.AddTemplate(page, 0, faktor_y, faktor_x * -1, 0, cropbox_height * faktor_x + cropbox_y_real + offsetx_cut_left, -cropbox_x_real + offsety_cut_top)
                        Case 0
                            cb.AddTemplate(page, faktor_y, 0, 0, faktor_x, -cropbox_x_real + offsetx_cut_left, -cropbox_y_real + offsety_cut_top)
                        Case Else
                            MsgBox("Ungültige Rotation: " & page_rotation)
                    End Select
                End If
            Next
            doc.Close()
            cl_pdf.status("Die Datei '" & filename & "' wurde erstellt.", False)
            Call class_h.shell_run(directory & filename, False, "")

        Catch ex As Exception
            cl_pdf.status(Err.Description, True)
        End Try
    End Sub

    ''' <summary>
    ''' Scales every page onto a target sheet. The target is a fixed A5 to A0 size in portrait
    ''' (ReSize_hoch) or landscape, a custom size in mm, or a percentage of the crop box. The output
    ''' name records the choice. Pages must be unrotated and uncropped, and the first page that is
    ''' not stops the run. An optional border in mm shrinks the usable area, and one factor scales
    ''' both axes to fit it. A page whose orientation differs from the target is turned clockwise or
    ''' counterclockwise unless anpassen_nicht is checked.
    ''' </summary>
    Public Sub pdf_resize(xdatei As String)
        cl_pdf.status("", True)

        Dim PDFFile As iTextSharp.text.pdf.PdfReader = Nothing
        Dim doc As iTextSharp.text.Document = Nothing
        Dim writer As iTextSharp.text.pdf.PdfWriter = Nothing
        Dim page As iTextSharp.text.pdf.PdfImportedPage = Nothing
        Dim cb As iTextSharp.text.pdf.PdfContentByte = Nothing
        Dim xausgabe As System.IO.FileStream = Nothing
        Dim destination_format_width_point As Single
        Dim destination_format_height_point As Single


        Try
            If System.IO.File.Exists(xdatei) = False Then
                cl_pdf.status("Es wurden keine Datei gewählt. ", True)
                Exit Sub
            End If
            Dim filename As String = class_h_file.filename_without_extension_get(xdatei)
            Dim directory As String = class_h_file.directory_get(xdatei)

            ' Size tags are appended in the order A5 to A0. The target sizes are assigned further
            ' down in the same order, where a later checked size replaces an earlier one.
            If Allgemein.f.ReSize_A5.Checked = True Then
                filename &= "_A5"
            End If
            If Allgemein.f.ReSize_A4.Checked = True Then
                filename &= "_A4"
            End If
            If Allgemein.f.Resize_A3.Checked = True Then
                filename &= "_A3"
            End If
            If Allgemein.f.ReSize_A2.Checked = True Then
                filename &= "_A2"
            End If
            If Allgemein.f.ReSize_A1.Checked = True Then
                filename &= "_A1"
            End If
            If Allgemein.f.ReSize_A0.Checked = True Then
                filename &= "_A0"
            End If

            If Allgemein.f.resize_prozent.Checked = True Then
                ' An empty or non-numeric percentage stops the run before the source is opened, so
                ' no output file is created. The value also goes into the name: 50 gives
                ' '_50_Prozent'.
                If Len(Allgemein.f.resize_prozent_value.Text) = 0 Then
                    cl_pdf.status("Es wurden keine Prozent eingegeben.", True)
                    Exit Sub
                End If
                Try
                    If IsNumeric(Allgemein.f.resize_prozent_value.Text) = False Then
                        cl_pdf.status("Prozent-Eingabe ist ungültig.", True)
                        Exit Sub
                    End If
                Catch ex As Exception
                    cl_pdf.status("Prozent-Eingabe ist ungültig.", True)
                End Try
                filename &= "_" & Allgemein.f.resize_prozent_value.Text & "_Prozent"
            End If

            ' Orientation tags are added only when neither a custom size nor a percentage is
            ' chosen. plan.pdf with A4 and ReSize_hoch gives plan_A4_hoch.pdf; with only a custom
            ' size chosen it gives plan_eigenes_Format.pdf.
            If Allgemein.f.resize_eigenes_format.Checked = True Then
                filename &= "_eigenes_Format"
            Else
                If Allgemein.f.resize_prozent.Checked = False Then
                    If Allgemein.f.ReSize_hoch.Checked = True Then
                        filename &= "_hoch"
                    End If
                    If Allgemein.f.reSize_quer.Checked = True Then
                        filename &= "_quer"
                    End If
                End If
            End If

            filename &= ".pdf"
            '*****************************************************************************************
            'anzahl seiten


            Try
                PDFFile = New iTextSharp.text.pdf.PdfReader(xdatei)
            Catch ex As Exception
                cl_pdf.status(Err.Description, True)
                Exit Sub
            End Try


            Dim pages_no As Integer = PDFFile.NumberOfPages
            doc = New iTextSharp.text.Document()
            ' Kept in xausgabe so that the Finally block closes the output stream even when a
            ' check inside the page loop exits early.
            xausgabe = New System.IO.FileStream(directory & filename, System.IO.FileMode.Create)
            writer = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, xausgabe)

            With doc
                .AddAuthor("")
                .AddCreationDate()
                .AddCreator("")
                .AddSubject("")
                .Open()

            End With

            cb = writer.DirectContent


            For i As Integer = 1 To pages_no
                page = writer.GetImportedPage(PDFFile, i)


                'Werte vorbelegen (Wenn Border nicht erfasst wird, gelten alle 0)
                Dim offsetx_mm_border_left As Single = 0
                Dim offsetx_mm_border_right As Single = 0
                Dim offsety_mm_border_top As Single = 0
                Dim offsety_mm_border_bottom As Single = 0

                ' The border text is parsed once as a check, then converted from mm to points
                ' through cl_pdf.mm_to_dot for all four sides, so one number gives the same border
                ' everywhere. The left value drives the size checks and the usable area below; the
                ' left and top values shift the placed content.
                If Len(Allgemein.f.border_mm.Text) > 0 Then
                    Try
                        offsetx_mm_border_left = CDbl(Allgemein.f.border_mm.Text)
                    Catch ex As Exception
                        cl_pdf.status("Ungültiger Wert (Rand mm)", True)
                        Exit Sub
                    End Try
                    offsetx_mm_border_left = CSng(cl_pdf.mm_to_dot(Allgemein.f.border_mm.Text))
                    offsetx_mm_border_right = CSng(cl_pdf.mm_to_dot(Allgemein.f.border_mm.Text))
                    offsety_mm_border_top = CSng(cl_pdf.mm_to_dot(Allgemein.f.border_mm.Text))
                    offsety_mm_border_bottom = CSng(cl_pdf.mm_to_dot(Allgemein.f.border_mm.Text))
                End If


                Dim faktor_y As Double = 1
                Dim faktor_x As Double = 1


                Dim page_rotation As Integer = PDFFile.GetPageRotation(i)
                ' GetPageSize gives the media box. It is compared with the crop box below, and any
                ' difference stops the run, since the placement uses the crop box size as the page
                ' size.
                Dim page_width_0 As Double = PDFFile.GetPageSize(i).Width
                Dim page_height_0 As Double = PDFFile.GetPageSize(i).Height

                Dim cropbox_width As Single = PDFFile.GetCropBox(i).Width
                Dim cropbox_height As Single = PDFFile.GetCropBox(i).Height
                Dim cropbox_x As Single = PDFFile.GetCropBox(i).Left
                Dim cropbox_y As Single = PDFFile.GetCropBox(i).Bottom

                Dim cropbox_x_real As Single
                Dim cropbox_y_real As Single


                Select Case page_rotation
                    Case 90
                        cropbox_x_real = cropbox_y * -1
                        cropbox_y_real = cropbox_x * -1

                    Case 270
                        ' For rotation 270 the x offset is measured from the right edge: a page
                        ' width of 612, crop width of 595 and Left of 10 give 7.
                        cropbox_x_real = CSng(page_width_0 - cropbox_width - cropbox_x)
                        cropbox_y_real = cropbox_y
                    Case Else
                        cropbox_x_real = cropbox_x
                        cropbox_y_real = cropbox_y
                End Select

                '==> Formulareinstellung
                Dim quer_destination_format As Boolean = True
                ' The target counts as landscape unless ReSize_hoch is checked. This holds for
                ' every kind of target, custom sizes and percentages included, and decides below
                ' whether the source page is turned.
                If Allgemein.f.ReSize_hoch.Checked = True Then quer_destination_format = False

                ' The fixed sizes come from iTextSharp's PageSize table in points. Portrait keeps
                ' width and height and landscape swaps them, so A4 is 595 x 842 in portrait and
                ' 842 x 595 in landscape.
                If Allgemein.f.ReSize_A5.Checked = True Then
                    If Allgemein.f.ReSize_hoch.Checked = True Then
                        destination_format_width_point = iTextSharp.text.PageSize.A5.Width
                        destination_format_height_point = iTextSharp.text.PageSize.A5.Height
                    Else
                        destination_format_width_point = iTextSharp.text.PageSize.A5.Height
                        destination_format_height_point = iTextSharp.text.PageSize.A5.Width
                    End If
                End If

                If Allgemein.f.ReSize_A4.Checked = True Then
                    If Allgemein.f.ReSize_hoch.Checked = True Then
                        destination_format_width_point = iTextSharp.text.PageSize.A4.Width
                        destination_format_height_point = iTextSharp.text.PageSize.A4.Height
                    Else
                        destination_format_width_point = iTextSharp.text.PageSize.A4.Height
                        destination_format_height_point = iTextSharp.text.PageSize.A4.Width
                    End If
                End If

                If Allgemein.f.Resize_A3.Checked = True Then
                    If Allgemein.f.ReSize_hoch.Checked = True Then
                        destination_format_width_point = iTextSharp.text.PageSize.A3.Width
                        destination_format_height_point = iTextSharp.text.PageSize.A3.Height
                    Else
                        destination_format_width_point = iTextSharp.text.PageSize.A3.Height
                        destination_format_height_point = iTextSharp.text.PageSize.A3.Width
                    End If
                End If

                If Allgemein.f.ReSize_A2.Checked = True Then
                    If Allgemein.f.ReSize_hoch.Checked = True Then
                        destination_format_width_point = iTextSharp.text.PageSize.A2.Width
                        destination_format_height_point = iTextSharp.text.PageSize.A2.Height
                    Else
                        destination_format_width_point = iTextSharp.text.PageSize.A2.Height
                        destination_format_height_point = iTextSharp.text.PageSize.A2.Width
                    End If
                End If

                If Allgemein.f.ReSize_A1.Checked = True Then
                    If Allgemein.f.ReSize_hoch.Checked = True Then
                        destination_format_width_point = iTextSharp.text.PageSize.A1.Width
                        destination_format_height_point = iTextSharp.text.PageSize.A1.Height
                    Else
                        destination_format_width_point = iTextSharp.text.PageSize.A1.Height
                        destination_format_height_point = iTextSharp.text.PageSize.A1.Width
                    End If
                End If

                If Allgemein.f.ReSize_A0.Checked = True Then
                    If Allgemein.f.ReSize_hoch.Checked = True Then
                        destination_format_width_point = iTextSharp.text.PageSize.A0.Width
                        destination_format_height_point = iTextSharp.text.PageSize.A0.Height
                    Else
                        destination_format_width_point = iTextSharp.text.PageSize.A0.Height
                        destination_format_height_point = iTextSharp.text.PageSize.A0.Width
                    End If
                End If

                ' A custom size is entered in mm. It is rejected when empty, unparsable or 0, and
                ' is converted with pdf_mm_to_dot: 210 x 297 mm become 595.27 x 841.88 points.
                If Allgemein.f.resize_eigenes_format.Checked = True Then
                    If Len(Allgemein.f.resize_Format_x.Text) = 0 Then
                        cl_pdf.status("x-Wert nicht definiert (eigenes Format)", True)
                        Exit Sub
                    End If
                    Try
                        destination_format_width_point = CDbl(Allgemein.f.resize_Format_x.Text)
                    Catch ex As Exception
                        cl_pdf.status("Ungültiger x-Wert (eigenes Format)", True)
                        Exit Sub
                    End Try

                    If destination_format_width_point = 0 Then
                        cl_pdf.status("Ungültiger x-Wert (eigenes Format)", True)
                        Exit Sub
                    End If

                    If Len(Allgemein.f.resize_Format_y.Text) = 0 Then
                        cl_pdf.status("y-Wert nicht definiert (eigenes Format)", True)
                        Exit Sub
                    End If
                    Try
                        destination_format_height_point = CDbl(Allgemein.f.resize_Format_y.Text)
                    Catch ex As Exception
                        cl_pdf.status("Ungültiger y-Wert (eigenes Format)", True)
                        Exit Sub
                    End Try

                    If destination_format_height_point = 0 Then
                        cl_pdf.status("Ungültiger y-Wert (eigenes Format)", True)
                        Exit Sub
                    End If
                    destination_format_height_point = CSng(pdf_mm_to_dot(destination_format_height_point))
                    destination_format_width_point = CSng(pdf_mm_to_dot(destination_format_width_point))
                End If

                ' A percentage scales the crop box: 50 on a 595 x 842 page gives a 297.5 x 421
                ' point target. With ReSize_hoch checked, so that no turn applies, the fit below
                ' then yields factor 0.5.
                If Allgemein.f.resize_prozent.Checked = True Then
                    Try
                        destination_format_width_point = cropbox_width * (CDbl(Allgemein.f.resize_prozent_value.Text) / 100)
                        destination_format_height_point = cropbox_height * (Allgemein.f.resize_prozent_value.Text / 100)
                    Catch ex As Exception
                        cl_pdf.status("Ungültiger Prozent-Wert (" & Err.Description & ")", True)
                        Exit Sub
                    End Try
                End If

                ' Only pages with rotation 0 and a crop box equal to the media box are accepted.
                ' The first page that fails either test stops the run with its page number, and
                ' the pages already written stay in the output.
                If page_rotation <> 0 Then
                    cl_pdf.status("Rotation ist nicht Null (Seite " & i & ").", True)
                    Exit Sub
                End If


                If cropbox_width <> page_width_0 Or cropbox_height <> page_height_0 Then
                    cl_pdf.status("PDF ist beschnitten  (Cropbox, Seite " & i & ").", True)
                    Exit Sub
                End If


                If page_rotation = 90 Or page_rotation = 270 Then
                    Dim page_width_cs_temp As Single = cropbox_width
                    cropbox_width = cropbox_height
                    cropbox_height = page_width_cs_temp
                End If


                ' The output page always has the full target size; scaling, turning and the border
                ' only change where the source sits on it.
                Dim recht As New iTextSharp.text.Rectangle(destination_format_width_point, destination_format_height_point)
                doc.SetPageSize(recht)
                doc.SetMargins(0, 0, 0, 0)

                Dim faktor As Single = 1
                Dim quer_source_format As Boolean = False

                ' Only a width greater than the height counts as landscape, so a square source
                ' counts as portrait.
                If cropbox_width > cropbox_height Then
                    quer_source_format = True
                End If
                'No ----> Die Seiten sollen im selben Verhältnis bleiben
                Dim page_width As Single = cropbox_width
                Dim page_height As Single = cropbox_height
                ' When source and target orientation differ and anpassen_nicht is unchecked, the
                ' page is measured turned, with width and height swapped, so the factor is
                ' computed for the turned page. A 595 x 842 source for an A4 landscape target is
                ' treated as 842 x 595.
                If quer_source_format <> quer_destination_format Then
                    If Not Allgemein.f.anpassen_nicht.Checked Then
                        page_width = cropbox_height
                        page_height = cropbox_width
                    End If
                End If
                ' Without a border the usable area is the whole target. A border shrinks it on
                ' both sides of each dimension: a 28.346 point border on an A4 portrait target
                ' leaves 538.31 x 785.31 points. A target narrower or lower than two borders stops
                ' the run.
                Dim page_width_default As Double = destination_format_width_point
                Dim page_height_default As Double = destination_format_height_point

                If offsetx_mm_border_left > 0 Then
                    If destination_format_width_point < 2 * offsetx_mm_border_left Then
                        cl_pdf.status("Ungültiger Rand (größer als Breite)", True)
                        Exit Sub
                    End If

                    If destination_format_height_point < 2 * offsetx_mm_border_left Then
                        cl_pdf.status("Ungültiger Rand (größer als Höhe)", True)
                        Exit Sub
                    End If
                    page_height_default = destination_format_height_point - (2 * offsetx_mm_border_left)
                    page_width_default = destination_format_width_point - (2 * offsetx_mm_border_left)
                End If


                'Seite passt nicht nocht
                'Seite kann nicht größer sein, liegt evtl am Rand!
                If page_width > page_width_default Or page_height > page_height_default Then
                    'Breite größer
                    If page_width > page_width_default And page_height <= page_height_default Then
                        ' Downscaling applies when either side exceeds the usable area, and it
                        ' always ends with the smaller of the two ratios, so the whole page fits.
                        ' An 842 x 1191 page on a 595 x 842 area has ratios 0.7067 for width and
                        ' 0.7070 for height, so faktor 0.7067 scales it to 595 x 841.6.
                        faktor = CSng(page_width_default / page_width)
                    End If
                    'Höhe größer
                    If page_width <= page_width_default And page_height > page_height_default Then
                        faktor = CSng(page_height_default / page_height)
                    End If

                    'ungl Verhältnis quer und hoch ungleich
                    If page_width > page_width_default And page_height > page_height_default Then
                        If page_height / page_height_default > page_width / page_width_default Then
                            faktor = CSng(page_height_default / page_height)
                        Else
                            faktor = CSng(page_width_default / page_width)
                        End If
                    End If
                End If

                ' Upscaling applies only when no downscale factor was computed and a side falls
                ' short. It also takes the smaller ratio, so the page grows until one side reaches
                ' the usable area: a 297.5 x 421 page on a 595 x 842 area gets faktor 2.
                If faktor = 1 Then
                    If page_width < page_width_default Or page_height < page_height_default Then
                        ' When the other side already fills the target, the smaller ratio keeps
                        ' the page at its size instead of pushing that side past the target.
                        'Breite kleiner
                        If page_width < page_width_default And page_height <= page_height_default Then
                            faktor = CSng(Math.Min(page_width_default / page_width, page_height_default / page_height))
                        End If
                        'Höhe kleiner
                        If page_width >= page_width_default And page_height < page_height_default Then
                            faktor = CSng(Math.Min(page_height_default / page_height, page_width_default / page_width))
                        End If

                        'ungl Verhältnis quer und hoch ungleich
                        If page_width < page_width_default And page_height < page_height_default Then
                            If page_height / page_height_default > page_width / page_width_default Then
                                faktor = CSng(page_height_default / page_height)
                            Else
                                faktor = CSng(page_width_default / page_width)
                            End If
                        End If
                    End If
                End If

                ' The same factor on both axes keeps the page's proportions.
                faktor_y = faktor
                faktor_x = faktor
                doc.NewPage()
                page = writer.GetImportedPage(PDFFile, i)

                ' The crop offsets are scaled and negated here. In the unrotated placement below,
                ' the shift therefore becomes Left * faktor plus the left border and Bottom *
                ' faktor plus the top border. With a crop box at 0, 0 only the border remains, so
                ' the scaled page sits at the lower-left corner rather than centred.
                cropbox_x_real = -cropbox_x_real * faktor
                cropbox_y_real = -cropbox_y_real * faktor

                ' With anpassen_nicht checked the page is never turned, even when the orientations
                ' differ; it is only scaled by the factor computed from its unturned size.
                If Allgemein.f.anpassen_nicht.Checked = True Then
                    cb.AddTemplate(page, CSng(faktor_y), 0, 0, CSng(faktor_x), -cropbox_x_real + offsetx_mm_border_left, -cropbox_y_real + offsety_mm_border_top)
                Else
                    'Porträt zu Porträt
                    'Bedingnung ergiet, dass Porträt-Format beim Seitenformat und Source gleich ist
                    If quer_source_format = quer_destination_format Then
                        cb.AddTemplate(page, CSng(faktor_y), 0, 0, CSng(faktor_x), -cropbox_x_real + offsetx_mm_border_left, -cropbox_y_real + offsety_mm_border_top)
                    Else
                        ' Querverhältnis
                        If Allgemein.f.anpassen_UZS.Checked = True Then
                            ' anpassen_UZS uses the clockwise quarter turn, scaled by faktor. For
                            ' a crop box at 0, 0 the page spans from the border to border + height
                            ' * faktor across and from the border to border + width * faktor up. A
                            ' 595 x 842 page at factor 1 exactly fills an 842 x 595 landscape
                            ' target.
                            cb.AddTemplate(page, 0, faktor_y * -1, faktor_x, 0, cropbox_x_real + offsetx_mm_border_left, cropbox_width * faktor_y - cropbox_y_real + offsety_mm_border_top)
                        ElseIf Allgemein.f.anpassen_gegen_UZS.Checked = True Then
                            ' anpassen_gegen_UZS uses the counterclockwise quarter turn over the
                            ' same area.
                            cb.AddTemplate(page, 0, faktor_y, faktor_x * -1, 0, cropbox_height * faktor_x + cropbox_y_real + offsetx_mm_border_left, -cropbox_x_real + offsety_mm_border_top)
                        End If
                    End If
                End If
            Next
            doc.Close()
            cl_pdf.status("Die Datei '" & filename & "' wurde erstellt.", False)
            Call class_h.shell_run(directory & filename, False, "")

        Catch ex As Exception
            cl_pdf.status(Err.Description, True)
        Finally
            ' A run that stops early leaves the output incomplete, but the file is released.
            If Not IsNothing(xausgabe) Then xausgabe.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies each page's choice from the rotation table (0, 90, 180 or 270 in drehen) and writes
    ''' '&lt;name&gt;_rotate.pdf' beside the source. Each output page takes the crop size, swapped
    ''' for 90 and 270, and the content is turned by the matching transform instead of through a
    ''' rotation entry. Like pdf_resize, it accepts only unrotated, uncropped pages. The table must
    ''' come from pdf_einlesen for the same file, since every page is looked up there by number.
    ''' </summary>
    Public Sub pdf_rotate(xdatei As String)
        cl_pdf.status("", True)

        Dim PDFFile As iTextSharp.text.pdf.PdfReader = Nothing
        Dim doc As iTextSharp.text.Document = Nothing
        Dim writer As iTextSharp.text.pdf.PdfWriter = Nothing
        Dim page As iTextSharp.text.pdf.PdfImportedPage = Nothing
        Dim cb As iTextSharp.text.pdf.PdfContentByte = Nothing
        Dim xausgabe As System.IO.FileStream = Nothing


        Try
            If System.IO.File.Exists(xdatei) = False Then
                cl_pdf.status("Es wurden keine Datei gewählt. ", True)
                Exit Sub
            End If
            Dim filename As String = class_h_file.filename_without_extension_get(xdatei)
            Dim directory As String = class_h_file.directory_get(xdatei)

            filename &= "_rotate"
            filename &= ".pdf"

            '*****************************************************************************************
            Dim count_drehen As Integer = 0
            ' At least one page must have a choice other than 0; otherwise the run stops before
            ' any output file is created.
            For i As Integer = 0 To dt_pdf_pages_drehen.Rows.Count - 1
                If dt_pdf_pages_drehen.Rows(i).Item("Drehen") <> 0 Then
                    count_drehen += 1
                End If
            Next
            If count_drehen = 0 Then
                cl_pdf.status("Es wurde bei keiner Seite eine Drehung gewählt. ", True)
                Exit Sub
            End If


            Try
                PDFFile = New iTextSharp.text.pdf.PdfReader(xdatei)
            Catch ex As Exception
                cl_pdf.status(Err.Description, True)
                Exit Sub
            End Try

            Dim pages_no As Integer = PDFFile.NumberOfPages
            doc = New iTextSharp.text.Document()
            xausgabe = New System.IO.FileStream(directory & filename, System.IO.FileMode.Create)
            writer = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, xausgabe)

            With doc
                .AddAuthor("")
                .AddCreationDate()
                .AddCreator("")
                .AddSubject("")
                .Open()
            End With

            cb = writer.DirectContent
            For i As Integer = 1 To pages_no
                ' Finds this page's row by Seite_drehen. A page with no row makes
                ' dtv_pdf_rotate(0) throw, and the outer Catch reports the error.
                Dim dtv_pdf_rotate As New DataView
                dtv_pdf_rotate.Table = dt_pdf_pages_drehen
                dtv_pdf_rotate.RowFilter = "Seite_drehen = " & i

                page = writer.GetImportedPage(PDFFile, i)

                'Alle Offsets auf null setzen es meldet sich eh der Drucker. PDF wurde vorher nicht gedreht (Rotation)
                Dim offsetx_mm_rotate_left As Single = 0
                Dim offsety_mm_rotate_top As Single = 0
                Dim offsetx_mm_rotate_right As Single = 0
                Dim offsety_mm_rotate_bottom As Single = 0

                Dim faktor_y As Double = 1
                Dim faktor_x As Double = 1


                Dim page_rotation As Integer = PDFFile.GetPageRotation(i)
                Dim page_width_0 As Double = PDFFile.GetPageSize(i).Width
                Dim page_height_0 As Double = PDFFile.GetPageSize(i).Height

                Dim cropbox_width As Single = PDFFile.GetCropBox(i).Width
                Dim cropbox_height As Single = PDFFile.GetCropBox(i).Height
                Dim cropbox_x As Single = PDFFile.GetCropBox(i).Left
                Dim cropbox_y As Single = PDFFile.GetCropBox(i).Bottom

                Dim cropbox_x_real As Single
                Dim cropbox_y_real As Single


                Select Case page_rotation
                    Case 90
                        cropbox_x_real = cropbox_y * -1
                        cropbox_y_real = cropbox_x * -1

                    Case 270
                        cropbox_x_real = CSng(page_width_0 - cropbox_width - cropbox_x)
                        cropbox_y_real = cropbox_y
                    Case Else
                        cropbox_x_real = cropbox_x
                        cropbox_y_real = cropbox_y
                End Select

                Dim destination_format_width_point As Single
                Dim destination_format_height_point As Single

                ' Choices 90 and 270 swap the output page's width and height, while 0 and 180 keep
                ' them: a 595 x 842 page turned by 90 gets an 842 x 595 page.
                Select Case dtv_pdf_rotate(0).Item("drehen")
                    Case 0, 180
                        destination_format_width_point = cropbox_width
                        destination_format_height_point = cropbox_height
                    Case Else
                        destination_format_width_point = cropbox_height
                        destination_format_height_point = cropbox_width
                End Select


                ' A page with a rotation, or with a crop box that differs from the media box,
                ' stops the run with its page number, as in pdf_resize; earlier pages stay in the
                ' output.
                If page_rotation <> 0 Then
                    cl_pdf.status("Rotation ist nicht Null (Seite " & i & ").", True)
                    Exit Sub
                End If


                If cropbox_width <> page_width_0 Or cropbox_height <> page_height_0 Then
                    cl_pdf.status("PDF ist beschnitten  (Cropbox, Seite " & i & ").", True)
                    Exit Sub
                End If


                If page_rotation = 90 Or page_rotation = 270 Then
                    Dim page_width_cs_temp As Single = cropbox_width
                    cropbox_width = cropbox_height
                    cropbox_height = page_width_cs_temp
                End If


                Dim recht As New iTextSharp.text.Rectangle(destination_format_width_point, destination_format_height_point)
                doc.SetPageSize(recht)
                doc.SetMargins(0, 0, 0, 0)

                Dim faktor As Single = 1

                ' faktor stays 1, so the step below only negates the crop offsets; for a crop box
                ' at 0, 0 they stay 0.
                faktor_y = 1
                faktor_x = 1
                doc.NewPage()
                page = writer.GetImportedPage(PDFFile, i)


                cropbox_x_real = -cropbox_x_real * faktor
                cropbox_y_real = -cropbox_y_real * faktor

                Select Case dtv_pdf_rotate(0).Item("drehen")
                    Case 0
                        ' No turn: with a crop box at 0, 0 the page is copied unchanged.
                        cb.AddTemplate(page, faktor_y, 0, 0, faktor_x, -cropbox_x_real + offsetx_mm_rotate_left, -cropbox_y_real + offsety_mm_rotate_top)
                    Case 90
                        ' Clockwise quarter turn as in pdf_cut: on a 595 x 842 page, (0, 0) moves
                        ' to (0, 595) and (595, 842) moves to (842, 0).
                        cb.AddTemplate(page, 0, faktor_y * -1, faktor_x, 0, cropbox_x_real + offsetx_mm_rotate_left, cropbox_width * faktor_y - cropbox_y_real + offsety_mm_rotate_top)

                    Case 180
                        ' Half turn (x' = -x + e, y' = -y + f). With a crop box at 0, 0 and a 595
                        ' x 842 page, e = 595 and f = 842, so (0, 0) goes to (595, 842) and (595,
                        ' 842) goes to (0, 0).
                        cb.AddTemplate(page, faktor_y * -1, 0, 0, faktor_x * -1, cropbox_width * faktor_y + cropbox_y_real + offsety_mm_rotate_top, cropbox_height * faktor_x + cropbox_y_real + offsetx_mm_rotate_left)
                    Case 270
                        ' Counterclockwise quarter turn: on the same page, (0, 0) goes to (842, 0)
                        ' and (595, 842) goes to (0, 595).
                        cb.AddTemplate(page, 0, faktor_y, faktor_x * -1, 0, cropbox_height * faktor_x + cropbox_y_real + offsetx_mm_rotate_left, -cropbox_x_real + offsety_mm_rotate_top)
                End Select
            Next
            doc.Close()
            cl_pdf.status("Die Datei '" & filename & "' wurde erstellt.", False)
            Call class_h.shell_run(directory & filename, False, "")

        Catch ex As Exception
            cl_pdf.status(Err.Description, True)
        Finally
            ' A run that stops early leaves the output incomplete, but the file is released.
            If Not IsNothing(xausgabe) Then xausgabe.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Converts points to mm by dividing by 2.8346 points per mm, so 595 points give about 209.91
    ''' mm and 842 points about 297.04 mm.
    ''' </summary>
    Public Function pdf_dot_to_mm(ByVal xdots As Double) As Double
        pdf_dot_to_mm = xdots / 2.8346
    End Function
    ''' <summary>
    ''' Converts mm to points, the inverse of pdf_dot_to_mm: 10 mm give 28.346 points. pdf_resize
    ''' uses it for custom sizes.
    ''' </summary>
    Public Function pdf_mm_to_dot(ByVal xmm As Double) As Double
        pdf_mm_to_dot = xmm * 2.8346
    End Function
    ''' <summary>
    ''' Clears the document-level fields before a new load. The spinner is set to the range 0..0
    ''' with value 0, which pdf_seite_einlesen treats as no page and returns on at once. The page
    ''' tables are not touched here; pdf_einlesen empties them.
    ''' </summary>
    Public Sub pdf_rücksetzen()
        cl_pdf.status("", True)
        With Allgemein.f
            .format.Text = ""
            .format_unterschiedlich.Checked = False
            .format_crop.Text = ""
            .seiten.Text = ""
            .seite.Minimum = 0
            .seite.Maximum = 0
            .seite.Value = 0
            .Ckb_encrypted.Checked = False
            .chk_FullPermissions.Checked = False

            .version.Text = ""
            .meta_Creator.Text = ""
            .meta_author.Text = ""
            .meta_producer.Text = ""
            .meta_keywords.Text = ""
            .meta_subject.Text = ""
            .meta_title.Text = ""
            ' Resets the 'rotate all' choice to 0, the no-turn value used in the rotation table.
            .Drehen_alle.SelectedValue = 0

        End With
    End Sub
    ''' <summary>
    ''' Clears the crop detail fields of one page. pdf_seite_einlesen calls it first because it
    ''' refills those fields only for pages whose crop box size differs from the page size;
    ''' otherwise an uncropped page would still show the previous page's crop values.
    ''' </summary>
    Public Sub pdf_seite_rücksetzen()
        cl_pdf.status("", True)
        With Allgemein.f
            '=========
            .crop_left.Text = ""
            .crop_left_mm.Text = ""
            .crop_right.Text = ""
            .crop_right_mm.Text = ""
            .crop_top.Text = ""
            .crop_top_mm.Text = ""
            .crop_rotation.Text = ""
            .crop_width.Text = ""
            .crop_width_mm.Text = ""
            .crop_height.Text = ""
            .crop_height_mm.Text = ""
            .crop_bottom.Text = ""
            .crop_bottom_mm.Text = ""
            '=========
            .crop_oben_mm.Text = ""
            .crop_unten_mm.Text = ""
            .crop_links_mm.Text = ""
            .crop_rechts_mm.Text = ""
        End With

    End Sub


    ''' <summary>
    ''' Signs the file named in datei with the certificate from cert_pfx and its password, and
    ''' returns True only when Class_pdf_sign leaves sLastError empty. An empty file name,
    ''' certificate path or password stops early with a status message and a log entry, returning
    ''' False. In batch mode the output goes to vdatei_ausgabe; otherwise it goes to
    ''' '&lt;name&gt;_signed.pdf' beside the source and is opened afterwards.
    ''' </summary>
    Public Function pdf_signieren() As Boolean
        Dim erfolgreich As Boolean = False
        Dim xdatei_quelle, xdatei_ausgabe, cert_file, cert_pwd As String
        Dim xrückmeldung As String = ""

        ' This local has the same name as the module field, so every status message in this
        ' function goes through this instance.
        Dim cl_pdf As New Class_pdf_info

        If Len(Allgemein.f.datei.Text) = 0 Then
            cl_pdf.status("Es wurde keine Datei gewählt.", True)
            Class_h_log.write_log(False, True, False, True, "Digitale Signatur", "pdf_signieren()", "Keine Quelldatei angegeben")
            Exit Function
        End If

        xdatei_quelle = Allgemein.f.datei.Text

        If Len(Allgemein.f.cert_pfx.Text) = 0 Then
            xrückmeldung = "Es wurde keine pfx-Datei gewählt."
            cl_pdf.status(xrückmeldung, True)
            Class_h_log.write_log(False, True, False, True, "Digitale Signatur", "pdf_signieren()", xdatei_quelle & ": " & xrückmeldung)
            Exit Function
        End If
        cert_file = Allgemein.f.cert_pfx.Text


        If Len(Allgemein.f.cert_pwd.Text) = 0 Then
            xrückmeldung = "Es wurde kein Passwort eingegeben."
            cl_pdf.status(xrückmeldung, True)
            Class_h_log.write_log(False, True, False, True, "Digitale Signatur", "pdf_signieren()", xdatei_quelle & ": " & xrückmeldung)
            Exit Function
        End If
        cert_pwd = Allgemein.f.cert_pwd.Text

        cl_pdf.status("", True)


        Try
            If vbatch_modus = True Then
                xdatei_ausgabe = vdatei_ausgabe
            Else
                ' plan.pdf in C:\docs gives C:\docs\plan_signed.pdf. A malformed path makes the
                ' Path calls throw; the catch reports and logs the error and returns False.
                xdatei_ausgabe = System.IO.Path.GetDirectoryName(xdatei_quelle) & "\" & System.IO.Path.GetFileNameWithoutExtension(xdatei_quelle) & "_signed.pdf"
            End If
        Catch ex As Exception
            cl_pdf.status("Die gewählte Datei '" & xdatei_quelle & "' ist ungültig  (" & Err.Description & ").", False)
            Class_h_log.write_log(False, True, False, True, "Digitale Signatur", "pdf_signieren()", xdatei_quelle & ": " & Err.Description)

            Exit Function
        End Try

        Dim contact As String = Class_h_form_controls.textbox_nz(Allgemein.f.Cert_contact, "")
        Dim location As String = Class_h_form_controls.textbox_nz(Allgemein.f.Cert_Location, "")
        Dim reason As String = Class_h_form_controls.textbox_nz(Allgemein.f.cert_reason, "")

        'cm in points
        Dim cert_x As Double = Class_h_form_controls.textbox_nz(Allgemein.f.cert_x, 0) * 28.346
        ' The text boxes hold cm; at 28.346 points per cm, 2.5 cm become 70.865 points. 0 is the
        ' fallback passed to textbox_nz.
        Dim cert_y As Double = Class_h_form_controls.textbox_nz(Allgemein.f.cert_y, 0) * 28.346
        Dim cert_width As Double = Class_h_form_controls.textbox_nz(Allgemein.f.cert_width, 0) * 28.346
        Dim cert_height As Double = Class_h_form_controls.textbox_nz(Allgemein.f.cert_height, 0) * 28.346

        Dim cert_image As String

        cert_image = Class_h_form_controls.textbox_nz(Allgemein.f.cert_image, "")
        ' The certificate path and password go to the constructor, and the appearance settings go
        ' to properties, all set before SignPdf runs.
        Dim signer As Class_pdf_sign = New Class_pdf_sign(cert_file, cert_pwd)

        signer.cert_visible = Allgemein.f.cert_visible.Checked
        signer.cert_image = cert_image
        signer.cert_contact = contact
        signer.cert_location = location
        signer.cert_reason = reason
        signer.cert_x = cert_x
        signer.cert_y = cert_y
        signer.cert_width = cert_width
        signer.cert_height = cert_height

        signer.SignPdf(xdatei_quelle, xdatei_ausgabe)
        ' Success is judged by sLastError being empty, not by an exception. A non-empty value is
        ' shown and logged, and the function returns False.
        If signer.sLastError <> "" Then
            cl_pdf.status(signer.sLastError, True)
            Class_h_log.write_log(False, True, False, True, "Digitale Signatur", "Class_pdf_sign.signer()", xdatei_quelle & ": " & signer.sLastError)
        Else
            erfolgreich = True
            cl_pdf.status("Die Datei '" & xdatei_ausgabe & "' wurde erstellt.", False)
            Class_h_log.write_log(False, True, False, False, "Digitale Signatur", "pdf_signieren()", xdatei_ausgabe & " erstellt.")
            If vbatch_modus = False Then
                Call class_h.shell_run(xdatei_ausgabe, True, "")
            End If
        End If
        Return erfolgreich

    End Function

    ''' <summary>
    ''' Runs verifypdf of a local Class_pdf_info on the file named in datei and shows sLastError in
    ''' the status when it is set. The result is False only when no file name is given; a
    ''' verification error appears in the status, not in the return value.
    ''' </summary>
    Public Function pdf_verify() As Boolean
        Dim erfolgreich As Boolean = False
        Dim xdatei_quelle As String
        Dim cl_pdf As New Class_pdf_info

        If Len(Allgemein.f.datei.Text) = 0 Then
            cl_pdf.status("Es wurde keine Datei gewählt.", True)
            Class_h_log.write_log(False, True, False, True, "Digitale Signatur", "pdf_signieren()", "Keine Quelldatei angegeben")
            Exit Function
        End If

        xdatei_quelle = Allgemein.f.datei.Text
        cl_pdf.verifypdf(xdatei_quelle)
        If cl_pdf.sLastError <> "" Then
            cl_pdf.status(cl_pdf.sLastError, True)
        End If
        erfolgreich = True

        Return erfolgreich

    End Function

    ''' <summary>
    ''' Extracts the images of the file named in datei through ExtractImages, shows the first one in
    ''' the panel and saves every one as a JPEG next to the source. It returns False when no file
    ''' name is given, the file does not exist or it contains no images. Otherwise it returns True,
    ''' also when the Catch reported an error.
    ''' </summary>
    Public Function pdf_extract_images() As Boolean
        Dim erfolgreich As Boolean = False
        Dim xdatei_quelle As String
        Dim cl_info As New Class_pdf_info

        If Len(Allgemein.f.datei.Text) = 0 Then
            cl_info.status("Es wurde keine Datei gewählt.", True)
            Exit Function
        End If

        xdatei_quelle = Allgemein.f.datei.Text
        Try
            If System.IO.File.Exists(xdatei_quelle) = False Then
                cl_pdf.status("Es wurden keine Datei gewählt. ", True)
                Exit Function
            End If
            Dim xbilder As Generic.List(Of System.Drawing.Image)
            xbilder = cl_info.ExtractImages(xdatei_quelle)
            Dim anz As Integer = xbilder.Count
            Dim image1 As Image
            If anz > 0 Then
                cl_info.panel_show("", xbilder(0))
                For i As Integer = 0 To anz - 1
                    image1 = xbilder(i)
                    ' Each image is copied into a new Bitmap, saved as JPEG, and the copy is
                    ' disposed straight away.
                    Dim image2 = New Bitmap(image1)
                    ' ChangeExtension with Nothing removes the extension, so C:\docs\plan.pdf
                    ' gives C:\docs\plan_0.jpg, plan_1.jpg and so on.
                    image2.Save(System.IO.Path.ChangeExtension(xdatei_quelle, Nothing) & "_" & i & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    image2.Dispose()
                    ' The first image stays in the panel.
                    If i > 0 Then image1.Dispose()
                Next
            Else
                cl_info.status("PDF-Datei enthält keine Bilder.", True)

                Exit Function
            End If
            ' A non-empty sLastError from the extraction replaces the count message.
            If cl_info.sLastError <> "" Then
                cl_info.status(cl_info.sLastError, True)
            Else
                If anz = 1 Then
                    cl_info.status("1 Bild wurde extrahiert.", True)

                Else
                    cl_info.status(anz & " Bilder wurden extrahiert.", True)
                End If
            End If

        Catch ex As Exception

            cl_info.status(Err.Description, True)
        End Try
        erfolgreich = True

        Return erfolgreich

    End Function

    ''' <summary>
    ''' Opens the file named in datei, fetches the raw content bytes of each page with
    ''' GetPageContent and builds a PRTokeniser over every non-empty result. It returns False when
    ''' no file name is given or the reader cannot open the file. Otherwise it returns True, also
    ''' after an exception in the page loop.
    ''' </summary>
    Public Function pdf_get_content() As Boolean
        Dim erfolgreich As Boolean = False
        Dim xdatei_quelle As String
        Dim cl_info As New Class_pdf_info

        If Len(Allgemein.f.datei.Text) = 0 Then
            cl_info.status("Es wurde keine Datei gewählt.", True)
            Exit Function
        End If

        xdatei_quelle = Allgemein.f.datei.Text

        Dim PDFFile As iTextSharp.text.pdf.PdfReader = Nothing
        Dim bContent() As Byte = Nothing
        cl_pdf.status("", True)

        Try
            Try
                'anzahl seiten
                PDFFile = New iTextSharp.text.pdf.PdfReader(xdatei_quelle)
            Catch ex As Exception
                cl_pdf.status(Err.Description, True)
                Exit Function
            End Try
            Dim pages_no As Integer = PDFFile.NumberOfPages
            For i As Integer = 1 To pages_no
                'Seiteninhalt

                bContent = PDFFile.GetPageContent(i)
                'Get Page Content Of iPage


                If Not IsNothing(bContent) Then
                    Dim PDFParser As New iTextSharp.text.pdf.PRTokeniser(bContent)
                End If


            Next
        Catch ex As Exception
            cl_info.status(Err.Description, True)
        End Try
        erfolgreich = True
        Return erfolgreich


    End Function

    ''' <summary>
    ''' Fills the detail fields for page xseite of xdatei: the media box size and edges in points
    ''' and mm, the size with rotation applied, the crop box when its size differs from the media
    ''' box, and the preview. Page 0 means no page and returns at once. The file is opened again on
    ''' every call.
    ''' </summary>
    Public Sub pdf_seite_einlesen(xdatei As String, xseite As Integer)
        If xseite = 0 Then Exit Sub

        Dim cl_info As New Class_pdf_info

        Try
            System.Windows.Forms.Application.UseWaitCursor = True
            Allgemein.f.Cursor = Cursors.WaitCursor
            pdf_seite_rücksetzen()
            ' DoEvents lets the cleared fields and the wait cursor paint before the file is read
            ' and the preview is built.
            System.Windows.Forms.Application.DoEvents()
            cl_pdf.status("Seite einlesen ...")
            Dim PDFFile As iTextSharp.text.pdf.PdfReader = Nothing

            Try
                PDFFile = New iTextSharp.text.pdf.PdfReader(xdatei)
            Catch ex As Exception
                cl_pdf.status(Err.Description, True)
                System.Windows.Forms.Application.UseWaitCursor = False
                Allgemein.f.Cursor = Cursors.Default
                Exit Sub
            End Try
            Dim page_rotation As Integer = 0
            page_rotation = PDFFile.GetPageRotation(xseite)

            Dim page_width, page_height, page_width_rotation, page_height_rotation, cropbox_width, cropbox_height As Single
            Dim page_left, page_right, page_top, page_bottom As Single
            Dim cropbox_left, cropbox_right, cropbox_top, cropbox_bottom, cropbox_rot As Single

            page_width = PDFFile.GetPageSize(xseite).Width
            page_height = PDFFile.GetPageSize(xseite).Height
            ' GetPageSizeWithRotation swaps width and height for rotation 90 or 270. A 595 x 842
            ' page at 90 therefore shows 842 x 595 here, while the plain size fields keep 595 x
            ' 842.
            page_width_rotation = PDFFile.GetPageSizeWithRotation(xseite).Width
            page_height_rotation = PDFFile.GetPageSizeWithRotation(xseite).Height

            page_left = PDFFile.GetPageSize(xseite).Left
            page_right = PDFFile.GetPageSize(xseite).Right
            page_top = PDFFile.GetPageSize(xseite).Top
            page_bottom = PDFFile.GetPageSize(xseite).Bottom


            cropbox_width = PDFFile.GetCropBox(xseite).Width
            cropbox_height = PDFFile.GetCropBox(xseite).Height
            cropbox_left = PDFFile.GetCropBox(xseite).Left
            cropbox_right = PDFFile.GetCropBox(xseite).Right
            cropbox_top = PDFFile.GetCropBox(xseite).Top
            cropbox_bottom = PDFFile.GetCropBox(xseite).Bottom
            cropbox_rot = PDFFile.GetCropBox(xseite).Rotation

            With Allgemein.f
                ' The format text uses pdf_dot_to_mm with two decimals: 595 x 842 points show as
                ' 209.91 x 297.04 mm, written with the current culture's decimal separator.
                .format.Text = Format(pdf_dot_to_mm(page_width), "0.00") & " x " & Format(pdf_dot_to_mm(page_height), "0.00") & " mm"
                .page_height.Text = page_height
                .page_width.Text = page_width
                .page_height_mm.Text = cl_info.dot_to_mm(page_height, 2) & " mm"
                .page_width_mm.Text = cl_info.dot_to_mm(page_width, 2) & " mm"

                .page_height_rotation.Text = page_height_rotation
                .page_width_rotation.Text = page_width_rotation
                .page_height_Rotation_mm.Text = cl_info.dot_to_mm(page_height_rotation, 2) & " mm"
                .page_width_Rotation_mm.Text = cl_info.dot_to_mm(page_width_rotation, 2) & " mm"

                .page_left.Text = page_left
                .page_right.Text = page_right
                .page_top.Text = page_top
                .page_bottom.Text = page_bottom

                .page_left_mm.Text = cl_info.dot_to_mm(page_left, 2) & " mm"
                .page_right_mm.Text = cl_info.dot_to_mm(page_right, 2) & " mm"
                .page_top_mm.Text = cl_info.dot_to_mm(page_top, 2) & " mm"
                .page_bottom_mm.Text = cl_info.dot_to_mm(page_bottom, 2) & " mm"

                ' The preview's result is not checked; the crop fields are filled either way.
                pdf_seitenvorschau(xdatei, xseite)

                ' Only the crop box size is compared with the media box. A crop box of equal size
                ' that is shifted counts as uncropped and leaves the crop fields empty.
                If cropbox_width = page_width And cropbox_height = page_height Then
                    .format_crop.Text = ""
                    .format_crop.Enabled = False
                Else
                    .format_crop.Text = Format(pdf_dot_to_mm(cropbox_width), "0.00") & " x " & Format(pdf_dot_to_mm(cropbox_height), "0.00") & " mm "
                    .format_crop.Enabled = True

                    .crop_rotation.Text = cropbox_rot

                    .crop_left.Text = cropbox_left
                    .crop_right.Text = cropbox_right
                    .crop_top.Text = cropbox_top
                    .crop_bottom.Text = cropbox_bottom
                    .crop_left_mm.Text = cl_info.dot_to_mm(cropbox_left, 2) & " mm"
                    .crop_right_mm.Text = cl_info.dot_to_mm(cropbox_right, 2) & " mm"
                    .crop_top_mm.Text = cl_info.dot_to_mm(cropbox_top, 2) & " mm"
                    .crop_bottom_mm.Text = cl_info.dot_to_mm(cropbox_bottom, 2) & " mm"

                    .crop_height.Text = cropbox_height
                    .crop_width.Text = cropbox_width
                    .crop_height_mm.Text = cl_info.dot_to_mm(cropbox_height, 2) & " mm"
                    .crop_width_mm.Text = cl_info.dot_to_mm(cropbox_width, 2) & " mm"

                    Select Case page_rotation
                        Case 0

                            ' Margins are measured from the page edges. Top is page height minus
                            ' crop height minus crop bottom.
                            ' Example: page 842 high, crop bottom 30, crop height 782 gives a 30
                            ' pt top margin, shown in mm.
                            .crop_oben_mm.Text = cl_info.dot_to_mm(page_height - cropbox_height - cropbox_bottom, 3) & " mm"
                            .crop_unten_mm.Text = cl_info.dot_to_mm(cropbox_bottom, 3) & " mm"
                            .crop_links_mm.Text = cl_info.dot_to_mm(cropbox_left, 3) & " mm"
                            .crop_rechts_mm.Text = cl_info.dot_to_mm(page_width - cropbox_width - cropbox_left, 3) & " mm"
                        ' With rotation 90 the page appears turned, so the insets map to other
                        ' sides. The crop box's left inset becomes the top margin, its right inset
                        ' the bottom, its bottom inset the left and its top inset the right.
                        Case 90

                            .crop_oben_mm.Text = cl_info.dot_to_mm(cropbox_left, 3) & " mm"
                            .crop_unten_mm.Text = cl_info.dot_to_mm(page_width - cropbox_width - cropbox_left, 3) & " mm"
                            .crop_links_mm.Text = cl_info.dot_to_mm(cropbox_bottom, 3) & " mm"
                            .crop_rechts_mm.Text = cl_info.dot_to_mm(page_height - cropbox_height - cropbox_bottom, 3) & " mm"
                        ' Rotation 270 maps the other way: the right inset goes to the top, the
                        ' left inset to the bottom, the top inset to the left and the bottom inset
                        ' to the right.
                        Case 270

                            .crop_oben_mm.Text = cl_info.dot_to_mm(page_width - cropbox_width - cropbox_left, 3) & " mm"
                            .crop_unten_mm.Text = cl_info.dot_to_mm(cropbox_left, 3) & " mm"
                            .crop_links_mm.Text = cl_info.dot_to_mm(page_height - cropbox_height - cropbox_bottom, 3) & " mm"
                            .crop_rechts_mm.Text = cl_info.dot_to_mm(cropbox_bottom, 3) & " mm"

                        ' For 180 or any other rotation the margin fields stay empty, as
                        ' pdf_seite_rücksetzen left them.
                        Case Else
                    End Select


                End If
                .Rotation.Text = page_rotation
            End With
            ' Clears the 'reading page' message after success; on an error the Catch shows the
            ' error text instead.
            cl_pdf.status("")
        Catch ex As Exception

            cl_pdf.status(Err.Description, True)
        End Try
        ' The cursor is reset both after success and after a caught error.
        System.Windows.Forms.Application.UseWaitCursor = False
        Allgemein.f.Cursor = Cursors.Default
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Renders page xseite into the Vorschau picture box through a late-bound COM document. The
    ''' page is copied to the clipboard as a bitmap, scaled to the box height and drawn into a new
    ''' bitmap that replaces the box image. It returns False when any step throws and True
    ''' otherwise, including when the clipboard holds no bitmap.
    ''' </summary>
    Public Function pdf_seitenvorschau(ByVal xdatei As String, ByVal xseite As Integer) As Boolean
        pdf_seitenvorschau = False

        cl_pdf.status("Seitenvorschau erstellen ...")
        Try
            Dim app As Object, pdPage As Object
            Dim pSize As Object
            Dim obj As System.Windows.Forms.IDataObject

            ' The COM object is created from the AcroExch.PDDoc ProgID; if that class is not
            ' registered, creation throws and the function returns False.
            app = CreateObject("AcroExch.PDDoc")
            app.Open(xdatei)
            ' The form counts pages from 1, so xseite - 1 is passed to AcquirePage.
            pdPage = app.AcquirePage(xseite - 1)
            pSize = pdPage.GetSize

            Dim pRect As Object

            pRect = CreateObject("AcroExch.Rect")
            ' The copy rectangle covers the whole page, from 0, 0 to the size reported by GetSize.
            pRect.Left = 0
            pRect.right = pSize.x
            pRect.Top = 0
            pRect.bottom = pSize.y
            pdPage.CopyToClipboard(pRect, 0, 0, 100)
            obj = Clipboard.GetDataObject
            If obj.GetDataPresent(DataFormats.Bitmap) Then
                Dim clipboard_bmp As Bitmap
                clipboard_bmp = obj.GetData(DataFormats.Bitmap)


                Dim xnew_width As Integer = Allgemein.f.Vorschau.Width
                Dim xnew_height As Integer
                ' The box height is kept and the width follows the page's aspect ratio. On a box
                ' 300 pixels high, an 842 x 595 page gets a width of 300 * 842 / 595 ≈ 425, and a
                ' 595 x 842 page gets 300 / (842 / 595) ≈ 212.
                If pSize.x > pSize.y Then
                    xnew_width = Allgemein.f.Vorschau.Height * (pSize.x / pSize.y)
                    xnew_height = Allgemein.f.Vorschau.Height
                Else
                    xnew_width = Allgemein.f.Vorschau.Height / (pSize.y / pSize.x)

                    xnew_height = Allgemein.f.Vorschau.Height
                End If
                Dim image1 As Image
                Dim vorschau_bmp As Bitmap

                image1 = clipboard_bmp.GetThumbnailImage(xnew_width, xnew_height, Nothing, Nothing)
                vorschau_bmp = New Bitmap(xnew_width + 7, xnew_height + 7, Imaging.PixelFormat.Format32bppArgb)
                ' The previous preview image is disposed before it is replaced, which releases its
                ' memory each time a page is shown.
                If Not IsNothing(Allgemein.f.Vorschau.Image) Then Allgemein.f.Vorschau.Image.Dispose()
                Allgemein.f.Vorschau.Image = vorschau_bmp
                ' The box is resized to the thumbnail, while the bitmap assigned to it is 7 pixels
                ' larger in each direction; the thumbnail is drawn at its top-left corner.
                Allgemein.f.Vorschau.Width = xnew_width
                Allgemein.f.Vorschau.Height = xnew_height
                Dim xgraphics As Graphics
                xgraphics = Graphics.FromImage(vorschau_bmp)
                xgraphics.DrawImage(image1, 0, 0, xnew_width, xnew_height)
                xgraphics.Dispose()
                image1.Dispose()
                clipboard_bmp.Dispose()
            End If
            app.Close()
        Catch ex As Exception
            ' Any failure, from creating the COM object to drawing, returns False without a status
            ' message.
            Exit Function
        End Try
        pdf_seitenvorschau = True
    End Function


End Module
