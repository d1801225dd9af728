' Starts the application. main sets fixed defaults, then runs start_01, start_05 and start_08 in
' that order. It stops at the first step that returns False; otherwise it calls start_10, which
' either processes a file unattended or shows the start form. The steps share module-level state:
' start_01 fills the form's controls from the ini file, start_05 reads command-line switches into
' the batch flags and builds the in-memory DataTables, start_08 adds tooltips and the font list,
' and start_10 reads the flags. Class_Allgemein adds form helpers: clipping a form to rounded
' corners with a shadow, and reading a grid column name.
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Windows.Forms

Module Allgemein

    Public vversion As String = ""
    Public vcaption As String
    Public v_db_typ As Integer
    Public vexcel_use As Boolean
    Public xtext_fehler As String = ""
    Public vlog_eventlog As Boolean
    Public vlog_file As Boolean
    Public vlog_table As Boolean
    Public vlog_file_name As String
    Public vcopy As Boolean = False
    Public dt As New DataTable
    Public dt_log As DataTable
    Public dt_maps As DataTable
    Public cl_al As New Class_Allgemein
    Public cl_h As New Class_h
    ''' <summary>
    ''' Single instance of the start form shared by every start step; its controls are filled before
    ''' start_10 shows it with Application.Run, so the start steps must run first.
    ''' </summary>
    Public f As New start
    ''' <summary>
    ''' Set by the -d, -c or -m switch in start_05; when True, start_10 processes the file without
    ''' user input and sets the process exit code.
    ''' </summary>
    Public vbatch_modus As Boolean = False
    ''' <summary>
    ''' start_10 signs the file for "cert" or an empty value and stamps it for "manipulate"; it
    ''' reports any other value as invalid.
    ''' </summary>
    Public vbatch_modus_typ As String = ""
    ''' <summary>
    ''' Destination name from the -d switch; start_10 requires it in batch mode.
    ''' </summary>
    Public vdatei_ausgabe As String = ""
    Public voffset_schatten As Integer
    ''' <summary>
    ''' Full ini path, set in start_01 and read again there for each setting.
    ''' </summary>
    Public vini_datei As String
    Public vverzeichnis_verarbeitet As String
    Public vverzeichnis_merge As String
    ' Created by class_h_db.db_open when a database is used; Mono has no OLE DB and throws on New.
    Public v_db As OleDbConnection
    Public v_db_name As String
    Public v_db_server As String
    Public v_db_user As String = ""
    Public v_db_pwd As String = ""

    ''' <summary>
    ''' These tables are created empty here; start_05 adds their columns, so start_05 must run
    ''' before any code fills them.
    ''' </summary>
    Public dt_pdf_pages As New DataTable
    Public dt_pdf_pages_drehen As New DataTable
    Public dt_pdf_pages_gruppiert As New DataTable

    Public excelworksheet As Object

    Public dt_pdf_merge As New DataTable
    Public dt_combo_drehen As New DataTable

    <STAThread()>
    Sub main()

        ' Fixed settings: with v_db_typ 0, start_01 opens no database, and with vexcel_use False,
        ' start_08 starts no Excel.
        vversion = "0.13"
        vcaption = "PDF Info"
        v_db_typ = 0
        vexcel_use = False
        vlog_eventlog = False
        vlog_file = True
        vlog_table = False
        ' The log path is the program directory plus the program file name without its extension
        ' plus ".log", so a program file "pdfinfo.exe" gives "pdfinfo.log" in that directory.
        vlog_file_name = Class_h.programm_verzeichnis & class_h_file.filename_without_extension_get(Class_h.programm_datei()) & ".log"

        Application.EnableVisualStyles()

        ' Each step shows its own message before returning False; the program then quits without
        ' showing the form.
        If Not start_01() Then
            Application.Exit()
            Exit Sub
        End If

        If Not start_05() Then
            Application.Exit()
            Exit Sub
        End If

        If Not start_08() Then
            Application.Exit()
            Exit Sub
        End If

        start_10()

    End Sub

    ''' <summary>
    ''' Checks for a second instance, loads the ini settings into the form and, for database types 1
    ''' and 2, reads and tests the connection settings. Exit Function returns the function's own
    ''' value, which is still False, so every early exit reports failure; only the end of the
    ''' function returns True.
    ''' </summary>
    Function start_01() As Boolean

        Dim xret As Boolean = False
        Dim xverzeichnis As String = Class_h.programm_verzeichnis
        Dim xdatenbank_verzeichnis As String

        ' A count above 1 means another copy of the same program file is running besides this one.
        If Class_h_environment.Process_is_running(Class_h.programm_datei) > 1 Then
            MsgBox("Das Programm läuft bereits.")
            Exit Function
        End If

        xdatenbank_verzeichnis = ""

        ' The ini is named after the full program file name plus ".ini" and lives in the program
        ' directory.
        vini_datei = xverzeichnis & Class_h.programm_datei & ".ini"

        ' Without an ini, the form keeps its designer defaults and only the database directory is
        ' set, to the program directory.
        If Not class_h_file.exists(vini_datei) Then
            xdatenbank_verzeichnis = xverzeichnis
        Else
            f.cert_pwd.Text = Class_h.ini_einlesen(vini_datei, "cert_pwd")
            f.cert_pfx.Text = Class_h.ini_einlesen(vini_datei, "cert_pfx")
            ' A name without a backslash is taken as a file in the program directory, so
            ' "sign.pfx" becomes the program directory plus "sign.pfx"; a value containing a
            ' backslash is kept as given.
            If Len(f.cert_pfx.Text) > 0 Then
                If InStr(f.cert_pfx.Text, "\") = 0 Then
                    f.cert_pfx.Text = Class_h.programm_verzeichnis & f.cert_pfx.Text
                End If
            End If
            f.Cert_contact.Text = Class_h.ini_einlesen(vini_datei, "cert_contact")
            f.Cert_Location.Text = Class_h.ini_einlesen(vini_datei, "cert_location")
            f.cert_reason.Text = Class_h.ini_einlesen(vini_datei, "cert_reason")

            f.cert_x.Text = Class_h.ini_einlesen(vini_datei, "cert_x")
            f.cert_y.Text = Class_h.ini_einlesen(vini_datei, "cert_y")
            f.cert_width.Text = Class_h.ini_einlesen(vini_datei, "cert_width")
            f.cert_height.Text = Class_h.ini_einlesen(vini_datei, "cert_height")
            f.cert_image.Text = Class_h.ini_einlesen(vini_datei, "cert_image")
            If Len(f.cert_image.Text) > 0 Then
                If InStr(f.cert_image.Text, "\") = 0 Then
                    f.cert_image.Text = Class_h.programm_verzeichnis & f.cert_image.Text
                End If
            End If

            f.datei.Text = Class_h.ini_einlesen(vini_datei, "Verzeichnis")

            f.stamp_image_x_ScalePercent.Text = Class_h.ini_einlesen(vini_datei, "manipulate_image_x_scale_percent")
            f.stamp_image_y_ScalePercent.Text = Class_h.ini_einlesen(vini_datei, "manipulate_image_y_scale_percent")
            f.stamp_image.Text = Class_h.ini_einlesen(vini_datei, "manipulate_image")
            f.stamp_image_x.Text = Class_h.ini_einlesen(vini_datei, "manipulate_image_x")
            f.stamp_image_y.Text = Class_h.ini_einlesen(vini_datei, "manipulate_image_y")
            ' Only the exact text "1" selects stamping under the page content; any other value
            ' leaves the default.
            If Class_h.ini_einlesen(vini_datei, "manipulate_image_background") = "1" Then
                f.stamper_under.Checked = True
            End If

            ' CBool accepts "True", "False" or numeric text, where nonzero means checked. A
            ' missing or empty entry leaves it unchecked; any other text throws here.
            If Len(Class_h.ini_einlesen(vini_datei, "cert_visible")) > 0 AndAlso CBool(Class_h.ini_einlesen(vini_datei, "cert_visible")) Then
                f.cert_visible.Checked = True
            Else
                f.cert_visible.Checked = False
            End If
        End If

        ' main sets v_db_typ to 0, so neither case runs. Type 1 ends with the name test.mdb in the
        ' database directory; type 2 needs both a server and a database name and returns False if
        ' either is empty.
        Select Case v_db_typ
            Case 1
                v_db_name = Class_h.ini_einlesen(vini_datei, "Datenbank")
                If Not class_h_file.exists(xdatenbank_verzeichnis) Then
                    MsgBox("In der Datei '" & class_h_file.filename_get(vini_datei) & "' ist keine Datenbank definiert (Datenbank= ...).", MsgBoxStyle.Critical, vcaption)
                End If

                v_db_name = xdatenbank_verzeichnis & "test.mdb"
            Case 2
                v_db_server = Class_h.ini_einlesen(vini_datei, "SQL_Server")
                v_db_name = Class_h.ini_einlesen(vini_datei, "SQL_DB")
                v_db_user = Class_h.ini_einlesen(vini_datei, "SQL_User")
                v_db_pwd = Class_h.ini_einlesen(vini_datei, "SQL_pwd")
                If v_db_server = "" Then
                    MsgBox("In der Datei '" & class_h_file.filename_get(vini_datei) & "' ist kein SQL-Server definiert (SQL_Server= ...).", MsgBoxStyle.Critical, vcaption)
                    Exit Function
                End If
                If v_db_name = "" Then
                    MsgBox("In der Datei '" & class_h_file.filename_get(vini_datei) & "' ist keine SQL-Datenbank definiert (SQL_DB=...).", MsgBoxStyle.Critical, vcaption)
                    Exit Function
                End If
        End Select

        ' The connection is opened only as a check and closed again at once; a failure shows
        ' Class_h.error_description and returns False.
        If v_db_typ > 0 Then
            If Not class_h_db.db_open Then
                MsgBox("Auf die Datenbank '" & v_db_name & "' kann nicht zugegriffen werden (" & Class_h.error_description & ").", MsgBoxStyle.Critical, vcaption)
                Exit Function
            Else
                class_h_db.db_close()
            End If
        End If

        xret = True

        Return xret

    End Function
    ''' <summary>
    ''' Reads the command-line switches, then builds the schemas of the module DataTables and binds
    ''' the rotation choices to the form's combo box; it always returns True. Because it adds
    ''' columns to tables that already exist, it must run only once: a second call throws on the
    ''' duplicate column names.
    ''' </summary>
    Function start_05() As Boolean

        Dim xret As Boolean = False


        Dim xparam As String = ""
        'wenn von der Kommandozeile aufgerufen
        If My.Application.CommandLineArgs.Count > 0 Then
            For q As Integer = 0 To My.Application.CommandLineArgs.Count - 1
                ' Switches are matched on their first two characters without regard to case, so
                ' "-S" counts the same as "-s".
                Select Case LCase(Left(My.Application.CommandLineArgs(q), 2))
                    Case "-s"
                        ' The value follows the switch directly, optionally after "=": both
                        ' "-s=C:\a.pdf" and "-sC:\a.pdf" give "C:\a.pdf", and surrounding spaces
                        ' are trimmed.
                        xparam = Trim(Mid(My.Application.CommandLineArgs(q), 3))
                        If Left(xparam, 1) = "=" Then xparam = Mid(xparam, 2)
                        f.datei.Text = xparam
                    Case "-d"
                        xparam = Trim(Mid(My.Application.CommandLineArgs(q), 3))
                        If Left(xparam, 1) = "=" Then xparam = Mid(xparam, 2)
                        vdatei_ausgabe = xparam
                        vbatch_modus = True
                        'batchmodus wenn ein parameter angegeben wird
                    Case "-c"
                        vbatch_modus = True
                        vbatch_modus_typ = "cert"
                    Case "-m"
                        vbatch_modus = True
                        vbatch_modus_typ = "manipulate"
                    Case Else
                        ' A lone argument without a known switch is taken as the file to open;
                        ' when there are several arguments, unknown ones are ignored.
                        If My.Application.CommandLineArgs.Count = 1 Then
                            f.datei.Text = Trim(My.Application.CommandLineArgs(q))
                        End If
                End Select
            Next
        End If

        ' Merge list: an auto-numbered ID and a file name of up to 250 characters.
        dt_pdf_merge.TableName = "PDF_merge"
        Dim newColumn As DataColumn
        newColumn = New DataColumn
        newColumn.ColumnName = "ID"
        newColumn.DataType = System.Type.GetType("System.Int32")
        newColumn.AutoIncrement = True
        dt_pdf_merge.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "Dateiname"
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.AllowDBNull = True
        newColumn.MaxLength = 250
        dt_pdf_merge.Columns.Add(newColumn)


        ' One row per page: the page number, the crop box width and height both plain and in
        ' millimetres as Double, the rotation and a format text.
        dt_pdf_pages.TableName = "PDF_pages"
        newColumn = New DataColumn
        newColumn.ColumnName = "ID"
        newColumn.DataType = System.Type.GetType("System.Int32")
        newColumn.AutoIncrement = True
        dt_pdf_pages.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "Seite"
        newColumn.DataType = System.Type.GetType("System.Int32")
        newColumn.AllowDBNull = True
        dt_pdf_pages.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "crop_width"
        newColumn.DataType = System.Type.GetType("System.Double")
        newColumn.AllowDBNull = True
        dt_pdf_pages.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "crop_height"
        newColumn.DataType = System.Type.GetType("System.Double")
        newColumn.AllowDBNull = True
        dt_pdf_pages.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "crop_width_mm"
        newColumn.DataType = System.Type.GetType("System.Double")
        newColumn.AllowDBNull = True
        dt_pdf_pages.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "crop_height_mm"
        newColumn.DataType = System.Type.GetType("System.Double")
        newColumn.AllowDBNull = True
        dt_pdf_pages.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "Rotation"
        newColumn.DataType = System.Type.GetType("System.Int32")
        newColumn.AllowDBNull = True
        dt_pdf_pages.Columns.Add(newColumn)


        newColumn = New DataColumn
        newColumn.ColumnName = "Format"
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.AllowDBNull = True
        newColumn.MaxLength = 250
        dt_pdf_pages.Columns.Add(newColumn)

        ' Holds only a Format column, one text per row.
        dt_pdf_pages_gruppiert.TableName = "PDF_pages_gruppiert"
        newColumn = New DataColumn
        newColumn.ColumnName = "Format"
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.AllowDBNull = True
        newColumn.MaxLength = 250
        dt_pdf_pages_gruppiert.Columns.Add(newColumn)


        ' Per-page rotation list with its own auto-numbered ID, the page, its format and the
        ' rotation amount.
        dt_pdf_pages_drehen.TableName = "PDF_pages_drehen"
        newColumn = New DataColumn
        newColumn.ColumnName = "ID_drehen"
        newColumn.DataType = System.Type.GetType("System.Int32")
        newColumn.AutoIncrement = True
        dt_pdf_pages_drehen.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "Seite_drehen"
        newColumn.DataType = System.Type.GetType("System.Int32")
        newColumn.AllowDBNull = True
        dt_pdf_pages_drehen.Columns.Add(newColumn)


        newColumn = New DataColumn
        newColumn.ColumnName = "Format_drehen"
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.AllowDBNull = True
        newColumn.MaxLength = 250
        dt_pdf_pages_drehen.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "Drehen"
        newColumn.DataType = System.Type.GetType("System.Int32")
        newColumn.AllowDBNull = True
        dt_pdf_pages_drehen.Columns.Add(newColumn)

        dt_combo_drehen.TableName = "PDF_combo_drehen"

        newColumn = New DataColumn
        newColumn.ColumnName = "drehen_grad"
        newColumn.DataType = System.Type.GetType("System.Int32")
        newColumn.AllowDBNull = True
        dt_combo_drehen.Columns.Add(newColumn)

        newColumn = New DataColumn
        newColumn.ColumnName = "drehen_text"
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.AllowDBNull = True
        newColumn.MaxLength = 250
        dt_combo_drehen.Columns.Add(newColumn)

        ' Four fixed choices with values in degrees, 0, 90, 180 and 270; 270 clockwise is shown as
        ' 90 counterclockwise.
        Dim r As DataRow
        r = dt_combo_drehen.NewRow
        r.Item("drehen_grad") = 0
        r.Item("drehen_text") = "nicht drehen"
        dt_combo_drehen.Rows.Add(r)

        r = dt_combo_drehen.NewRow
        r.Item("drehen_grad") = 90
        r.Item("drehen_text") = "90° im UZS"
        dt_combo_drehen.Rows.Add(r)

        r = dt_combo_drehen.NewRow
        r.Item("drehen_grad") = 180
        r.Item("drehen_text") = "180°"
        dt_combo_drehen.Rows.Add(r)

        r = dt_combo_drehen.NewRow
        r.Item("drehen_grad") = 270
        r.Item("drehen_text") = "90° gegen UZS"
        dt_combo_drehen.Rows.Add(r)

        ' The combo box binds through a DataView of the table; ValueMember supplies the degrees
        ' and DisplayMember the text.
        Dim xdv As DataView
        xdv = New DataView()
        xdv.Table = dt_combo_drehen

        With f.Drehen_alle
            .DataSource = xdv
            .ValueMember = "drehen_grad"
            .DisplayMember = "drehen_text"
        End With

        ' Selects the row with value 0, "nicht drehen", as the starting choice.
        f.Drehen_alle.SelectedValue = 0


        xret = True

        Return xret

    End Function
    ''' <summary>
    ''' Optionally starts Excel, then adds tooltips and the TrueType font list to the form. It
    ''' returns False only when Excel is required and cannot be started.
    ''' </summary>
    Function start_08() As Boolean

        Dim xret As Boolean = False

        If vexcel_use Then
            Try
                ' Late-bound COM creation; excelworksheet then holds the Excel application object,
                ' or Nothing after a failure.
                excelworksheet = CreateObject("Excel.application")
            Catch ex As Exception
                xtext_fehler = "MS Excel kann nicht initialisiert werden (" & Err.Description & ")."
                MsgBox(xtext_fehler, MsgBoxStyle.Critical, vcaption)
                excelworksheet = Nothing
                Return xret
            End Try
        End If

        ' One ToolTip component serves all the listed controls.
        Dim toolTip1 As New ToolTip()

        toolTip1.SetToolTip(f.Button7, "Bilder extrahieren")
        toolTip1.SetToolTip(f.Button2, "Beschränkungen aufheben")

        toolTip1.SetToolTip(f.Button1, "Datei wählen")
        toolTip1.SetToolTip(f.Button6, "Digitale Signatur anzeigen")
        toolTip1.SetToolTip(f.Button14, "Einzelne Seiten in neue PDF-Datei ausgeben")
        toolTip1.SetToolTip(f.Button13, "PDF aus Bild erstellen")

        toolTip1.SetToolTip(f.crop_oben_mm, "Rand oben (Cropbox, Rotation berücksichtigt)")
        toolTip1.SetToolTip(f.crop_unten_mm, "Rand unten (Cropbox, Rotation berücksichtigt) ")
        toolTip1.SetToolTip(f.crop_links_mm, "Rand links (Cropbox, Rotation berücksichtigt) ")
        toolTip1.SetToolTip(f.crop_rechts_mm, "Rand rechts (Cropbox, Rotation berücksichtigt) ")

        toolTip1.SetToolTip(f.Vorschau, "Seitenvorschau (via Adobe Acrobat, nur Cropbox (Rotation berücksichtigt)")

        toolTip1.SetToolTip(f.anpassen_nicht, "Nicht drehen, falls Seitenformat unterschiedlich")
        toolTip1.SetToolTip(f.anpassen_UZS, "Drehen (im Uhrzeigersinn), falls Seitenformat unterschiedlich")
        toolTip1.SetToolTip(f.anpassen_gegen_UZS, "Drehen (gegen Uhrzeigersinn), falls Seitenformat unterschiedlich")
        toolTip1.SetToolTip(f.btn_drehen, "Drehen")

        toolTip1.SetToolTip(f.Button8, "In anderem Format ausgeben")
        toolTip1.SetToolTip(f.ReSize_A5, "Ausgabeformat A5 148x210 mm")

        toolTip1.SetToolTip(f.ReSize_A4, "Ausgabeformat A4 210x297 mm)")

        toolTip1.SetToolTip(f.Resize_A3, "Ausgabeformat A3 297x420 mm")
        toolTip1.SetToolTip(f.ReSize_A2, "Ausgabeformat A2 420x594 mm")
        toolTip1.SetToolTip(f.ReSize_A1, "Ausgabeformat A1 594x841 mm")
        toolTip1.SetToolTip(f.ReSize_A0, "Ausgabeformat A0 841x1189 mm")
        toolTip1.SetToolTip(f.resize_eigenes_format, "eigenes Ausgabeformat")
        toolTip1.SetToolTip(f.ReSize_hoch, "Ausgabeformat Portrait")
        toolTip1.SetToolTip(f.reSize_quer, "Ausgabeformat Landscape")
        toolTip1.SetToolTip(f.border_mm, "Rand (in Millimeter) hinzufügen")

        toolTip1.SetToolTip(f.Button9, "Auf beschnittenen Bereich verkleinern, Rotation entfernen")
        toolTip1.SetToolTip(f.Button10, "Datei hinzufügen")
        toolTip1.SetToolTip(f.Button11, "Dateien zusammenführen")

        toolTip1.SetToolTip(f.Button15, "Manipulieren (Bild, Text, Rechteck hinzufügen)")

        toolTip1.SetToolTip(f.stamper_over, "Im Vordergund hinzufügen")
        toolTip1.SetToolTip(f.stamper_under, "Im Hintergund hinzufügen")
        toolTip1.SetToolTip(f.stamp_all_pages, "Bei allen Seiten hinzufügen")
        toolTip1.SetToolTip(f.stamp_pages_ckb, "Bei bestimmten Seiten hinzufügen (mit ; trennen)")

        toolTip1.SetToolTip(f.stamp_image, "Bild hinzufügen")
        toolTip1.SetToolTip(f.Button16, "Bild wählen")
        toolTip1.SetToolTip(f.stamp_image_x, "horizontale Position (Bild hinzufügen)")
        toolTip1.SetToolTip(f.stamp_image_y, "vertikale Position (Bild hinzufügen), Nullpunkt links unten!")
        toolTip1.SetToolTip(f.stamp_image_x_ScalePercent, "Bild skalieren (in Prozent)")

        toolTip1.SetToolTip(f.stamper_text, "Text hinzufügen")
        toolTip1.SetToolTip(f.stamper_text_color_btn, "Farbe (Text hinzufügen)")
        toolTip1.SetToolTip(f.stamper_text_color, "Farbe (Text hinzufügen)")
        toolTip1.SetToolTip(f.stamper_text_font, "Schriftart (Text hinzufügen)")
        toolTip1.SetToolTip(f.stamper_text_size, "Schriftgröße (Text hinzufügen)")
        toolTip1.SetToolTip(f.stamper_text_x, "horizontale Position (Text hinzufügen)")
        toolTip1.SetToolTip(f.stamper_text_y, "vertikale Position (Text hinzufügen), Nullpunkt links unten!")

        toolTip1.SetToolTip(f.stamper_rectangle, "Rechteck hinzufügen")
        toolTip1.SetToolTip(f.stamper_rectangle_color_btn, "Farbe (Rechteck hinzufügen)")
        toolTip1.SetToolTip(f.stamper_rectangle_color, "Farbe (Rechteck hinzufügen)")
        toolTip1.SetToolTip(f.stamper_rectangle_x, "horizontale Position (Rechteck hinzufügen)")
        toolTip1.SetToolTip(f.stamper_rectangle_y, "vertikale Position (Rechteck hinzufügen), Nullpunkt links unten!")

        toolTip1.SetToolTip(f.resize_Format_x, "Breite (resize, eigenes Format)")
        toolTip1.SetToolTip(f.resize_Format_y, "Höhe (resize, eigenes Format)")


        ' Fonts are read from the fonts folder under the windir environment variable; only .ttf
        ' files are listed, in lower case, and "arial.ttf" becomes the default text. An error such
        ' as a missing folder is swallowed, which leaves the list empty and the default unset, and
        ' start-up continues.
        Try
            Dim Fonts() As String = Directory.GetFiles(Environment.GetEnvironmentVariable("windir") & "\fonts\")
            For Each Font As String In Fonts
                If LCase(Path.GetExtension(Font)) = ".ttf" Then
                    f.stamper_text_font.Items.Add(LCase(Path.GetFileName(Font)))
                End If
            Next Font
            f.stamper_text_font.Text = "arial.ttf"
        Catch ex As Exception
        End Try

        xret = True

        Return xret

    End Function
    ''' <summary>
    ''' Shows the caption and version, then either runs one batch job or preloads the start file,
    ''' and finally runs the form's message loop.
    ''' </summary>
    Sub start_10()


        Dim cl_pdf_info As New Class_pdf_info

        f.Text = vcaption
        f.Version_lbl.Text = vversion

        Try

            If vbatch_modus Then
                ' Exit code 100 is preset so that every batch failure path keeps it; only a
                ' successful job sets it to 0.
                Environment.ExitCode = 100
                ' If -s or -d is missing, each missing part is reported, and the form is then
                ' shown.
                If vdatei_ausgabe = "" Or Len(f.datei.Text) = 0 Then
                    If vdatei_ausgabe = "" Then

                        cl_pdf_info.status("Batchmodus: Destination (-d Dateiname) nicht übergeben.", True)
                    End If

                    If Len(f.datei.Text) = 0 Then
                        cl_pdf_info.status("Batchmodus: Source (-s Dateiname) nicht übergeben.", True)
                    End If

                Else

                    Select Case vbatch_modus_typ
                        ' An empty type, as when only -s and -d are given, signs the file just
                        ' like -c. After a successful job the program ends before Application.Run,
                        ' so the form never appears; on failure, Exit Select falls through to
                        ' showing the form.
                        Case "cert", ""
                            PDF.pdf_einlesen(f.datei.Text)
                            If Not PDF.pdf_signieren() Then Exit Select
                            Environment.ExitCode = 0
                            Application.Exit()
                            Exit Sub
                        Case "manipulate"
                            PDF.pdf_einlesen(f.datei.Text)
                            If Not cl_pdf_info.pdf_manipulate() Then Exit Select
                            Environment.ExitCode = 0
                            Application.Exit()
                            Exit Sub
                        Case Else
                            cl_pdf_info.status("Batchmodus: Ungültger Typ '" & vbatch_modus_typ & "'.", True)
                    End Select
                End If
            Else
                ' Interactive start: the file from the ini or the command line is loaded only if
                ' it exists; otherwise the form opens without a document.
                If Len(f.datei.Text) > 0 Then
                    Dim xdatei As String
                    xdatei = f.datei.Text
                    If class_h_file.exists(xdatei) Then
                        PDF.pdf_einlesen(xdatei)
                    End If
                End If
            End If


            Application.Run(f)

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

End Module
''' <summary>
''' Helpers for forms and grids, reached through the module instance cl_al.
''' </summary>
Public Class Class_Allgemein

    ''' <summary>
    ''' This clips the form to a rectangle with corners of radius r, and paints WhiteSmoke strips
    ''' and DarkGray to WhiteSmoke gradients as a shadow of width voffset_schatten.
    ''' </summary>
    Sub form_rounded_corners(ByVal f As Form, ByVal r As Integer, ByVal e As PaintEventArgs)


        Dim mRect As Rectangle

        mRect = New System.Drawing.Rectangle(0, 0, f.Width, f.Height - 70)


        ' The path runs clockwise: top edge, top-right arc starting at 270°, right edge, then the
        ' remaining corners. Each corner is a quarter arc in a d by d box, where d is twice the
        ' radius. For example, a 400 by 300 form with r 10 gives d 20, a top edge from x 10 to
        ' 390, and the top-right arc in the 20 by 20 box at (380, 0).
        Dim mGraphicPath As New System.Drawing.Drawing2D.GraphicsPath
        Dim ch, cw, d As Integer

        ch = f.Height
        cw = f.Width
        d = r * 2
        mGraphicPath.AddLine(r, 0, cw - r, 0)
        mGraphicPath.AddArc(cw - d, 0, d, d, 270, 90)
        mGraphicPath.AddLine(cw, r, cw, ch - r)
        mGraphicPath.AddArc(cw - d, ch - d, d, d, 0, 90)
        mGraphicPath.AddLine(cw - r, ch, r, ch)
        mGraphicPath.AddArc(0, ch - d, d, d, 90, 90)
        mGraphicPath.AddLine(0, ch - r, 0, r)
        mGraphicPath.AddArc(0, 0, d, d, 180, 90)


        ' Set the window region to the rounded rectangle.
        f.Region = New Region(mGraphicPath)
        mGraphicPath.Dispose()
        ' Pixels painted WhiteSmoke become transparent, so the WhiteSmoke strips and the light
        ' ends of the gradients show through.
        f.TransparencyKey = Color.WhiteSmoke

        ' hier schatten machen
        ' Create a rectangle.
        mRect = New Rectangle(0, f.Height - voffset_schatten, voffset_schatten, f.Height)


        e.Graphics.FillRectangle(Brushes.WhiteSmoke, mRect)

        mRect = New Rectangle(f.Width - voffset_schatten, 0, f.Width, voffset_schatten)

        e.Graphics.FillRectangle(Brushes.WhiteSmoke, mRect)

        ' Create a rectangle.
        mRect = New Rectangle(voffset_schatten, f.Height - voffset_schatten, f.Width, f.Height)

        ' Create the gradient brush.
        Dim GradientBrush_vertical As New System.Drawing.Drawing2D.LinearGradientBrush(mRect, Color.DarkGray, Color.WhiteSmoke, Drawing2D.LinearGradientMode.Vertical)


        e.Graphics.FillRectangle(GradientBrush_vertical, mRect)
        GradientBrush_vertical.Dispose()


        ' Create a rectangle.
        mRect = New Rectangle(f.Width - voffset_schatten, voffset_schatten, f.Width, f.Height)

        ' Create the gradient brush.
        Dim GradientBrush_horizontal As New System.Drawing.Drawing2D.LinearGradientBrush(mRect, Color.DarkGray, Color.WhiteSmoke, Drawing2D.LinearGradientMode.Horizontal)

        e.Graphics.FillRectangle(GradientBrush_horizontal, mRect)
        GradientBrush_horizontal.Dispose()

    End Sub
    ''' <summary>
    ''' Returns the Name of the column at the given index, or "" on any error, such as an index
    ''' outside the columns or a missing grid; asking for index 5 of a three-column grid gives "".
    ''' </summary>
    Function gridview_get_columname(ByVal xdatagridview As DataGridView, ByVal xcolumn As Integer) As String

        Dim xfield As String = ""

        Try
            xfield = xdatagridview.Columns(xcolumn).Name
        Catch
        End Try

        gridview_get_columname = xfield

    End Function

End Class
