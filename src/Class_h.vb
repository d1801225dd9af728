''' <summary>
''' General helpers: the program's folder and file name, the ini file, the last error text, and
''' opening a file with its program.
''' </summary>
Public Class Class_h

    Public Shared error_description As String = ""

    ''' <summary>
    ''' The folder of the program file, always ending in "\".
    ''' </summary>
    Public Shared Function programm_verzeichnis() As String

        Dim vverzeichnis As String = System.IO.Path.GetDirectoryName(GetType(Class_h).Assembly.Location)

        If Right(vverzeichnis, 1) <> "\" Then vverzeichnis = vverzeichnis & "\"

        Return vverzeichnis

    End Function

    ''' <summary>
    ''' The program file's name without extension, e.g. "pdfinfo".
    ''' </summary>
    Public Shared Function programm_datei() As String

        Return System.IO.Path.GetFileNameWithoutExtension(GetType(Class_h).Assembly.Location)

    End Function

    ''' <summary>
    ''' Returns the value of the line "name=value" in the ini file, matching the name ignoring case;
    ''' "" when there is no such line or the file cannot be read.
    ''' </summary>
    Public Shared Function ini_einlesen(ByVal xdatei As String, ByVal xname As String) As String

        Dim vwert As String = ""

        Try
            For Each xzeile As String In System.IO.File.ReadAllLines(xdatei, System.Text.Encoding.Default)
                Dim xpos As Integer = InStr(xzeile, "=")
                If xpos > 0 AndAlso LCase(Trim(Left(xzeile, xpos - 1))) = LCase(xname) Then
                    vwert = Trim(Mid(xzeile, xpos + 1))
                    Exit For
                End If
            Next
        Catch ex As Exception
            error_description = Err.Description
        End Try

        Return vwert

    End Function

    ''' <summary>
    ''' Opens the file with its associated program, maximized when xmaximiert is True, with xparameter
    ''' as arguments. A failure goes to error_description and never raises.
    ''' </summary>
    Public Shared Function shell_run(ByVal xdatei As String, ByVal xmaximiert As Boolean, ByVal xparameter As String) As Boolean

        Try
            Dim xstart As New ProcessStartInfo(xdatei, xparameter)
            xstart.UseShellExecute = True
            If xmaximiert Then xstart.WindowStyle = ProcessWindowStyle.Maximized
            Process.Start(xstart)
            Return True
        Catch ex As Exception
            error_description = Err.Description
            Return False
        End Try

    End Function

End Class
