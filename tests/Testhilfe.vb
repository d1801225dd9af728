' Shared set-up: the program's start code on its one form, and the input files the tests make.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Testhilfe

    Private gestartet As Boolean = False

    ''' <summary>
    ''' Runs the start code as main does before Application.Run (start_01, start_05, start_08) once,
    ''' and shows the window.
    ''' </summary>
    Public Function starten() As start
        If Not gestartet Then
            gestartet = True
            Assert.True(Allgemein.start_01())
            Assert.True(Allgemein.start_05())
            Assert.True(Allgemein.start_08())
            Allgemein.f.Show()
            Application.DoEvents()
        End If
        Allgemein.vbatch_modus = False
        Return Allgemein.f
    End Function

    Public Function ordner() As String
        Dim xordner As String = Path.Combine(Path.GetTempPath(), "pdfinfo_test_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(xordner)
        Return xordner & "/"
    End Function

    ''' <summary>
    ''' One page per format, each with the text "Seite n" and a blue rectangle; xcropbox, when given,
    ''' becomes the crop box of every page.
    ''' </summary>
    Public Function pdf_erstellen(xdatei As String, xformate As iTextSharp.text.Rectangle(), Optional xcropbox As iTextSharp.text.Rectangle = Nothing) As String
        Dim doc As New iTextSharp.text.Document(xformate(0))
        Dim writer As PdfWriter = PdfWriter.GetInstance(doc, New FileStream(xdatei, FileMode.Create))
        doc.AddTitle("Testdatei")
        doc.AddAuthor("Tester")
        If Not IsNothing(xcropbox) Then writer.CropBoxSize = xcropbox
        doc.Open()
        For i As Integer = 0 To xformate.Length - 1
            doc.SetPageSize(xformate(i))
            doc.NewPage()
            Dim cb As PdfContentByte = writer.DirectContent
            cb.BeginText()
            cb.SetFontAndSize(BaseFont.CreateFont(), 24)
            cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Seite " & (i + 1), 72, 72, 0)
            cb.EndText()
            cb.SetRGBColorFill(0, 0, 255)
            cb.Rectangle(100, 100, 200, 100)
            cb.Fill()
        Next
        doc.Close()
        Return xdatei
    End Function

    Public Function A4() As iTextSharp.text.Rectangle
        Return iTextSharp.text.PageSize.A4
    End Function

    Public Function A3() As iTextSharp.text.Rectangle
        Return iTextSharp.text.PageSize.A3
    End Function

    ''' <summary>
    ''' Each page's size as "width x height" in whole points, rotation included.
    ''' </summary>
    Public Function seitenformate(xdatei As String) As String()
        Dim reader As New PdfReader(xdatei)
        Dim xliste As New List(Of String)
        For i As Integer = 1 To reader.NumberOfPages
            Dim r As iTextSharp.text.Rectangle = reader.GetPageSizeWithRotation(i)
            xliste.Add(Math.Round(r.Width) & "x" & Math.Round(r.Height))
        Next
        reader.Close()
        Return xliste.ToArray()
    End Function

    Public Function jpeg_erstellen(xdatei As String, xbreite As Integer, xhoehe As Integer, xdpi As Integer, Optional xeinheit As Byte = 1) As String
        Using xbild As New Bitmap(xbreite, xhoehe)
            Using g As Graphics = Graphics.FromImage(xbild)
                g.Clear(Color.Orange)
            End Using
            xbild.Save(xdatei, Imaging.ImageFormat.Jpeg)
        End Using
        ' libgdiplus leaves the JFIF density unset: write units (1 dots per inch, 0 none) and density.
        Dim xbytes() As Byte = File.ReadAllBytes(xdatei)
        xbytes(13) = xeinheit
        xbytes(14) = CByte(xdpi \ 256) : xbytes(15) = CByte(xdpi Mod 256)
        xbytes(16) = xbytes(14) : xbytes(17) = xbytes(15)
        File.WriteAllBytes(xdatei, xbytes)
        Return xdatei
    End Function

    ''' <summary>
    ''' Reads a file into the form the way a user does: types its path and leaves the field.
    ''' </summary>
    Public Sub einlesen(xdatei As String)
        Allgemein.f.datei.Text = xdatei
        verlassen(Allgemein.f.datei)
    End Sub

    Public Sub verlassen(xcontrol As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(xcontrol, {EventArgs.Empty})
    End Sub

    Public Sub klicken(xseite As TabPage, xbutton As Button)
        Allgemein.f.TabControl1.SelectedTab = xseite
        Application.DoEvents()
        xbutton.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Starts a copy of the program in the folder xkopie, with xini as its settings file, the way the
    ''' README does, and returns its exit code.
    ''' </summary>
    Public Function programm(xkopie As String, xini As String, xparameter As String) As Integer
        For Each xdatei As String In Directory.GetFiles(Class_h.programm_verzeichnis.TrimEnd("\"c))
            File.Copy(xdatei, xkopie & Path.GetFileName(xdatei))
        Next
        File.WriteAllText(xkopie & "pdfinfo.ini", xini)
        Dim xstart As New ProcessStartInfo("mono", "pdfinfo.exe " & xparameter)
        xstart.WorkingDirectory = xkopie
        xstart.UseShellExecute = False
        Using p As Process = Process.Start(xstart)
            If Not p.WaitForExit(120000) Then
                p.Kill()
                Return -1
            End If
            Return p.ExitCode
        End Using
    End Function

End Module
